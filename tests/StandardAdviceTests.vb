''' <summary>
''' Exercises the standard advisor two ways: through its buttons, and through cPlayer and
''' cDecisionEngine called directly with fixed inputs. Button clicks on frmStd give the hole cards,
''' opponent counts and bets, and the result appears in the window's decision label, the adjusted
''' win percent and the odds boxes. The engine reads the user's state from frmStd.Player(0) and the
''' hand's state from Window.NewHand. Within a test each step builds on the clicks before it, so the
''' order of the steps matters.
''' </summary>
Public Class StandardAdviceTests
    Inherits WindowTest

    <Fact>
    Public Sub TheAdviceFollowsTheBettingSituation()
        ' Until an active opponent count is chosen, the advisor asks for one instead of giving a
        ' decision.
        AddCards("7C2D")
        frmStd.btnYet2Bet2.PerformClick()
        Dim NoOpponentsPrompt As String = Window.lblDecision.Text
        ' Three active opponents with two still to bet puts the user in late position, which the
        ' Late assertion below checks.
        frmStd.btnActiveOpps3.PerformClick()
        frmStd.btnYet2Bet2.PerformClick()
        frmStd.btnLimpers0.PerformClick()
        frmStd.btnRaisers0.PerformClick()
        frmStd.cmbTableLimit.SelectedItem = "$1 / $2"
        frmStd.btnBet3.PerformClick()
        frmStd.cmbPotSize.SelectedItem = "20.00"
        ' The adjusted figure is the base 15.4% times the late position factor 1.1, giving 0.1694,
        ' which is shown as 16.9%.
        Dim Raise As String = Window.lblDecision.Text
        Dim Adjusted As String = Window.lblAdjWinPercent.Text
        ' Four raisers turn the raise advice into a plain call.
        frmStd.btnRaisers4.PerformClick()
        Dim Call4Raisers As String = Window.lblDecision.Text
        ' A bet of 6 into a pot of 20 gives pot odds of 20 / 6 = 3.33, shown as 3.3, and the
        ' advice becomes a fold.
        frmStd.btnBet6.PerformClick()

        Assert.Equal("# Active Opponents?", NoOpponentsPrompt)
        Assert.Equal(PlayerPosition.Late, frmStd.Player(0).Position)
        Assert.Equal((0.154 * 1.1).ToString("P1"), Adjusted)
        Assert.Equal("RAISE /  CALL RAISE", Raise)
        Assert.Equal("CALL", Call4Raisers)
        Assert.Equal("3.3", frmStd.txtPotOdds.Text)
        Assert.Equal(frmStd.Player(0).WinOdds.ToString("F1"), frmStd.txtWinOdds.Text)
        Assert.Equal("FOLD", Window.lblDecision.Text)
    End Sub

    <Fact>
    Public Sub ThePositionFollowsThePlayersStillToAct()
        ' A fresh cPlayer needs no form state for GetPlayerPos. Before the flop, a first argument
        ' of 0 or 1 out of 9 gives the blinds. After the flop the same small counts give late and
        ' middle instead.
        Dim User As New cPlayer

        Assert.Equal(PlayerPosition.BigBlind, User.GetPlayerPos(0, 9, Hand.Status.PreFlop))
        Assert.Equal(PlayerPosition.SmBlind, User.GetPlayerPos(1, 9, Hand.Status.PreFlop))
        Assert.Equal(PlayerPosition.Late, User.GetPlayerPos(2, 9, Hand.Status.PreFlop))
        Assert.Equal(PlayerPosition.Middle, User.GetPlayerPos(5, 9, Hand.Status.PreFlop))
        Assert.Equal(PlayerPosition.Early, User.GetPlayerPos(9, 9, Hand.Status.PreFlop))
        Assert.Equal(PlayerPosition.Late, User.GetPlayerPos(0, 3, Hand.Status.Flop))
        Assert.Equal(PlayerPosition.Middle, User.GetPlayerPos(1, 3, Hand.Status.Turn))
        Assert.Equal(PlayerPosition.Early, User.GetPlayerPos(3, 3, Hand.Status.River))
    End Sub

    <Fact>
    Public Sub TheSettingsFileGivesEveryFactor()
        ' The engine's default property is indexed by position. The other factor tables are
        ' indexed by a count. AdjdWinPercent with 0.5 twice and every other factor 1 returns 0.25,
        ' the product of its arguments in this case.
        Dim Engine As cDecisionEngine = frmStd.DecEngine

        Assert.Equal(1.1, Engine(PlayerPosition.Late))
        Assert.Equal(0.95, Engine(PlayerPosition.SmBlind))
        Assert.Equal(0.88, Engine.Limpers(4))
        Assert.Equal(0.6, Engine.Raisers(4))
        Assert.Equal(0.55, Engine.ReRaisers(4))
        Assert.Equal(1.0, Engine.TblPlay(4))
        Assert.Equal(1.15, Engine.AggBar(7))
        Assert.Equal(0.25, Engine.AdjdWinPercent(0.5, 1, 1, 1, 0.5, 1, 1))
    End Sub

    <Fact>
    Public Sub TheDecisionDependsOnPositionAndARaisedPot()
        ' Each Decision call below sees the position and player count set on this cPlayer and the
        ' raised-pot flag and status set on Window.NewHand just before it. That is why the state
        ' is changed between calls rather than all at once.
        Dim User As cPlayer = frmStd.Player(0)
        User.Position = PlayerPosition.BigBlind
        User.NoPlayers = 1

        Dim NoPotOdds As cPlayer.DecisionType = frmStd.DecEngine.Decision(5.0!)
        Dim WithPotOdds As cPlayer.DecisionType = frmStd.DecEngine.Decision(5.0!, 1.0!)
        Window.NewHand.RaisedPot = True
        Dim Raised As cPlayer.DecisionType = frmStd.DecEngine.Decision(5.0!, 1.0!)
        User.Position = PlayerPosition.Early
        Dim Early As cPlayer.DecisionType = frmStd.DecEngine.Decision(5.0!, 1.0!)
        User.Position = PlayerPosition.BigBlind
        Window.NewHand.HandStatus = Hand.Status.Flop
        Dim BigBlindAfterFlop As cPlayer.DecisionType = frmStd.DecEngine.Decision(5.0!)
        Dim BigBlindAfterFlopWithPotOdds As cPlayer.DecisionType = frmStd.DecEngine.Decision(5.0!, 1.0!)
        ' With no position selected the engine returns NoDecision, as the last assertion checks.
        User.Position = PlayerPosition.NotSelected

        Assert.Equal(cPlayer.DecisionType.Check, NoPotOdds)
        Assert.Equal(cPlayer.DecisionType.Check, WithPotOdds)
        Assert.Equal(cPlayer.DecisionType.Fold, Raised)
        Assert.Equal(cPlayer.DecisionType.CallBet, Early)
        Assert.Equal(cPlayer.DecisionType.Fold, BigBlindAfterFlop)
        Assert.Equal(cPlayer.DecisionType.CallBet, BigBlindAfterFlopWithPotOdds)
        Assert.Equal(cPlayer.DecisionType.NoDecision, frmStd.DecEngine.Decision(5.0!, 1.0!))
    End Sub

End Class
