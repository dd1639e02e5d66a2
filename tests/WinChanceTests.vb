''' <summary>
''' Checks where the user's win percent comes from. Before the flop it comes from cWinPercent's
''' stored table, looked up by the two card values, whether they are suited and the opponent count.
''' After the flop it comes from random deals on the board. Each figure shown is formatted from
''' frmStd.Player(0).WinPercent.
''' </summary>
Public Class WinChanceTests
    Inherits WindowTest

    <Fact>
    Public Sub BeforeTheFlopTheChanceComesFromTheStoredOdds()
        AddCards("ASAH")
        frmStd.btnActiveOpps1.PerformClick()
        Dim AcesAgainstOne As Single = frmStd.Player(0).WinPercent
        Dim Shown As String = Window.lblWinPercent.Text
        Dim OddsShown As String = frmStd.txtWinOdds.Text
        frmStd.btnActiveOpps5.PerformClick()
        Dim AcesAgainstFive As Single = frmStd.Player(0).WinPercent
        ' Clicking Won ends the hand, so the next cards start a new one.
        frmStd.btnWon.PerformClick()
        AddCards("7C2D")
        frmStd.btnActiveOpps1.PerformClick()

        Assert.InRange(AcesAgainstOne, 0.84, 0.87)
        Assert.Equal(AcesAgainstOne.ToString("P1"), Shown)
        ' The odds box shows 1 / p - 1. For example, at 0.85 that is 0.176, shown as 0.2.
        Assert.Equal(CSng(1 / AcesAgainstOne - 1).ToString("F1"), OddsShown)
        Assert.InRange(AcesAgainstFive, 0.45, AcesAgainstOne - 0.2)
        Assert.InRange(frmStd.Player(0).WinPercent, 0.33, 0.38)
    End Sub

    <Fact>
    Public Sub TheStoredOddsIgnoreCardOrderAndTellSuitedCards()
        ' Swapping the card order must not change the figure, while a suited pair of the same
        ' values must score at least one point higher.
        Dim Offsuit As New cWinPercent(CardValue.Ace, CardValue.King, "No", 2)

        Assert.Equal(Offsuit.WP, New cWinPercent(CardValue.King, CardValue.Ace, "No", 2).WP)
        Assert.InRange(New cWinPercent(CardValue.King, CardValue.Ace, "Yes", 2).WP, Offsuit.WP + 0.01, 1)
    End Sub

    <Fact>
    Public Sub AfterTheFlopTheChanceComesFromRandomDealsOnTheBoard()
        AddCards("ASKS")
        frmStd.btnActiveOpps1.PerformClick()
        Dim PreFlop As Single = frmStd.Player(0).WinPercent

        ' Three more cards move the hand to the flop. The hidden analyzing label and a false
        ' Computing flag show the board simulation is finished once AddCards returns.
        AddCards("QS7S2S")

        Assert.Equal(Hand.Status.Flop, Window.NewHand.HandStatus)
        Assert.InRange(PreFlop, 0.6, 0.72)
        Assert.InRange(frmStd.Player(0).WinPercent, 0.9, 1)
        Assert.Equal(frmStd.Player(0).WinPercent.ToString("P1"), Window.lblWinPercent.Text)
        Assert.False(Window.lblAnalyzing.Visible)
        Assert.False(Window.Computing)
    End Sub

End Class
