''' <summary>
''' PostFlop also uses these numbers 0 to 3 directly as flush suits.
''' </summary>
Public Enum Suit
    Spades = 0
    Hearts = 1
    Diamonds = 2
    Clubs = 3
End Enum
