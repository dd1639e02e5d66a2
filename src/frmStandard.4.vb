' Standard-strategy panel that turns the user's table inputs (active opponent count, players yet
' to bet, bet to call, pot size and two aggression sliders) into a pot-odds figure and a betting
' recommendation shown on frmMain. Each input handler writes its value into Player(0) or
' frmMain.NewHand and then calls ComputeDecision. ComputeDecision recalculates the raw win
' percentage through CalcOdds when the cards, or the pre-flop opponent count, have changed. It
' scales that percentage by the adjuster fields, converts it to odds and compares them with
' PotOdds through DecEngine. The end-of-hand buttons record the outcome and clear the shared state
' for the next hand, and the rollup buttons collapse or expand the five input sections.
Partial Public Class frmStandard : Inherits System.Windows.Forms.Form

    'Standard strategy#########################################################

#Region " Form Elements "

#End Region
#Region " Vars & Types "

#Region " Player & Game Status Class "
    '##################################
    'Presentation for the Player Class,
    '  the main data structure here... 
    '##################################

    'Declare pointer to single player, for use below

#End Region
#Region " Decision Engine "
    '##################################
    'Declare variable to reference DecisionEngine class
    '##################################

    'Declare the DecisionEngine, for use below
    'Handles computing decision tree stats

#End Region
#Region " Player Factorings Adjusters "
    'Must be >= 0.  1 is neutral, less than 1 dimishes, more than one increases.

#End Region
#Region " Variables & Constants "

#End Region
#Region " Button Arrays "

#End Region

#End Region

#Region " Form Events "

#Region " Set ActiveOpps "
    Private Sub ActiveOppsButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActiveOpps9.Click, btnActiveOpps8.Click, btnActiveOpps7.Click, btnActiveOpps6.Click, btnActiveOpps5.Click, btnActiveOpps4.Click, btnActiveOpps3.Click, btnActiveOpps2.Click, btnActiveOpps1.Click

        ' True only when the clicked count equals the current one; a False value is what lets the
        ' pre-flop odds be recalculated below.
        Dim CardsEntered As Boolean
        Dim i As Integer
        Dim j As Integer

        ' The check comes before the reset below, so a click while computing leaves the count
        ' highlighted.
        If frmMain.Computing Then
            'Not ready for entry if already processing.
            frmMain.lblErrorInfo.Text = "One moment please"
            frmMain.tmrErrorMessage.Enabled = True
            Return
        Else
            ' Clears the previous advice before it is recomputed at the end of this handler.
            frmMain.lblDecision.Text = ""
        End If

        'First, reset all Active Opps colors to black.
        btnActiveOpps1.ForeColor = System.Drawing.Color.Black
        ' Each font is a new regular-style copy of btnBet1's font, so every opponent button shares
        ' one typeface and only the style changes.
        btnActiveOpps1.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
        btnActiveOpps2.ForeColor = System.Drawing.Color.Black
        btnActiveOpps2.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
        btnActiveOpps3.ForeColor = System.Drawing.Color.Black
        btnActiveOpps3.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
        btnActiveOpps4.ForeColor = System.Drawing.Color.Black
        btnActiveOpps4.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
        btnActiveOpps5.ForeColor = System.Drawing.Color.Black
        btnActiveOpps5.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
        btnActiveOpps6.ForeColor = System.Drawing.Color.Black
        btnActiveOpps6.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
        btnActiveOpps7.ForeColor = System.Drawing.Color.Black
        btnActiveOpps7.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
        btnActiveOpps8.ForeColor = System.Drawing.Color.Black
        btnActiveOpps8.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
        btnActiveOpps9.ForeColor = System.Drawing.Color.Black
        btnActiveOpps9.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)

        'Set active players
        sender.forecolor = Color.Firebrick
        sender.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Bold)


        ' The clicked button's index in btnActiveOppsButtons is the new number of active
        ' opponents.
        For i = 1 To 9
            If btnActiveOppsButtons(i) Is sender Then

                'Add cards button is disabled, therefore if the player number has not changed, neither have the cards
                If i = frmMain.NewHand.ActivePlayers Then
                    ' Re-clicking the current count changes nothing, so the cards are flagged
                    ' unchanged and no odds recalculation is triggered.
                    CardsEntered = True
                    frmMain.CardsChanged = False
                    NoOpponentsChanged = False
                Else
                    CardsEntered = False
                    NoOpponentsChanged = True
                End If

                'Reset # active players, and reset player 1 pointer
                frmMain.NewHand.ActivePlayers = i
                Player(0).NoPlayers = i
                ' InitNoOpponents keeps the count chosen at or before pre-flop; after the flop it
                ' stays fixed unless it was reset to -1 at the end of a hand.
                If InitNoOpponents = -1 Or frmMain.NewHand.HandStatus <= Hand.Status.PreFlop Then
                    InitNoOpponents = i
                End If
                'Set button color and character tint to reflect number of active opponents
                If frmMain.NewHand.HandStatus > Hand.Status.PreFlop Then
                    'Recolor all buttons up to # of active opps to black/regular
                    For j = 1 To InitNoOpponents
                        ' Post-flop, buttons 1 to InitNoOpponents are re-enabled and reset, and
                        ' the clicked one is highlighted again on top of that reset.
                        btnActiveOppsButtons(j).Enabled = True
                        btnActiveOppsButtons(j).ForeColor = System.Drawing.Color.Black
                        btnActiveOppsButtons(j).Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Regular)
                    Next
                    sender.forecolor = Color.Firebrick
                    sender.Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Bold)
                End If

                'Reset all Yet2Bet buttons, including disabling and erasing the unprocessed player #
                For j = i + 1 To 9
                    ' Yet-to-bet positions above the opponent count are disabled and blanked;
                    ' choosing 4, for example, clears buttons 5 to 9.
                    btnYet2BetButtons(j).Enabled = False
                    btnYet2BetButtons(j).Text = ""
                    btnYet2BetButtons(j).ForeColor = System.Drawing.Color.Black
                    btnYet2BetButtons(j).Font = New System.Drawing.Font(btnLimpers1.Font, FontStyle.Regular)
                Next

                'Enable the unprocessed/yet to bet players
                For j = 1 To i
                    ' Each remaining yet-to-bet button is captioned with its own position number,
                    ' 1 to i.
                    btnYet2BetButtons(j).Enabled = True
                    btnYet2BetButtons(j).Text = j
                    btnYet2BetButtons(j).ForeColor = System.Drawing.Color.Black
                    btnYet2BetButtons(j).Font = New System.Drawing.Font(btnLimpers1.Font, FontStyle.Regular)
                Next
                'reflect the existing status (if any) of the next yet-to-bet
                If Player(0).NoYet2Bet > -1 Then
                    ' A previously chosen yet-to-bet position stays highlighted after the buttons
                    ' are rebuilt; -1 means none has been chosen yet.
                    btnYet2BetButtons(Player(0).NoYet2Bet).ForeColor = System.Drawing.Color.Firebrick
                    btnYet2BetButtons(Player(0).NoYet2Bet).Font = New System.Drawing.Font(btnBet1.Font, FontStyle.Bold)
                End If

                'After a new # of players has been selected, compute new odds based on the new # of players
                If frmMain.NewHand.HandStatus <= Hand.Status.PreFlop AndAlso IsNothing(frmMain.Card1) = False And IsNothing(frmMain.Card2) = False And CardsEntered = False Then
                    ' With a partly entered flop (for example two of three cards), nothing is
                    ' recalculated; the calculation runs only with none or all three flop cards.
                    If IsNothing(frmMain.Flop1) = False Or IsNothing(frmMain.Flop2) = False Or IsNothing(frmMain.Flop3) = False Then
                        If IsNothing(frmMain.Flop1) = False And IsNothing(frmMain.Flop2) = False And IsNothing(frmMain.Flop3) = False Then
                            'Display the operation has started - see note in btnAddCards for detail
                            frmMain.BlankWinPercentLabels()
                            CalcOdds.WinPercent(frmMain.NewHand.HandStatus)
                        End If
                    Else
                        'Display the operation has started - see note in btnAddCards for detail
                        frmMain.BlankWinPercentLabels()
                        CalcOdds.WinPercent(frmMain.NewHand.HandStatus)
                    End If
                End If

            End If
        Next

        'Change in # of active opponents alters all odds computations
        If Player(0).NoYet2Bet > -1 Then
            ' Advice needs a yet-to-bet position, so without one the user is prompted instead of
            ' getting a decision.
            ComputeDecision()
        Else
            frmMain.lblDecision.Text = "# Yet to Bet?"
        End If
    End Sub
#End Region
#Region " Determine Call Bet Button Clicked "
    Private Sub BetToMeButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBet6.Click, btnBet5.Click, btnBet4.Click, btnBet3.Click, btnBet2.Click, btnBet1.Click

        Dim i As Integer

        'reset all Bets button colors and then reset only the clicked button to red
        btnBet1.ForeColor = System.Drawing.Color.Black
        btnBet2.ForeColor = System.Drawing.Color.Black
        btnBet3.ForeColor = System.Drawing.Color.Black
        btnBet4.ForeColor = System.Drawing.Color.Black
        btnBet5.ForeColor = System.Drawing.Color.Black
        btnBet6.ForeColor = System.Drawing.Color.Black
        sender.forecolor = Color.Firebrick

        'Set Player(0).BetToMe and define PotOdds
        For i = 1 To 6
            ' Buttons 4 to 6 mark the pot as raised and buttons 1 to 3 mark it as unraised.
            If btnBetsButtons(i) Is sender Then
                If i > 3 Then
                    frmMain.NewHand.RaisedPot = True
                Else
                    frmMain.NewHand.RaisedPot = False
                End If
                ' BetToMe is parsed straight from the caption, so these button captions must be
                ' text that CDbl accepts.
                Player(0).BetToMe = CDbl(btnBetsButtons(i).Text)
                ' Setting this text raises txtBetOther_TextChanged; because "Other" is not
                ' numeric, that handler leaves BetToMe alone.
                txtBetOther.Text = "Other"
                UpdatePotOdds()
            End If
        Next
        ' ComputeDecision runs even though UpdatePotOdds may already have called it, so the advice
        ' also refreshes when the pot size cannot be parsed.
        ComputeDecision()

    End Sub
#End Region
#Region " End of Hand"
    Private Sub btnWon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWon.Click
        ' The outcome is written to the database first, before the buttons, labels and cards it
        ' may depend on are cleared.
        WriteToDatabase(Hand.Outcome.Won)
        ResetButtons(True, False, True, True, True, True)
        frmMain.lblDecision.Text = ""
        frmMain.lblWinPercent.Text = ""
        frmMain.lblAdjWinPercent.Text = ""
        cmbPotSize.Text = "Pot Size"
        ' Resetting to -1 lets the first opponent-count click of the next hand set InitNoOpponents
        ' again.
        InitNoOpponents = -1
        frmMain.ClearCards()
    End Sub
    Private Sub btnLost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLost.Click
        WriteToDatabase(Hand.Outcome.Lost)
        ResetButtons(True, False, True, True, True, True)
        frmMain.lblDecision.Text = ""
        frmMain.lblWinPercent.Text = ""
        frmMain.lblAdjWinPercent.Text = ""
        cmbPotSize.Text = "Pot Size"
        InitNoOpponents = -1
        frmMain.ClearCards()
    End Sub
    ''' <summary>
    ''' Same sequence as the Won and Lost handlers, except that the second ResetButtons argument is
    ''' True here.
    ''' </summary>
    Private Sub btnFolded_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolded.Click
        WriteToDatabase(Hand.Outcome.Folded)
        ResetButtons(True, True, True, True, True, True)
        frmMain.lblDecision.Text = ""
        frmMain.lblWinPercent.Text = ""
        frmMain.lblAdjWinPercent.Text = ""
        cmbPotSize.Text = "Pot Size"
        InitNoOpponents = -1
        frmMain.ClearCards()
    End Sub
#End Region
#Region " Determine Decision button "
    ''' <summary>
    ''' Called by every input handler; it reads Player(0), the adjuster fields and NewHand, and
    ''' writes the adjusted percentage, the odds and the advice label.
    ''' </summary>
    Public Sub ComputeDecision()
        'This is used for forcing a new DecisionType calculation.
        'At this time this is done automatically as part of cards entry.

        Try
            ' Nothing is computed while another calculation is running, before both hole cards are
            ' entered, or before Player(0) exists.
            If frmMain.Computing Or IsNothing(frmMain.Card1) Or IsNothing(frmMain.Card2) Or IsNothing(Player(0)) Then
                Exit Sub
            End If

            ' The raw win percentage is recalculated only when cards changed, or when the opponent
            ' count changed at or before pre-flop; CardsChanged is cleared first so the next call
            ' does not repeat the calculation.
            If frmMain.Computing = False AndAlso (frmMain.CardsChanged Or (NoOpponentsChanged And frmMain.NewHand.HandStatus <= Hand.Status.PreFlop)) Then
                frmMain.CardsChanged = False
                frmMain.BlankWinPercentLabels()
                CalcOdds.WinPercent(frmMain.NewHand.HandStatus)
            End If

            ' The raw percentage is scaled by the position, limper, raiser, re-raiser, table-play
            ' and aggression adjusters held in this form's fields.
            Player(0).AdjdWinPercent = CSng(DecEngine.AdjdWinPercent(frmStd.Player(0).WinPercent, PosAdj, LimperAdj, RaisersAdj, ReRaisersAdj, TablePlayAdj, AggBarAdj))
            ' Adjusters above 1 can push the result past 100%, so it is capped at 1.0.
            If Player(0).AdjdWinPercent > 1.0 Then
                Player(0).AdjdWinPercent = 1.0
            End If
            frmMain.lblAdjWinPercent.Text = Player(0).AdjdWinPercent.ToString("P1")
            frmMain.lblAdjWinPercent.Refresh()

            ' Converts the probability to odds against winning, for example 0.25 gives 1 / 0.25 -
            ' 1 = 3.0, shown as "3.0".
            Player(0).WinOdds = CSng(1 / Player(0).AdjdWinPercent - 1)
            txtWinOdds.Text = Player(0).WinOdds.ToString("F1")

            ' DecEngine compares the odds against winning with the pot odds to choose the
            ' DecisionType shown below.
            Player(0).Decision = DecEngine.Decision(Player(0).WinOdds, Player(0).PotOdds)

            ' Pre-flop, the call and fold advice drop the "BET" and "CHECK" wording.
            If Player(0).NoYet2Bet > -1 Then
                Select Case Player(0).Decision
                    Case cPlayer.DecisionType.ReRaise
                        frmMain.lblDecision.Text = "RE-RAISE"
                    Case cPlayer.DecisionType.Raise
                        frmMain.lblDecision.Text = "RAISE /  CALL RAISE"
                    Case cPlayer.DecisionType.CallBet
                        'Do not give the 'bet' advice pre-flop.
                        If frmMain.NewHand.HandStatus = Hand.Status.PreFlop Then
                            frmMain.lblDecision.Text = "CALL"
                        Else
                            frmMain.lblDecision.Text = "CALL /  BET"
                        End If
                    Case cPlayer.DecisionType.Check
                        frmMain.lblDecision.Text = "CHECK"
                    Case cPlayer.DecisionType.Fold
                        If frmMain.NewHand.HandStatus = Hand.Status.PreFlop Then
                            frmMain.lblDecision.Text = "FOLD"
                        Else
                            frmMain.lblDecision.Text = "CHECK / FOLD"
                        End If
                End Select
            Else
                frmMain.lblDecision.Text = "# Yet To Bet?"
            End If
        Catch ex As Exception
            ' Any error is shown in a message box instead of reaching the event handler that made
            ' the call.
            MsgBox("Exception in ComputeDecision subroutine: " & vbNewLine & ex.ToString)
        End Try
    End Sub
#End Region
#Region " Amount to Bet - Other "
    Private Sub txtBetOther_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBetOther.TextChanged
        ' Only a numeric entry replaces BetToMe and clears the preset-button highlight; other text
        ' leaves both unchanged.
        If IsNumeric(txtBetOther.Text) Then
            'unset any button selection, since amount is typed in
            btnBet1.ForeColor = System.Drawing.Color.Black
            btnBet2.ForeColor = System.Drawing.Color.Black
            btnBet3.ForeColor = System.Drawing.Color.Black
            btnBet4.ForeColor = System.Drawing.Color.Black
            btnBet5.ForeColor = System.Drawing.Color.Black
            btnBet6.ForeColor = System.Drawing.Color.Black
            Player(0).BetToMe = CDbl(txtBetOther.Text)
            UpdatePotOdds()
        End If
        ComputeDecision()
    End Sub
#End Region
#Region " GotFocus for Motion Factor "
    Private Sub txtBetOther_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBetOther.GotFocus
        ' Selecting all lets a new amount overwrite the old one in one go.
        txtBetOther.SelectAll()
        ' Cleared while the bet box has focus and set again when it loses focus.
        ReadyToInputCards = False
    End Sub

    ' Keys typed into the pot, limit and bet boxes are not cards.
    Private Sub InputBoxes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPotSize.GotFocus, cmbTableLimit.GotFocus
        ' Clearing the flag stops keystrokes typed into these boxes from being read as card entry.
        ReadyToInputCards = False
    End Sub

    Private Sub InputBoxes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTableLimit.LostFocus, txtBetOther.LostFocus
        ' The pot box restores the flag at the end of cmbPotSize_LostFocus instead of in this
        ' handler.
        ReadyToInputCards = True
    End Sub
#End Region
#Region " Update PotOdds "
    Private Sub txtBetOther_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBetOther.Click
        txtBetOther.SelectAll()
    End Sub

    ''' <summary>
    ''' Pot odds are the pot divided by the bet to call; success ends in a call to ComputeDecision.
    ''' </summary>
    Public Sub UpdatePotOdds()
        Try
            ' If the pot text is not a number, CDbl throws and the empty Catch leaves PotOdds and
            ' txtPotOdds unchanged.
            If IsNumeric(CDbl(cmbPotSize.Text)) AndAlso cmbPotSize.Text <> "" Then
                ' Example: pot 120 with BetToMe 10 gives 12; pot 45 with 10 gives 4.5.
                Player(0).PotOdds = CSng(CDbl(cmbPotSize.Text) / Player(0).BetToMe)
                ' Values under 10 keep one decimal ("4.5"), while larger ones are rounded to whole
                ' numbers ("12").
                If Player(0).PotOdds < 10 Then
                    txtPotOdds.Text = Player(0).PotOdds.ToString("F1")
                Else
                    txtPotOdds.Text = Player(0).PotOdds.ToString("F0")
                End If
                ComputeDecision()
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region " cmbPotSize LostFocus "
    Private Sub cmbPotSize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPotSize.LostFocus

        ' Pot odds are updated from the typed value before the dropdown list is rebuilt.
        UpdatePotOdds()

        Try
            If IsNumeric(CDbl(cmbPotSize.Text)) AndAlso cmbPotSize.Text <> "" Then
                Dim BasePot As Double
                BasePot = CDbl(cmbPotSize.Text)
                cmbPotSize.Items.Clear()
                ' The typed pot becomes the first list entry, formatted with thousands separators
                ' and two decimals, so 1234.5 appears as "1,234.50".
                cmbPotSize.Items.Add(Format(BasePot, "#,###.00"))
                Dim i As Integer
                For i = 1 To 120
                    ' Adds 120 larger pots in steps of half the btnBet2 amount (its caption after
                    ' the first character); with an amount of 2 and a base of 100, the entries run
                    ' 101, 102 ... 220.
                    cmbPotSize.Items.Add(Format(((CDbl(Mid(btnBet2.Text, 2)) * (0.5 * i)) + BasePot), "#,###.00"))
                Next i
            End If
        Catch

        End Try
        ' Card entry is re-enabled whether or not the list could be rebuilt.
        ReadyToInputCards = True
    End Sub
#End Region
#Region " TablePlay "
    Private Sub barTablePlay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barTablePlay.ValueChanged
        If Not IsNothing(DecEngine) Then
            ' DecEngine turns the slider position into the TablePlayAdj factor that
            ' ComputeDecision uses; the raw position is also stored on Player(0).
            TablePlayAdj = DecEngine.TblPlay(barTablePlay.Value)
        End If
        If Not IsNothing(Player(0)) Then
            Player(0).TblAggression = barTablePlay.Value
        End If
        ComputeDecision()
    End Sub
#End Region
#Region " AggBar "
    Private Sub barAggBar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barAggBar.ValueChanged
        If Not IsNothing(DecEngine) Then
            ' Same pattern as the table-play slider, producing the AggBarAdj factor.
            AggBarAdj = DecEngine.AggBar(barAggBar.Value)
        End If
        If Not IsNothing(Player(0)) Then
            Player(0).PlayerAggression = barAggBar.Value
        End If
        ComputeDecision()
    End Sub
#End Region
#Region " Reset Bars "
    ''' <summary>
    ''' Copies only the slider positions to Player(0); TablePlayAdj and AggBarAdj are not recomputed
    ''' here.
    ''' </summary>
    Public Sub ResetBars()
        Player(0).TblAggression = barTablePlay.Value
        Player(0).PlayerAggression = barAggBar.Value
    End Sub
#End Region
#Region " Section Rollups "
    Private Sub btnRollups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollup4.Click, btnRollup1.Click, btnRollup2.Click, btnRollup3.Click, btnRollup5.Click
        Dim intSection As Integer
        For intSection = 1 To 5
            ' PanelHidden tracks each section's state, and the caption shows "v" while the section
            ' is collapsed and "^" while it is expanded.
            If btnSectionRollups(intSection) Is sender Then
                If Not PanelHidden(intSection) Then
                    HideSection(intSection)
                    PanelHidden(intSection) = True
                    btnSectionRollups(intSection).Text = "v"
                Else
                    ShowSection(intSection)
                    PanelHidden(intSection) = False
                    btnSectionRollups(intSection).Text = "^"
                End If
            End If
        Next
    End Sub

    Private Sub HideSection(ByVal SectionNo As Integer)

        '39 is the incremental height of one section

        panSection(SectionNo).Height = btnSectionRollups(SectionNo).Height
        ' The background image is disposed before it is dropped, releasing the bitmap that
        ' ShowSection loaded from disk.
        panSection(SectionNo).BackgroundImage.Dispose()
        panSection(SectionNo).BackgroundImage = Nothing
        Dim i As Integer
        ' Each later section moves up by 39, and both forms shrink by 39, keeping the stack closed
        ' with no gap.
        For i = SectionNo + 1 To 5
            panSection(i).Top -= 39
        Next
        frmStd.Height -= 39

        frmMain.Height -= 39

    End Sub

    ''' <summary>
    ''' Reverses HideSection: both forms grow by 39, the panel returns to its full 54 height, its
    ''' frame image is reloaded from the media folder, and the later sections move down.
    ''' </summary>
    Private Sub ShowSection(ByVal SectionNo As Integer)
        '39 is the incremental height of one section

        frmStd.Height += 39

        frmMain.Height += 39

        panSection(SectionNo).Height = 54
        If SectionNo = 1 Then
            panSection(SectionNo).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/CallersFrame.bmp")
        End If
        If SectionNo = 2 Then
            panSection(SectionNo).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/BetToMeFrame.bmp")
        End If
        If SectionNo = 3 Then
            panSection(SectionNo).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/PotFrame.bmp")
        End If
        If SectionNo = 4 Then
            panSection(SectionNo).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/OddsFrame.bmp")
        End If
        If SectionNo = 5 Then
            panSection(SectionNo).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/TableFrame.bmp")
        End If
        Dim i As Integer
        For i = SectionNo + 1 To 5
            panSection(i).Top += 39
        Next
    End Sub

    ''' <summary>
    ''' Restores the fully expanded layout with absolute values. Only sizes, positions and images
    ''' are set here; PanelHidden and the rollup captions are not touched.
    ''' </summary>
    Public Sub ShowAllStdSections()

        ' frmStd is placed 294 below frmMain's top edge.
        frmMain.Height = 712
        frmStd.Height = 414
        frmStd.Top = frmMain.Top + 294

        panSection(1).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/CallersFrame.bmp")
        panSection(2).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/BetToMeFrame.bmp")
        panSection(3).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/PotFrame.bmp")
        panSection(4).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/OddsFrame.bmp")
        panSection(5).BackgroundImage = Drawing.Image.FromFile(Application.StartupPath & "/media/TableFrame.bmp")
        ' The section tops are 54 apart, equal to the full panel height, so the five sections sit
        ' edge to edge.
        panSection(1).Top = 140
        panSection(2).Top = 194
        panSection(3).Top = 248
        panSection(4).Top = 302
        panSection(5).Top = 356
        Dim i As Integer
        For i = 1 To 5
            panSection(i).Height = 54
        Next
    End Sub

#End Region

#End Region

End Class
