''' <summary>
''' Seat positions from small blind to late; NotSelected, minus one, sits outside that range.
''' </summary>
Public Enum PlayerPosition
    NotSelected = -1
    SmBlind = 0
    BigBlind = 1
    Early = 2
    Middle = 3
    Late = 4
End Enum
