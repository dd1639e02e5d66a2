' Collects table details for the standard model (table limit, pot size, and counts of limpers,
' raisers and players yet to bet) and turns each pick into stored adjusters before asking
' ComputeDecision for a result. Load sizes and docks the window over frmMain, creates DecEngine
' and reads its settings, then subscribes ResetButtons to frmMain.CardsSelected. Each selector
' click repaints its button group so that just the clicked button is bold Firebrick, writes the
' chosen count into Player(0) and a matching adjuster, and recomputes. ResetButtons and
' ResetAdjusters return the highlighting, text fields, Player(0) and the adjusters to a starting
' state, with -1 in NoYet2Bet marking a count not yet chosen.
Partial Public Class frmStandard
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub frmStandard_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load

        ' frmStd is pointed at this instance before anything else, so code that reaches the form
        ' through frmStd sees it; owning it to frmMain keeps it above frmMain and minimizes it
        ' with frmMain.
        frmStd = Me
        frmStd.BringToFront()
        frmStd.Owner = frmMain

        AutoScroll = False

        VScroll = False
        HScroll = False

        ' Sizes are fractions of frmMain's client area: with a client height of 800 the form is
        ' 504 high and its top sits 356 below frmMain.Top, so it covers the lower part of the main
        ' window. The Double results are converted to Integer when assigned.
        Height = frmMain.ClientSize.Height * 0.63
        Top = frmMain.Top + (frmMain.ClientSize.Height * 0.445)
        Width = frmMain.ClientSize.Width
        Left = (frmMain.Left + 3)

        ' ResetButtons ends in ResetAdjusters, which reads DecEngine.Limpers and Raisers, so the
        ' engine is created and the settings file read before the first reset.
        DecEngine = New cDecisionEngine
        DecEngine.ReadSettingsFile()
        Call ResetButtons(True, False, True, True, True, True)
        btnActiveOpps1.TabIndex = 0
        Focus()
        btnActiveOpps1.Focus()

        ' Subscribed only after the first reset, so from here on each CardsSelected raised by
        ' frmMain calls ResetButtons with that event's six flags; the event's signature must keep
        ' matching ResetButtons.
        AddHandler frmMain.CardsSelected, AddressOf ResetButtons

    End Sub

    ''' <summary>
    ''' Only AllButtons, Flop, Turn and River choose what is reset: AllButtons clears every
    ''' selection, while Flop, Turn or River clear everything except the active-opponent panels.
    ''' Both paths end by blanking the decision label and calling ResetAdjusters.
    ''' </summary>
    Public Sub ResetButtons(ByVal AllButtons As Boolean, _
    ByVal Folded As Boolean, _
    ByVal HoleCards As Boolean, _
    ByVal Flop As Boolean, _
    ByVal Turn As Boolean, _
    ByVal River As Boolean)

        ' for standard model only
        If frmMain.StandardMod = False Then Exit Sub

        Dim i As Byte

        If AllButtons = True Then

            ' Top-level Buttons are reset by the outer loop, and buttons inside panels whose names
            ' start with panYet2, panActive, pan1 or pan2 by the inner loops. Every reset font is
            ' built from btnBet1.Font, so all buttons share one face and size.
            For Each btn As Control In Controls
                For Each btn2 As Control In Controls
                    If btn2.Name.StartsWith("panYet2") = True _
                    Or btn2.Name.StartsWith("panActive") = True _
                    Or btn2.Name.StartsWith("pan1") = True _
                    Or btn2.Name.StartsWith("pan2") = True Then
                        For Each btn3 As Control In btn2.Controls
                            If TypeOf btn3 Is Button Then
                                btn3.ForeColor = Color.Black
                                btn3.Font = New Font(btnBet1.Font, FontStyle.Regular)
                            End If
                        Next
                    End If
                Next
                If TypeOf btn Is Button Then
                    btn.ForeColor = Color.Black
                    btn.Font = New Font(btnBet1.Font, FontStyle.Regular)
                End If
            Next

            txtBetOther.Text = "Other"
            txtPotOdds.Text = ""
            txtWinOdds.Text = ""
            cmbPotSize.Text = "Pot Size"

            ' The nine active-opponent buttons are enabled again; the array is read from index 1,
            ' so slot 0 is not touched.
            For i = 1 To 9
                btnActiveOppsButtons(i).Enabled = True
            Next
            ' A new hand has no count still to act until one is chosen.
            Player(0).NoYet2Bet = -1
        End If

        ' Unlike the full reset, panActive panels and top-level buttons are skipped here, so the
        ' active-opponent choice made earlier in the hand stays highlighted when a later stage is
        ' reached.
        If Flop = True Or Turn = True Or River = True Then
            For Each btn2 As Control In Me.Controls
                If btn2.Name.StartsWith("panYet2") = True _
                Or btn2.Name.StartsWith("pan1") = True _
                Or btn2.Name.StartsWith("pan2") = True Then
                    For Each btn As Control In btn2.Controls
                        If TypeOf btn Is Button Then
                            btn.ForeColor = Color.Black
                            btn.Font = New Font(btnBet1.Font, FontStyle.Regular)
                        End If
                    Next
                End If
            Next

            txtBetOther.Text = "Other"
            txtPotOdds.Text = ""
            txtWinOdds.Text = ""
            cmbPotSize.Text = "Pot Size"
        End If

        frmMain.lblDecision.Text = ""

        ResetAdjusters()

    End Sub

    Private Sub ResetAdjusters()
        Player(0).Position = PlayerPosition.NotSelected
        Player(0).AdjdWinPercent = 0.0
        Player(0).BetToMe = 0.0
        Player(0).NoLimpers = 0
        Player(0).NoRaisers = 0
        ' NoYet2Bet is zeroed only when it already holds a count, so a -1 set by the full reset
        ' survives; the form-level copy below follows the same rule.
        If Player(0).NoYet2Bet > -1 Then
            Player(0).NoYet2Bet = 0
        End If
        Player(0).PotOdds = 0.0
        Player(0).TotalWagered = 0.0
        Player(0).WinOdds = 0.0
        Player(0).WinPercent = 0.0
        Player(0).Decision = cPlayer.DecisionType.NoDecision

        ' LimperAdj and RaisersAdj are read from the engine tables at index 0, the counts just
        ' cleared, so their starting values come from the settings file, whereas PosAdj and
        ' ReRaisersAdj are fixed at 1.
        LimperAdj = DecEngine.Limpers(Player(0).NoLimpers)
        RaisersAdj = DecEngine.Raisers(Player(0).NoRaisers)
        PosAdj = 1
        ReRaisersAdj = 1
        If NoYet2Bet <> -1 Then
            NoYet2Bet = 0
        End If
        AdjdWinPercent = 0.0
    End Sub

    Private Sub cmbPotSize_SelectedValueChanged(ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmbPotSize.SelectedValueChanged

        ' Pot odds are refreshed only while a bet is facing Player(0); with BetToMe at 0, choosing
        ' a pot size changes nothing else.
        If Player(0).BetToMe > 0 Then
            UpdatePotOdds()
        End If

    End Sub

    Private Sub cmbTableLimit_SelectedValueChanged(ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles cmbTableLimit.SelectedValueChanged

        Dim i As Integer

        ' Each limit fills the six bet buttons with half the small bet, the small bet, the big
        ' bet, and 1.5, 2 and 3 times the big bet; for "$2 / $4" that is 1, 2, 4, 6, 8 and 12.
        ' Text not matched by any Case leaves the buttons as they were.
        Select Case cmbTableLimit.Text
            Case ".25 / .50"
                btnBet1.Text = "$.12"
                btnBet2.Text = "$.25"
                btnBet3.Text = "$.50"
                btnBet4.Text = "$.75"
                btnBet5.Text = "$1"
                btnBet6.Text = "$1.50"
            Case ".50 / $1"
                btnBet1.Text = "$.25"
                btnBet2.Text = "$.50"
                btnBet3.Text = "$1"
                btnBet4.Text = "$1.50"
                btnBet5.Text = "$2"
                btnBet6.Text = "$3"
            Case "$1 / $2"
                btnBet1.Text = "$.50"
                btnBet2.Text = "$1"
                btnBet3.Text = "$2"
                btnBet4.Text = "$3"
                btnBet5.Text = "$4"
                btnBet6.Text = "$6"
            Case "$2 / $4"
                btnBet1.Text = "$1"
                btnBet2.Text = "$2"
                btnBet3.Text = "$4"
                btnBet4.Text = "$6"
                btnBet5.Text = "$8"
                btnBet6.Text = "$12"
            Case "$3 / $6"
                btnBet1.Text = "$1.50"
                btnBet2.Text = "$3"
                btnBet3.Text = "$6"
                btnBet4.Text = "$9"
                btnBet5.Text = "$12"
                btnBet6.Text = "$18"
            Case "$5 / $10"
                btnBet1.Text = "$2.50"
                btnBet2.Text = "$5"
                btnBet3.Text = "$10"
                btnBet4.Text = "$15"
                btnBet5.Text = "$20"
                btnBet6.Text = "$30"
            Case "$10 / $20"
                btnBet1.Text = "$5"
                btnBet2.Text = "$10"
                btnBet3.Text = "$20"
                btnBet4.Text = "$30"
                btnBet5.Text = "$40"
                btnBet6.Text = "$60"
            Case "$15 / $30"
                btnBet1.Text = "$7.50"
                btnBet2.Text = "$15"
                btnBet3.Text = "$30"
                btnBet4.Text = "$45"
                btnBet5.Text = "$60"
                btnBet6.Text = "$90"
            Case "$20 / $40"
                btnBet1.Text = "$10"
                btnBet2.Text = "$20"
                btnBet3.Text = "$40"
                btnBet4.Text = "$60"
                btnBet5.Text = "$80"
                btnBet6.Text = "$120"
            Case "$30 / $60"
                btnBet1.Text = "$15"
                btnBet2.Text = "$30"
                btnBet3.Text = "$60"
                btnBet4.Text = "$90"
                btnBet5.Text = "$120"
                btnBet6.Text = "$180"
            Case "$40 / $80"
                btnBet1.Text = "$20"
                btnBet2.Text = "$40"
                btnBet3.Text = "$80"
                btnBet4.Text = "$120"
                btnBet5.Text = "$160"
                btnBet6.Text = "$240"
            Case "$50 / $100"
                btnBet1.Text = "$25"
                btnBet2.Text = "$50"
                btnBet3.Text = "$100"
                btnBet4.Text = "$150"
                btnBet5.Text = "$200"
                btnBet6.Text = "$300"
            Case "$75 / $150"
                btnBet1.Text = "$37"
                btnBet2.Text = "$75"
                btnBet3.Text = "$150"
                btnBet4.Text = "$225"
                btnBet5.Text = "$300"
                btnBet6.Text = "$450"
            Case "$100 / $200"
                btnBet1.Text = "$50"
                btnBet2.Text = "$100"
                btnBet3.Text = "$200"
                btnBet4.Text = "$300"
                btnBet5.Text = "$400"
                btnBet6.Text = "$600"
            Case "$150 / $300"
                btnBet1.Text = "$75"
                btnBet2.Text = "$150"
                btnBet3.Text = "$300"
                btnBet4.Text = "$450"
                btnBet5.Text = "$600"
                btnBet6.Text = "$900"
            Case "$200 / $400"
                btnBet1.Text = "$100"
                btnBet2.Text = "$200"
                btnBet3.Text = "$400"
                btnBet4.Text = "$600"
                btnBet5.Text = "$800"
                btnBet6.Text = "$1200"
            Case "$300 / $600"
                btnBet1.Text = "$150"
                btnBet2.Text = "$300"
                btnBet3.Text = "$600"
                btnBet4.Text = "$900"
                btnBet5.Text = "$1200"
                btnBet6.Text = "$1800"
            Case "$400 / $800"
                btnBet1.Text = "$200"
                btnBet2.Text = "$400"
                btnBet3.Text = "$800"
                btnBet4.Text = "$1200"
                btnBet5.Text = "$1600"
                btnBet6.Text = "$2400"
            Case "$500 / $1000"
                btnBet1.Text = "$250"
                btnBet2.Text = "$500"
                btnBet3.Text = "$1000"
                btnBet4.Text = "$1500"
                btnBet5.Text = "$2000"
                btnBet6.Text = "$3000"
        End Select

        Try
            cmbPotSize.Items.Clear()
            ' The pot list holds 80 steps of half the small bet, parsed from btnBet2 after its
            ' leading $: for "$2 / $4" it runs 1.00, 2.00 up to 80.00, and for "$500 / $1000" up
            ' to 20,000.00. Text that CDbl cannot parse lands in the Catch and is shown in a
            ' message box, leaving the list as far as it had been filled.
            For i = 1 To 80
                cmbPotSize.Items.Add(Format(CDbl(Mid(btnBet2.Text, 2)) * (.5 * i), "#,###.00"))
            Next
            ' The prompt text replaces any earlier pot pick, which was sized for the previous
            ' limit.
            cmbPotSize.Text = "Pot Size"
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    Private Sub LimperButtons_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles btnLimpers0.Click, btnLimpers1.Click, _
    btnLimpers2.Click, btnLimpers3.Click, btnLimpers4.Click

        Dim i As Integer

        ' All five limper buttons go back to black regular text before the clicked one is marked,
        ' so just the clicked one shows as selected.
        btnLimpers0.ForeColor = Color.Black
        btnLimpers0.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnLimpers1.ForeColor = Color.Black
        btnLimpers1.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnLimpers2.ForeColor = Color.Black
        btnLimpers2.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnLimpers3.ForeColor = Color.Black
        btnLimpers3.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnLimpers4.ForeColor = Color.Black
        btnLimpers4.Font = New Font(btnBet1.Font, FontStyle.Regular)

        ' sender is typed Object, so these property sets are late-bound and work for whichever
        ' handled button raised the click.
        sender.forecolor = Color.Firebrick
        sender.Font = New Font(btnBet1.Font, FontStyle.Bold)

        ' The clicked button's position in btnLimpersButtons is the limper count, 0 to 4, and also
        ' the index into DecEngine.Limpers; clicking btnLimpersButtons(2) sets NoLimpers to 2 and
        ' LimperAdj to DecEngine.Limpers(2).
        For i = 0 To 4
            If btnLimpersButtons(i) Is sender Then
                Player(0).NoLimpers = i
                LimperAdj = DecEngine.Limpers(i)
            End If
        Next

        ' Runs after the adjuster is stored, so the decision uses the new limper count.
        ComputeDecision()

    End Sub

    Private Sub Yet2BetButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnYet2Bet0.Click, btnYet2Bet1.Click, btnYet2Bet2.Click, _
    btnYet2Bet3.Click, btnYet2Bet4.Click, btnYet2Bet5.Click, _
    btnYet2Bet6.Click, btnYet2Bet7.Click, btnYet2Bet8.Click, btnYet2Bet9.Click

        Dim i As Integer

        btnYet2Bet1.ForeColor = Color.Black
        btnYet2Bet1.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet2.ForeColor = Color.Black
        btnYet2Bet2.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet3.ForeColor = Color.Black
        btnYet2Bet3.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet4.ForeColor = Color.Black
        btnYet2Bet4.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet5.ForeColor = Color.Black
        btnYet2Bet5.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet6.ForeColor = Color.Black
        btnYet2Bet6.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet7.ForeColor = Color.Black
        btnYet2Bet7.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet8.ForeColor = Color.Black
        btnYet2Bet8.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet0.ForeColor = Color.Black
        btnYet2Bet0.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnYet2Bet9.ForeColor = Color.Black
        btnYet2Bet9.Font = New Font(btnBet1.Font, FontStyle.Regular)

        sender.forecolor = Color.Firebrick
        sender.Font = New Font(btnBet1.Font, FontStyle.Bold)

        ' The clicked index, 0 to 9, goes both to Player(0) and to the form-level NoYet2Bet passed
        ' to GetPlayerPos below, replacing the -1 marker.
        For i = 0 To 9
            If btnYet2BetButtons(i) Is sender Then
                Player(0).NoYet2Bet = i
                NoYet2Bet = i
            End If
        Next

        ' Position depends on the active-opponent count, so with none chosen yet the label asks
        ' for it and no decision is computed; the yet-to-bet count is still stored.
        If frmMain.NewHand.ActivePlayers > 0 Then
            Player(0).Position = Player(0).GetPlayerPos( _
                                             NoYet2Bet, _
                                             frmMain.NewHand.ActivePlayers, _
                                             frmMain.NewHand.HandStatus)
            ' DecEngine is indexed directly by the position, through its default property, to get
            ' the position adjuster used by ComputeDecision.
            PosAdj = DecEngine(Player(0).Position)
            ComputeDecision()
        Else
            frmMain.lblDecision.Text = "# Active Opponents?"
        End If

    End Sub

    Private Sub RaiserButtons_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles btnRaisers0.Click, _
    btnRaisers1.Click, btnRaisers2.Click, btnRaisers3.Click, btnRaisers4.Click

        Dim i As Integer

        btnRaisers1.ForeColor = Color.Black
        btnRaisers1.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnRaisers2.ForeColor = Color.Black
        btnRaisers2.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnRaisers3.ForeColor = Color.Black
        btnRaisers3.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnRaisers4.ForeColor = Color.Black
        btnRaisers4.Font = New Font(btnBet1.Font, FontStyle.Regular)
        btnRaisers0.ForeColor = Color.Black
        btnRaisers0.Font = New Font(btnBet1.Font, FontStyle.Regular)

        sender.forecolor = Color.Firebrick
        sender.Font = New Font(btnBet1.Font, FontStyle.Bold)

        ' Same pattern as the limper buttons: the index, 0 to 4, in btnRaisersButtons is both the
        ' raiser count and the index into DecEngine.Raisers, and the decision is recomputed with
        ' it.
        For i = 0 To 4
            If btnRaisersButtons(i) Is sender Then
                Player(0).NoRaisers = i
                RaisersAdj = DecEngine.Raisers(i)
            End If
        Next

        ComputeDecision()

    End Sub

End Class
