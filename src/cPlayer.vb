''' <summary>
''' A player as the advisors see him: the betting situation entered on the advisor form and the
''' odds and decision worked out from it. Player(0) is the user.
''' </summary>
Public Class cPlayer

    ''' <summary>
    ''' NoDecision comes first, so a Decision path that returns nothing reads as no decision.
    ''' </summary>
    Public Enum DecisionType
        NoDecision
        Fold
        Check
        CallBet
        Raise
        ReRaise
        AllIn
    End Enum

    Public Position As PlayerPosition = PlayerPosition.NotSelected
    Public NoPlayers As Integer
    ''' <summary>
    ''' The number of players still to act after the user; -1 until it is entered.
    ''' </summary>
    Public NoYet2Bet As Integer = -1
    Public NoLimpers As Integer
    Public NoRaisers As Integer
    Public BetToMe As Double
    Public PotOdds As Single
    Public WinPercent As Single
    Public WinOdds As Single
    Public AdjdWinPercent As Single
    Public TotalWagered As Double
    Public TblAggression As Integer
    Public PlayerAggression As Integer
    Public MyChips As Integer
    Public OppChips As Integer
    Public Decision As DecisionType

    ''' <summary>
    ''' The seat the user plays from. Before the flop the blinds act last: with nobody left to act
    ''' the user is the big blind, with one the small blind. Otherwise the players still to act,
    ''' blinds aside, against the active players give early (two thirds or more still to act),
    ''' middle (a third or more) or late.
    ''' </summary>
    Public Function GetPlayerPos(ByVal Yet2Bet As Integer, ByVal ActivePlayers As Integer, _
    ByVal Status As Hand.Status) As PlayerPosition
        If Status = Hand.Status.PreFlop Then
            If Yet2Bet <= 0 Then Return PlayerPosition.BigBlind
            If Yet2Bet = 1 Then Return PlayerPosition.SmBlind
            Yet2Bet -= 2
        End If
        If Yet2Bet * 3 >= ActivePlayers * 2 Then Return PlayerPosition.Early
        If Yet2Bet * 3 >= ActivePlayers Then Return PlayerPosition.Middle
        Return PlayerPosition.Late
    End Function

End Class
