''' <summary>
''' Card ranks from ace to king; HighAce, fourteen, lets an ace also rank above a king.
''' </summary>
Public Enum CardValue
    Ace = 1
    Two = 2
    Three = 3
    Four = 4
    Five = 5
    Six = 6
    Seven = 7
    Eight = 8
    Nine = 9
    Ten = 10
    Jack = 11
    Queen = 12
    King = 13
    HighAce = 14
End Enum
