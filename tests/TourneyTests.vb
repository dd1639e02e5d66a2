''' <summary>
''' Drives the tourney advisor, which the constructor opens with the mode button, through its blinds
''' and chip count inputs. It also calls the tourney decision engine directly with a key number, a
''' win chance and a third argument. Prompts for missing blinds or stacks come before any decision.
''' A complete set of inputs yields a key number and then an all-in, check or fold.
''' </summary>
Public Class TourneyTests
    Inherits WindowTest

    Public Sub New()
        Window.btnMode.PerformClick()
        ' The user leaves the blinds box, which has the focus when the advisor opens.
        Raise(fTourney.cmbBlinds, "OnLostFocus", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub TheTourneyAdvisorAsksForWhatIsMissingThenDecides()
        AddCards("7C2D")
        ' The blinds are asked for before anything else.
        Dim NoBlinds As String = Window.lblDecision.Text
        fTourney.cmbBlinds.SelectedItem = "$10 / $20"
        ' The placeholder text "My Stack" counts as no chip count, so a limper click asks for our
        ' stack. "Opp Stack" likewise asks for the opponent's stack.
        fTourney.cmbMyChips.Text = "My Stack"
        fTourney.btnLimpers0.PerformClick()
        Dim NoStack As String = Window.lblDecision.Text
        fTourney.cmbMyChips.Text = "1500"
        fTourney.cmbMaxOppChips.Text = "Opp Stack"
        fTourney.btnLimpers0.PerformClick()
        Dim NoOpponentStack As String = Window.lblDecision.Text
        fTourney.cmbMaxOppChips.Text = "1500"
        fTourney.btnActiveOpps1.PerformClick()
        fTourney.btnYet2Bet1.PerformClick()

        Assert.Equal("Blinds?", NoBlinds)
        Assert.Equal("Our Chip Count?", NoStack)
        Assert.Equal("Opponent's Chip Count?", NoOpponentStack)
        Assert.Equal(fTourney.Player(0).WinPercent.ToString("P1"), Window.lblTourneyWP.Text)
        Assert.Equal(50, fTourney.KeyNumber)
        Assert.Equal("ALL IN, Baby!", Window.lblDecision.Text)
    End Sub

    <Fact>
    Public Sub AWeakHandChecksFromTheBigBlindAndFoldsToARaise()
        AddCards("7C2D")
        fTourney.cmbBlinds.SelectedItem = "$10 / $20"
        fTourney.btnActiveOpps9.PerformClick()
        ' With none yet to bet among nine opponents, a weak hand only checks. One raiser then
        ' turns the check into a fold.
        fTourney.btnYet2Bet0.PerformClick()
        Dim BigBlind As String = Window.lblDecision.Text
        fTourney.btnRaisers1.PerformClick()

        Assert.Equal("CHECK", BigBlind)
        Assert.Equal(200, fTourney.KeyNumber)
        Assert.Equal("FOLD", Window.lblDecision.Text)
    End Sub

    <Fact>
    Public Sub TheKeyNumberRaisesTheWinChanceNeededToGoAllIn()
        ' In early position at 13.1%, a key number of 39 goes all in but 40 folds, so the cut-off
        ' lies between them. At key 600 a 50% chance folds, while 51% with a third argument of 3
        ' goes all in.
        fTourney.Player(0).Position = PlayerPosition.Early

        Assert.Equal(cPlayer.DecisionType.AllIn, fTourney.DecEngine.Decision(39, 0.131, 0))
        Assert.Equal(cPlayer.DecisionType.Fold, fTourney.DecEngine.Decision(40, 0.131, 0))
        Assert.Equal(cPlayer.DecisionType.AllIn, fTourney.DecEngine.Decision(120, 0.2, 0))
        Assert.Equal(cPlayer.DecisionType.Fold, fTourney.DecEngine.Decision(600, 0.5, 0))
        Assert.Equal(cPlayer.DecisionType.AllIn, fTourney.DecEngine.Decision(600, 0.51, 3))
    End Sub

End Class
