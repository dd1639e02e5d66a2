''' <summary>
''' PostFlop keeps a flush suit as its number, 0 to 3.
''' </summary>
Public Enum Suit
    Spades = 0
    Hearts = 1
    Diamonds = 2
    Clubs = 3
End Enum
