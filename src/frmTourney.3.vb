' Records the betting situation of the current hand (limpers, raisers, players yet to act, active
' opponents and stack sizes) into Player(0) and shared adjustment values, and asks the main form
' for an updated decision. On load it creates DecEngine and reads its settings, then does a full
' reset; DecEngine must exist before any reset, because ResetAdjusters looks up its Limpers and
' Raisers factors. Each button group highlights one clicked button and maps the sender to a count
' through a button array. That count feeds DecEngine factors, then ComputeDecision or
' UpdatePotOdds. The active opponent count should be chosen before the yet-to-bet count, since
' position needs it. Won and Lost save the hand and reset everything, including InitNoOpponents,
' for the next hand.
Partial Public Class frmTourney
    Inherits System.Windows.Forms.Form

    ' Called when form is first loaded
    Private Sub frmTourney_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' fTourney is pointed at this instance so other code reaches it, and making frmMain the
        ' owner keeps this form above the main form.
        fTourney = Me
        fTourney.BringToFront()
        fTourney.Owner = frmMain

        Me.AutoScroll = False
        Me.VScroll = False
        Me.HScroll = False

        ' The form spans the lower part of the main form's client area; for a client height of 800
        ' the height is 504 and the top sits 356 below frmMain.Top.
        Me.Height = 0.63 * frmMain.ClientSize.Height
        Me.Top = frmMain.Top + 0.445 * frmMain.ClientSize.Height
        Me.Width = frmMain.ClientSize.Width

        Me.Left = frmMain.Left + 3

        ' The engine is created and its settings read before ResetButtons, because ResetAdjusters
        ' indexes DecEngine.Limpers and DecEngine.Raisers.
        DecEngine = New cDecisionEngine

        DecEngine.ReadSettingsFile()

        ' The full reset puts the "My Stack" and "Opp Stack" placeholders into the combos, so the
        ' next lines overwrite them with 1500 before the lists are built.
        ResetButtons(True, False, True, True, True, True)

        'give the Active Opponents Button text focus
        btnActiveOpps1.TabIndex = 0

        Me.Focus()
        cmbMaxOppChips.Text = 1500
        cmbMyChips.Text = 1500

        ' With 1500 entered, each list starts with "1,500" and then runs from 100 to 6,500 in
        ' steps of 100, so 1,500 appears twice.
        PopulateMyChipCombo()
        PopulateOppChipCombo()

        cmbBlinds.Focus()

    End Sub


    ''' <summary>
    ''' AllButtons does the full new-hand reset, and Folded keeps the entered stack. Flop, Turn or
    ''' River restyles only the betting panels, leaving the active opponents highlight. Adjusters
    ''' and the decision label are cleared on every call, even when all flags are false.
    ''' </summary>
    Public Sub ResetButtons(ByVal AllButtons As Boolean, ByVal Folded As Boolean, _
                           ByVal HoleCards As Boolean, ByVal Flop As Boolean, ByVal Turn As Boolean, ByVal River As Boolean)
        Dim ctlControl As Control
        Dim ctlFormControl As Control
        Dim ctlButton As Control

        Dim i As Byte

        If AllButtons Then
            'Reset all of the betting structure buttons
            For Each ctlFormControl In Me.Controls
                For Each ctlControl In Me.Controls
                    If (ctlControl.Name.StartsWith("panYet2") Or ctlControl.Name.StartsWith("panActive") Or _
                        ctlControl.Name.StartsWith("pan1") Or ctlControl.Name.StartsWith("pan2")) Then
                        For Each ctlButton In ctlControl.Controls
                            If TypeOf ctlButton Is System.Windows.Forms.Button Then
                                ctlButton.ForeColor = Color.Black

                                ' btnLimpers1's font serves as the template, so every button
                                ' shares its family and size and only the style changes.
                                ctlButton.Font = New Font(btnLimpers1.Font, FontStyle.Regular)
                            End If
                        Next
                    End If
                Next

                If TypeOf ctlFormControl Is System.Windows.Forms.Button Then

                    ctlFormControl.ForeColor = Color.Black
                    ctlFormControl.Font = New Font(btnLimpers1.Font, FontStyle.Regular)
                End If

            Next
            txtPotOdds.Text = ""
            txtWinOdds.Text = ""

            If Not Folded Then
                cmbMyChips.Text = "My Stack"
            End If

            cmbMaxOppChips.Text = "Opp Stack"

            ' All nine active opponent buttons become available again for the new hand.
            For i = 1 To 9
                btnActiveOppsButtons(i).Enabled = True
            Next
            ' A new hand has no count still to act until one is chosen.
            Player(0).NoYet2Bet = -1
        End If
        ' panActive is not in this list, so a street change keeps the active opponent selection
        ' visible.
        If Flop Or Turn Or River Then
            'Reset all of the betting structure buttons
            For Each ctlControl In Me.Controls
                If ctlControl.Name.StartsWith("panYet2") Or ctlControl.Name.StartsWith("pan1") Or ctlControl.Name.StartsWith("pan2") Then
                    For Each ctlButton In ctlControl.Controls
                        If TypeOf ctlButton Is System.Windows.Forms.Button Then
                            ctlButton.ForeColor = Color.Black

                            ctlButton.Font = New Font(btnLimpers1.Font, FontStyle.Regular)
                        End If
                    Next

                End If
            Next

            txtPotOdds.Text = ""
            txtWinOdds.Text = ""

        End If

        ResetAdjusters()

        frmMain.lblDecision.Text = ""

    End Sub

    ' Resets all of the adjusters to original values
    Private Sub ResetAdjusters()

        'moved to class
        Player(0).Position = PlayerPosition.NotSelected
        ' Values are cleared in Player(0) and in the form-level adjusters, and the two sets are
        ' kept separately.
        Player(0).AdjdWinPercent = 0.0
        Player(0).BetToMe = 0
        Player(0).NoLimpers = 0
        Player(0).NoRaisers = 0
        ' -1 means no yet-to-bet count has been chosen; it survives this reset so
        ' ActiveOppsButtons_Click does not re-highlight a button, while any chosen count drops
        ' back to 0.
        If Player(0).NoYet2Bet > -1 Then Player(0).NoYet2Bet = 0
        Player(0).PotOdds = 0
        Player(0).TotalWagered = 0
        Player(0).WinOdds = 0
        Player(0).WinPercent = 0
        Player(0).Decision = cPlayer.DecisionType.NoDecision
        ' NoLimpers and NoRaisers were just set to 0, so these pick DecEngine's zero-count factors
        ' rather than 1.
        LimperAdj = DecEngine.Limpers(Player(0).NoLimpers)    ' Multiplies Win%
        RaisersAdj = DecEngine.Raisers(Player(0).NoRaisers)   ' Multiplies Win%
        ' A factor of 1 leaves the win percent unchanged until a position or re-raise is chosen.
        PosAdj = 1
        ReRaisersAdj = 1
        ' The form-level NoYet2Bet follows the same -1 rule as Player(0).NoYet2Bet.
        If NoYet2Bet <> -1 Then NoYet2Bet = 0
        AdjdWinPercent = 0
    End Sub

    ''' <summary>
    ''' Builds a pick list of stack sizes around the entered value. For 1234, "1,234" comes first,
    ''' then the value rounds to 1200 and the entries run 100 through 6,200. Amounts of zero or less
    ''' are skipped.
    ''' </summary>
    Public Sub PopulateMyChipCombo()
        Dim i As Integer
        Dim j As Integer
        Dim iChips As Integer

        ' Text that CInt cannot convert throws and is swallowed by the empty Catch, leaving the
        ' list and Player(0).MyChips unchanged.
        Try
            If cmbMyChips.Text <> "My Stack" AndAlso cmbMyChips.Text <> "" Then
                ' CInt throws on non-numeric text before IsNumeric runs, so the exception, not
                ' this test, filters bad input.
                If IsNumeric(CInt(cmbMyChips.Text)) Then
                    iChips = CInt(cmbMyChips.Text)
                    cmbMyChips.Items.Clear()
                    ' The format gives thousands separators and at least two digits, so 1500 shows
                    ' as "1,500" and 5 as "05".
                    cmbMyChips.Items.Add(Format(iChips, "#,#00"))
                    ' Math.Round uses banker's rounding at .5, so 1250 becomes 1200 and 1350
                    ' becomes 1400.
                    iChips = Math.Round(iChips / 100, 0) * 100

                    For i = -50 To 50
                        j = Math.Max(iChips + (i * 100), 0)
                        If j > 0 Then cmbMyChips.Items.add(Format(j, "#,#00"))
                    Next
                    'set the default
                    Player(0).MyChips = CInt(cmbMyChips.Text)
                End If
            End If

        Catch
        End Try

    End Sub

    ' Populates a combobox with amounts to minimize time
    Public Sub PopulateOppChipCombo()
        Dim i As Integer
        Dim j As Integer
        Dim iChips As Integer

        ' Same scheme as PopulateMyChipCombo, applied to the opponent stack and
        ' Player(0).OppChips.
        Try
            If cmbMaxOppChips.Text <> "Opp Stack" AndAlso cmbMaxOppChips.Text <> "" Then
                If IsNumeric(CInt(cmbMaxOppChips.Text)) Then
                    iChips = CInt(cmbMaxOppChips.Text)

                    cmbMaxOppChips.Items.Clear()

                    cmbMaxOppChips.Items.Add(Format(iChips, "#,#00"))
                    iChips = Math.Round(iChips / 100, 0) * 100

                    For i = -50 To 50
                        j = Math.Max(iChips + (i * 100), 0)
                        If j > 0 Then cmbMaxOppChips.Items.add(Format(j, "#,#00"))
                    Next
                    'set the default
                    Player(0).OppChips = CInt(cmbMaxOppChips.Text)
                End If
            End If

        Catch
        End Try

    End Sub

    Private Sub cmbPotSize_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Pot odds matter only when a bet faces the player; with BetToMe at 0 nothing is
        ' recomputed.
        If Player(0).BetToMe > 0 Then UpdatePotOdds()
    End Sub

#Region " Decision Engine Handlers "
    ''' <summary>
    ''' Each of the five limper buttons stands for a count from 0 to 4, and the handler recomputes
    ''' the decision with the new limper factor.
    ''' </summary>
    Private Sub LimperButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnLimpers2.Click, btnLimpers4.Click, btnLimpers3.Click, btnLimpers1.Click, btnLimpers0.Click

        Dim i As Integer

        ' default the buttons ForeColor property 
        btnLimpers0.ForeColor = Color.Black

        btnLimpers0.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnLimpers1.ForeColor = Color.Black

        btnLimpers1.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnLimpers2.ForeColor = Color.Black

        btnLimpers2.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnLimpers3.ForeColor = Color.Black

        btnLimpers3.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnLimpers4.ForeColor = Color.Black

        btnLimpers4.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        ' hilite the selected button
        sender.forecolor = Color.Firebrick

        ' sender is typed Object, so these property sets are late-bound.
        sender.Font = New Font(btnLimpers1.Font, FontStyle.Bold)

        'determine which button was clicked
        For i = 0 To 4
            ' btnLimpersButtons is indexed by count, so the matching index is both the limper
            ' count and the DecEngine lookup key; a sender not in the array changes nothing but
            ' still triggers ComputeDecision.
            If sender Is btnLimpersButtons(i) Then
                ' set the object property
                Player(0).NoLimpers = i
                LimperAdj = DecEngine.Limpers(i)
            End If
        Next

        ComputeDecision()

    End Sub


    ''' <summary>
    ''' Buttons 0 to 9 give how many players act after me. The count sets the stored value and, once
    ''' the active opponent count is known, the table position and its adjustment.
    ''' </summary>
    Private Sub Yet2BetButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnYet2Bet2.Click, btnYet2Bet1.Click, btnYet2Bet4.Click, btnYet2Bet3.Click, btnYet2Bet5.Click, _
        btnYet2Bet0.Click, btnYet2Bet9.Click, btnYet2Bet8.Click, btnYet2Bet7.Click, btnYet2Bet6.Click

        Dim i As Integer

        ' default the buttons ForeColor property 
        btnYet2Bet1.ForeColor = Color.Black

        btnYet2Bet1.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet2.ForeColor = Color.Black

        btnYet2Bet2.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet3.ForeColor = Color.Black

        btnYet2Bet3.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet4.ForeColor = Color.Black

        btnYet2Bet4.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet5.ForeColor = Color.Black

        btnYet2Bet5.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet6.ForeColor = Color.Black

        btnYet2Bet6.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet7.ForeColor = Color.Black

        btnYet2Bet7.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet8.ForeColor = Color.Black

        btnYet2Bet8.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet0.ForeColor = Color.Black

        btnYet2Bet0.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnYet2Bet9.ForeColor = Color.Black

        btnYet2Bet9.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        ' hilite the selected button
        sender.forecolor = Color.Firebrick

        sender.Font = New Font(btnLimpers1.Font, FontStyle.Bold)

        'determine which button was clicked
        For i = 0 To 9
            If sender Is btnYet2BetButtons(i) Then
                ' set the object property
                Player(0).NoYet2Bet = i
                NoYet2Bet = i
            End If
        Next

        ' Position depends on the active opponent count, so with none chosen only a prompt is
        ' shown and PosAdj keeps its previous value.
        If frmMain.NewHand.ActivePlayers > 0 Then
            Player(0).Position = Player(0).GetPlayerPos(NoYet2Bet, frmMain.NewHand.ActivePlayers, frmMain.NewHand.HandStatus)
            PosAdj = DecEngine.PosAdj(Player(0).Position)
            UpdatePotOdds()
        Else
            ' warn that active opponents hasn't been entered
            frmMain.lblDecision.text = "# Active Opponents?"

        End If

        ' Any text other than the placeholder must convert with CInt or the click throws.
        If cmbMyChips.Text <> "My Stack" Then Player(0).MyChips = CInt(cmbMyChips.Text)
        If cmbMaxOppChips.Text <> "Opp Stack" Then Player(0).OppChips = CInt(cmbMaxOppChips.Text)

    End Sub
    ''' <summary>
    ''' Mirrors LimperButtons_Click for raisers 0 to 4, with RaisersAdj taken from
    ''' DecEngine.Raisers.
    ''' </summary>
    Private Sub RaiserButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnRaisers2.Click, btnRaisers4.Click, btnRaisers3.Click, btnRaisers1.Click, btnRaisers0.Click
        Dim i As Integer

        ' default the buttons ForeColor property 
        btnRaisers1.ForeColor = Color.Black

        btnRaisers1.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnRaisers2.ForeColor = Color.Black

        btnRaisers2.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnRaisers3.ForeColor = Color.Black

        btnRaisers3.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnRaisers4.ForeColor = Color.Black

        btnRaisers4.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnRaisers0.ForeColor = Color.Black

        btnRaisers0.Font = New Font(btnLimpers1.Font, FontStyle.Regular)
        ' hilite the selected button
        sender.forecolor = Color.Firebrick

        sender.Font = New Font(btnLimpers1.Font, FontStyle.Bold)

        'determine which button was clicked
        For i = 0 To 4
            If sender Is btnRaisersButtons(i) Then
                ' set the object property
                Player(0).NoRaisers = i
                RaisersAdj = DecEngine.Raisers(i)
            End If
        Next

        ComputeDecision()
    End Sub

#End Region

    ''' <summary>
    ''' Sets the active opponent count from buttons 1 to 9. It then limits the yet-to-bet buttons to
    ''' that count and, before the flop, recalculates the win percent when the count changed. Clicks
    ''' are refused while the main form is computing.
    ''' </summary>
    Private Sub ActiveOppsButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnActiveOpps1.Click, btnActiveOpps2.Click, btnActiveOpps3.Click, btnActiveOpps4.Click, btnActiveOpps5.Click, _
        btnActiveOpps6.Click, btnActiveOpps7.Click, btnActiveOpps8.Click, btnActiveOpps9.Click

        Dim i As Integer
        Dim blnSameNumOpps As Boolean
        Dim iLoopCounter As Integer
        Dim j As Integer

        ' The clicked count is not recorded while the main form is computing, and the buttons
        ' keep their highlight.
        If frmMain.Computing Then
            frmMain.lblErrorInfo.Text = "One moment please"
            frmMain.tmrErrorMessage.Enabled = True
            Exit Sub
        End If

        ' default the buttons ForeColor property 
        btnActiveOpps1.ForeColor = Color.Black

        btnActiveOpps1.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnActiveOpps2.ForeColor = Color.Black

        btnActiveOpps2.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnActiveOpps3.ForeColor = Color.Black

        btnActiveOpps3.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnActiveOpps4.ForeColor = Color.Black

        btnActiveOpps4.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnActiveOpps5.ForeColor = Color.Black

        btnActiveOpps5.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnActiveOpps6.ForeColor = Color.Black

        btnActiveOpps6.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnActiveOpps7.ForeColor = Color.Black

        btnActiveOpps7.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnActiveOpps8.ForeColor = Color.Black

        btnActiveOpps8.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        btnActiveOpps9.ForeColor = Color.Black

        btnActiveOpps9.Font = New Font(btnLimpers1.Font, FontStyle.Regular)

        'Clear the label
        frmMain.lblDecision.Text = ""

        ' set the combooboxes for this object
        If cmbMyChips.Text <> "My Stack" Then Player(0).MyChips = CInt(cmbMyChips.Text)
        If cmbMaxOppChips.Text <> "Opp Stack" Then Player(0).OppChips = CInt(cmbMaxOppChips.Text)

        ' hilite the selected button
        sender.ForeColor = Color.Firebrick

        sender.Font = New Font(btnLimpers1.Font, FontStyle.Bold)


        'determine which button was clicked
        For i = 1 To 9
            If sender Is btnActiveOppsButtons(i) Then

                'do we need to consider the change in no. opps?
                If i = frmMain.NewHand.ActivePlayers Then
                    blnSameNumOpps = True
                    frmMain.CardsChanged = False
                    NoOpponentsChanged = False
                Else
                    blnSameNumOpps = False
                    NoOpponentsChanged = True
                End If

                frmMain.NewHand.ActivePlayers = i


                Player(0).NoPlayers = i

                ' set the classes NoOpponents value
                If (InitNoOpponents = -1) Or (frmMain.NewHand.HandStatus < Hand.Status.Flop) Then

                    'intialize the original number of opp.  This is reset when a handstatus = 1
                    InitNoOpponents = i

                End If

                ' After the pre-flop stage, buttons 1 to InitNoOpponents are restored and the
                ' clicked one highlighted again. For example, with 6 chosen pre-flop and 3 clicked
                ' on the flop, buttons 1 to 6 are enabled and 3 is bold.
                If frmMain.NewHand.HandStatus > Hand.Status.PreFlop Then

                    'Reset the buttons for subsequent entries
                    For iLoopCounter = 1 To InitNoOpponents
                        btnActiveOppsButtons(iLoopCounter).Enabled = True
                        btnActiveOppsButtons(iLoopCounter).ForeColor = Color.Black

                        btnActiveOppsButtons(iLoopCounter).Font = New Font(btnLimpers1.Font, FontStyle.Regular)
                    Next iLoopCounter
                    sender.ForeColor = Color.Firebrick

                    sender.Font = New Font(btnLimpers1.Font, FontStyle.Bold)

                End If    'handstatus > 0

                'Reset the Yetto2Bet buttons
                For j = (i + 1) To 9
                    btnYet2BetButtons(j).Enabled = False

                    btnYet2BetButtons(j).Text = ""


                    btnYet2BetButtons(j).ForeColor = Color.Black

                    btnYet2BetButtons(j).Font = New Font(btnLimpers1.Font, FontStyle.Regular)

                Next j
                'Enable the yet2bet buttons
                For j = 1 To i
                    btnYet2BetButtons(j).Enabled = True
                    btnYet2BetButtons(j).Text = j.ToString

                    btnYet2BetButtons(j).ForeColor = Color.Black

                    btnYet2BetButtons(j).Font = New Font(btnLimpers1.Font, FontStyle.Regular)

                Next j

                ' The loops above cleared every yet-to-bet highlight, so a previously chosen count
                ' is highlighted again.
                If Player(0).NoYet2Bet > -1 Then
                    btnYet2BetButtons(Player(0).NoYet2Bet).ForeColor = Color.Firebrick

                    btnYet2BetButtons(Player(0).NoYet2Bet).Font = New Font(btnLimpers1.Font, FontStyle.Bold)

                End If

                'New hand calculation
                If frmMain.NewHand.HandStatus < Hand.Status.Flop Then
                    If Not IsNothing(frmMain.Card1) And Not IsNothing(frmMain.Card2) And Not blnSameNumOpps Then
                        If Not IsNothing(frmMain.Flop1) Or Not IsNothing(frmMain.Flop2) Or Not IsNothing(frmMain.Flop3) Then


                            If Not IsNothing(frmMain.Flop1) And Not IsNothing(frmMain.Flop2) And Not IsNothing(frmMain.Flop3) Then

                                'Calculate the new win% at the New Flop
                                frmMain.BlankWinPercentLabels()
                                CalcOdds.WinPercent(frmMain.NewHand.HandStatus)

                            End If

                        Else

                            frmMain.BlankWinPercentLabels()
                            CalcOdds.WinPercent(frmMain.NewHand.HandStatus)

                        End If
                    End If
                End If

            End If    ' If sender Is btnActiveOppsButtons(i)
        Next

        ' Runs on every accepted click, even when no button in the array matched.
        UpdatePotOdds()
    End Sub
    ''' <summary>
    ''' Saves the hand as won, then clears the inputs, outputs and cards for the next hand.
    ''' </summary>
    Private Sub btnWon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnWon.Click
        'set the Player's object properties
        ' A stack still showing its placeholder is recorded as 0.
        Player(0).MyChips = CInt(IIf(IsNumeric(cmbMyChips.Text), cmbMyChips.Text, 0))
        ' Values are copied into Player(0) before WriteToDatabase so the saved record includes
        ' them, and the reset comes afterwards so they are not cleared first.
        Player(0).OppChips = CInt(IIf(IsNumeric(cmbMaxOppChips.Text), cmbMaxOppChips.Text, 0))
        Player(0).TblAggression = barTablePlay.Value
        Player(0).PlayerAggression = barAggBar.Value

        WriteToDatabase(Hand.Outcome.Won)

        ResetButtons(True, False, True, True, True, True)

        ' clear out the forms outputs
        frmMain.lblDecision.text = ""
        frmMain.lblWinPercent.text = ""
        frmMain.lblAdjWinPercent.text = ""
        frmMain.lblTourneyWP.text = ""

        cmbMaxOppChips.Text = "Opp Stack"

        ' -1 lets the next active opponent click set the starting count for the new hand.
        InitNoOpponents = -1

        frmMain.ClearCards()

    End Sub

    ''' <summary>
    ''' Same sequence as btnWon_Click, saving the hand as lost.
    ''' </summary>
    Private Sub btnLost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnLost.Click

        'set the Player's object properties
        'what if player folds?
        ' A stack still showing its placeholder is recorded as 0.
        Player(0).MyChips = CInt(IIf(IsNumeric(cmbMyChips.Text), cmbMyChips.Text, 0))
        Player(0).OppChips = CInt(IIf(IsNumeric(cmbMaxOppChips.Text), cmbMaxOppChips.Text, 0))
        Player(0).TblAggression = barTablePlay.Value
        Player(0).PlayerAggression = barAggBar.Value

        ' Player(0) values are filled above before this write and cleared only by the ResetButtons
        ' call after it.
        WriteToDatabase(Hand.Outcome.Lost)

        ResetButtons(True, False, True, True, True, True)

        ' clear out the forms outputs
        frmMain.lblDecision.text = ""
        frmMain.lblWinPercent.text = ""
        frmMain.lblAdjWinPercent.text = ""
        frmMain.lblTourneyWP.text = ""

        cmbMaxOppChips.Text = "Opp Stack"

        ' Reset to -1 so the next hand's first active opponent click records its starting count.
        InitNoOpponents = -1

        frmMain.ClearCards()

    End Sub

End Class
