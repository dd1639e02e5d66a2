''' <summary>
''' The hand being played: Cards(0) and Cards(1) are the hole cards, Cards(2) to Cards(4) the flop,
''' Cards(5) the turn and Cards(6) the river.
''' </summary>
Public Class Hand

    ''' <summary>
    ''' The street the hand has reached. The advisors compare it as a number, so PreFlop stays 0.
    ''' </summary>
    Public Enum Status
        PreFlop = 0
        Flop = 1
        Turn
        River
    End Enum

    Public Enum Outcome
        Won
        Lost
        Folded
    End Enum

    Public Cards(6) As Card
    Public ActivePlayers As Integer
    Public HandStatus As Status = Status.PreFlop
    Public RaisedPot As Boolean
    ''' <summary>
    ''' The user's position before the flop, kept for the hand history once the flop resets it.
    ''' </summary>
    Public PreFlopPosition As PlayerPosition = PlayerPosition.NotSelected

End Class
