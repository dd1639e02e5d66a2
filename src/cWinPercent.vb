''' <summary>
''' The stored chance of winning before the flop, read from winpercent.txt beside the program. Each
''' line there names two hole cards, ranks high first with "s" for suited or "o" for offsuit, and
''' gives the chance to win or tie against 1 to 9 opponents.
''' </summary>
Public Class cWinPercent

    ''' <summary>
    ''' The ranks from high to low, as winpercent.txt orders the two cards of a line.
    ''' </summary>
    Private Const Ranks As String = "AKQJT98765432"
    Private mWP As Single

    ''' <summary>
    ''' Card values run from Ace = 1 to King = 13, and Suited is "Yes" or "No". The two cards may
    ''' come in either order.
    ''' </summary>
    Public Sub New(ByVal Card1Value As Byte, ByVal Card2Value As Byte, ByVal Suited As String, _
    ByVal Opponents As Integer)
        Dim Key As String = Main.RankKeys.Chars(Card1Value - 1) & Main.RankKeys.Chars(Card2Value - 1)
        If Ranks.IndexOf(Key.Chars(0)) > Ranks.IndexOf(Key.Chars(1)) Then Key = StrReverse(Key)
        If Card1Value <> Card2Value Then Key &= IIf(Suited = "Yes", "s", "o")
        For Each Line As String In IO.File.ReadAllLines(Application.StartupPath & "\winpercent.txt")
            Dim Fields() As String = Line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If Fields(0) = Key Then mWP = Val(Fields(Opponents))
        Next
    End Sub

    ''' <summary>
    ''' The chance of winning, from 0 to 1.
    ''' </summary>
    Public ReadOnly Property WP() As Single
        Get
            Return mWP
        End Get
    End Property

End Class
