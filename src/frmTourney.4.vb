' Provides the tournament panel, which turns the blinds, both stacks and two sliders into a
' recommendation on the main form. Choosing blinds or either stack goes through UpdatePotOdds,
' which works out a stack-to-blinds ratio and then calls ComputeDecision. Moving a slider or
' leaving a stack box calls ComputeDecision directly. ComputeDecision scales a key number from the
' smaller stack, the table counts held in Player(0) and both sliders, starts a new win-percentage
' calculation when the cards or opponent count change, and turns the engine's decision into label
' text. Five collapsible sections resize in step with both forms, and a fold logs the hand and
' resets the inputs.
Partial Public Class frmTourney
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "



#End Region


    ''' <summary>
    ''' Logs the current hand as folded, then clears the main form's result labels, the opponent
    ''' stack and the cards so the next hand starts from placeholders.
    ''' </summary>
    Private Sub btnFolded_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolded.Click

        ' The latest inputs are copied into the player before the hand is logged, so the stored
        ' row holds them.
        ' A stack still showing its placeholder is recorded as 0.
        Player(0).MyChips = CInt(IIf(IsNumeric(cmbMyChips.Text), cmbMyChips.Text, 0))
        Player(0).OppChips = CInt(IIf(IsNumeric(cmbMaxOppChips.Text), cmbMaxOppChips.Text, 0))
        Player(0).TblAggression = barTablePlay.Value
        Player(0).PlayerAggression = barAggBar.Value

        WriteToDatabase(Hand.Outcome.Folded)

        ' All six flags are passed as True, and InitNoOpponents is set to -1 before the cards are
        ' cleared.
        ResetButtons(True, True, True, True, True, True)
        frmMain.lblDecision.Text = ""
        frmMain.lblWinPercent.Text = ""
        frmMain.lblAdjWinPercent.Text = ""
        frmMain.lblTourneyWP.Text = ""

        ' With the placeholder restored, ComputeDecision stops at its opponent-stack prompt until
        ' a new value is chosen.
        cmbMaxOppChips.Text = "Opp Stack"
        InitNoOpponents = -1
        frmMain.ClearCards()

    End Sub

    ''' <summary>
    ''' The first three branches prompt for whichever input still shows its placeholder or is empty,
    ''' checked in the order blinds, own stack, opponent stack. The last branch runs only when both
    ''' stacks are numeric and a small blind has been set. A stack holding other non-numeric text
    ''' matches no branch, so the label keeps its old text.
    ''' </summary>
    Public Sub ComputeDecision()
        Dim AdjKeyNumber As Integer

        Try
            If cmbBlinds.Text = "Blinds" Or cmbBlinds.Text = "" Then
                frmMain.lblDecision.Text = "Blinds?"
            ElseIf cmbMyChips.Text = "My Stack" Or cmbMyChips.Text = "" Then
                frmMain.lblDecision.Text = "Our Chip Count?"
            ElseIf cmbMaxOppChips.Text = "Opp Stack" Or cmbMaxOppChips.Text = "" Then
                frmMain.lblDecision.Text = "Opponent's Chip Count?"
            ElseIf cmbMyChips.Text <> "My Stack" And cmbMyChips.Text <> "" _
                    AndAlso IsNumeric(cmbMyChips.Text) = True _
                    AndAlso cmbMaxOppChips.Text <> "Opp Stack" And cmbMaxOppChips.Text <> "" _
                    AndAlso IsNumeric(cmbMaxOppChips.Text) = True _
                    AndAlso SmallBlind > 0 Then

                ' KeyNumber is the smaller stack measured in units of three small blinds, rounded
                ' by CInt. Example: stacks 3000 and 1800 with a small blind of 50 give 1800 / 150
                ' = 12.
                KeyNumber = CInt(System.Math.Min(CInt(cmbMyChips.Text), CInt(cmbMaxOppChips.Text)) / (SmallBlind * 3))
                ' The number is multiplied by the count still to act, then by limpers plus one.
                ' Example: 12 with 2 yet to bet and 1 limper becomes 12 * 2 * 2 = 48. Any raiser
                ' replaces all of this with a fixed 200.
                If Player(0).NoYet2Bet > 0 Then
                    KeyNumber = KeyNumber * Player(0).NoYet2Bet
                End If

                If Player(0).NoLimpers > 0 Then
                    KeyNumber = KeyNumber * (Player(0).NoLimpers + 1)
                End If

                If Player(0).NoRaisers > 0 Then
                    KeyNumber = 200
                End If

                ' Higher slider values shrink the number through the factors 1.4 - 0.1 * table and
                ' 1.6 - 0.15 * aggression, each rounded. Example: 48 with both sliders at 4 stays
                ' 48, while a table value of 2 gives CInt(57.6) = 58.
                AdjKeyNumber = CInt(KeyNumber * (1.4 - (0.1 * barTablePlay.Value)))
                AdjKeyNumber = CInt(AdjKeyNumber * (1.6 - (0.15 * barAggBar.Value)))

                ' While a calculation is running, or either hole card is missing, only the waiting
                ' message is shown.
                If frmMain.Computing Or IsNothing(frmMain.Card1) Or IsNothing(frmMain.Card2) Then
                    frmMain.lblDecision.Text = "Waiting for Cards"
                Else
                    ' A new calculation starts only when the cards changed, or the opponent count
                    ' changed before the flop. Both flags are cleared here so the next call does
                    ' not start it again.
                    If frmMain.Computing = False AndAlso (frmMain.CardsChanged = True Or _
                        (NoOpponentsChanged = True And frmMain.NewHand.HandStatus < Hand.Status.Flop)) Then 'If NO computation is running and cards were changed

                        frmMain.CardsChanged = False
                        frmMain.BlankWinPercentLabels()
                        CalcOdds.WinPercent(frmMain.NewHand.HandStatus) 'Start a new win % Calculation

                        NoOpponentsChanged = False 'Which leads to a new computation of the win % and odds
                    End If

                    ' Converts the win fraction to odds against. Example: a WinPercent of 0.25
                    ' gives 1 / 0.25 - 1 = 3, shown as "3.0".
                    Player(0).WinOdds = CSng(1 / Player(0).WinPercent - 1)
                    txtWinOdds.Text = Player(0).WinOdds.ToString("F1")

                    Player(0).Decision = DecEngine.Decision(AdjKeyNumber, Player(0).WinPercent, Player(0).NoRaisers)

                    ' A negative yet-to-bet count makes the label ask for that count instead of
                    ' showing the decision. The CallBet, Raise and ReRaise cases set no text, so
                    ' the label keeps what it had.
                    If Player(0).NoYet2Bet > -1 Then
                        Select Case Player(0).Decision
                            Case cPlayer.DecisionType.Fold
                                frmMain.lblDecision.Text = "FOLD"

                            Case cPlayer.DecisionType.Check
                                frmMain.lblDecision.Text = "CHECK"

                            Case cPlayer.DecisionType.AllIn
                                frmMain.lblDecision.Text = "ALL IN, Baby!"

                            Case cPlayer.DecisionType.CallBet

                            Case cPlayer.DecisionType.Raise

                            Case cPlayer.DecisionType.ReRaise

                        End Select
                    Else
                        frmMain.lblDecision.Text = "# Yet To Bet?"

                    End If
                End If

            End If
        Catch ex As Exception
            ' Any exception in these steps is shown in a message box with its full text, and the
            ' method then returns.
            MsgBox("Exception in ComputeDecision subroutine: " & vbNewLine & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Stores the smaller stack over three small blinds in Player(0).PotOdds, shows it, and then
    ''' recomputes the decision. It does nothing when either stack is not numeric or no small blind
    ''' is set.
    ''' </summary>
    Public Sub UpdatePotOdds()
        Try

            If cmbMyChips.Text <> "My Stack" And cmbMyChips.Text <> "" _
                    AndAlso IsNumeric(cmbMyChips.Text) = True _
                    AndAlso cmbMaxOppChips.Text <> "Opp Stack" And cmbMaxOppChips.Text <> "" _
                    AndAlso IsNumeric(cmbMaxOppChips.Text) = True _
                    AndAlso SmallBlind > 0 Then

                ' Unlike KeyNumber, this value keeps its fraction. Example: stacks 1000 and 2500
                ' with a small blind of 50 give 6.67, shown as "6.7"; values of 10 or more are
                ' shown without decimals.
                Player(0).PotOdds = System.Math.Min(CInt(cmbMyChips.Text), CInt(cmbMaxOppChips.Text)) / (SmallBlind * 3)
                If Player(0).PotOdds < 10 Then
                    txtPotOdds.Text = Player(0).PotOdds.ToString("F1")
                Else
                    txtPotOdds.Text = Player(0).PotOdds.ToString("F0")

                End If

                ComputeDecision()
            End If

        Catch ex As Exception
            MsgBox("Exception in UpdatePotOdds subroutine: " & vbNewLine & ex.ToString)
        End Try


    End Sub

    '******************************************************************************
    '******************************************************************************
    '******************************************************************************
    'Event Handlers

    Private Sub cmbBlinds_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBlinds.SelectedValueChanged
        ' Maps the chosen blind label to the small blind. Text not in this list leaves SmallBlind
        ' unchanged, so a label must match exactly, commas and spacing included.
        Select Case cmbBlinds.Text.ToString()
            Case "$1 / $2"
                SmallBlind = 1
            Case "$2 / $4"
                SmallBlind = 2
            Case "$3 / $6"
                SmallBlind = 3
            Case "$5 / $10"
                SmallBlind = 5
            Case "$10 / $20"
                SmallBlind = 10
            Case "$15 / $30"
                SmallBlind = 15
            Case "$20 / $40"
                SmallBlind = 20
            Case "$30 / $60"
                SmallBlind = 30
            Case "$40 / $80"
                SmallBlind = 40
            Case "$50 / $100"
                SmallBlind = 50
            Case "$60 / $120"
                SmallBlind = 60
            Case "$75 / $150"
                SmallBlind = 75
            Case "$100 / $200"
                SmallBlind = 100
            Case "$150 / $300"
                SmallBlind = 150
            Case "$200 / $400"
                SmallBlind = 200
            Case "$300 / $600"
                SmallBlind = 300
            Case "$400 / $800"
                SmallBlind = 400
            Case "$500 / $1,000"
                SmallBlind = 500
            Case "$600 / $1,200"
                SmallBlind = 600
            Case "$700 / $1,400"
                SmallBlind = 700
            Case "$750 / $1,500"
                SmallBlind = 750
            Case "$800 / $1,600"
                SmallBlind = 800
            Case "$900 / $1,800"
                SmallBlind = 900
            Case "$1,000 / $2,000"
                SmallBlind = 1000
            Case "$1,200 / $2,400"
                SmallBlind = 1200
            Case "$1,500 / $3,000"
                SmallBlind = 1500
            Case "$2,000 / $4,000"
                SmallBlind = 2000
            Case "$2,500 / $5,000"
                SmallBlind = 2500
            Case "$3,000 / $6,000"
                SmallBlind = 3000
            Case "$4,000 / $8,000"
                SmallBlind = 4000
            Case "$5,000 / $10,000"
                SmallBlind = 5000
            Case "$6,000 / $12,000"
                SmallBlind = 6000
            Case "$8,000 / $16,000"
                SmallBlind = 8000
            Case "$10,000 / $20,000"
                SmallBlind = 10000

        End Select

        UpdatePotOdds()  'Recalculate the Pot Odds, since the Small Blind has changed

    End Sub

    ''' <summary>
    ''' Refills the stack list, recomputes, and turns card key entry back on. Exceptions are
    ''' swallowed; if one occurs before the last step, card entry stays off.
    ''' </summary>
    Private Sub cmbMyChips_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMyChips.LostFocus
        Try
            PopulateMyChipCombo()
            ComputeDecision()
            ReadyToInputCards = True

        Catch
            'Case where cmbOppChips not yet populated ...
        End Try
    End Sub

    ' Keys typed into the stack and blinds boxes are not cards.
    Private Sub InputBoxes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBlinds.GotFocus, cmbMaxOppChips.GotFocus, cmbMyChips.GotFocus
        ReadyToInputCards = False
    End Sub

    ''' <summary>
    ''' Only turns card entry back on; a changed blind value has already gone through UpdatePotOdds
    ''' in its own handler.
    ''' </summary>
    Private Sub cmbBlinds_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBlinds.LostFocus
        ReadyToInputCards = True
    End Sub

    Private Sub cmbMaxOppChips_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMaxOppChips.LostFocus
        Try
            PopulateOppChipCombo()
            ComputeDecision()
            ReadyToInputCards = True

        Catch
            'Case where cmbOppChips not yet populated ...
        End Try

    End Sub

    ''' <summary>
    ''' Pot odds are refreshed before the value is copied into Player(0). The copy converts the text
    ''' with CInt, so the box is expected to hold a number whenever its selection changes.
    ''' </summary>
    Private Sub cmbMaxOppChips_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMaxOppChips.SelectedValueChanged

        UpdatePotOdds()
        Player(0).OppChips = CInt(cmbMaxOppChips.Text)
    End Sub

    ''' <summary>
    ''' Same order as the opponent stack: pot odds first, then the CInt copy into Player(0).MyChips.
    ''' </summary>
    Private Sub cmbMyChips_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMyChips.SelectedValueChanged
        UpdatePotOdds()
        Player(0).MyChips = CInt(cmbMyChips.Text)

    End Sub

    ''' <summary>
    ''' Slider moves skip the pot odds, which do not depend on the sliders, and go straight to the
    ''' decision.
    ''' </summary>
    Private Sub barTablePlay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles barTablePlay.ValueChanged
        ComputeDecision()
    End Sub

    Private Sub barAggBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles barAggBar.ValueChanged
        ComputeDecision()
    End Sub

    ''' <summary>
    ''' Recomputes pot odds on a click in the pot size box.
    ''' </summary>
    Private Sub cmbPotSize_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        UpdatePotOdds()
    End Sub

    Private Sub cmbPotSize_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        UpdatePotOdds()
    End Sub

    'The single event handler for the Section label roll-downs
    Private Sub btnRollups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollup4.Click, btnRollup1.Click, btnRollup2.Click, btnRollup3.Click, btnRollup5.Click
        ' Finds which of the five rollup buttons raised the event and toggles that section.
        ' PanelHidden holds each section's state by index 1 to 5, and the button shows "v" when
        ' collapsed and "^" when expanded.
        Dim I As Integer

        For I = 1 To 5
            If sender Is btnSectionRollups(I) Then

                If PanelHidden(I) = False Then
                    HideSection(I)
                    PanelHidden(I) = True
                    btnSectionRollups(I).Text = "v"
                Else
                    ShowSection(I)
                    PanelHidden(I) = False
                    btnSectionRollups(I).Text = "^"
                End If

            End If
        Next I

    End Sub

    ''' <summary>
    ''' Collapses the panel to its button's height and disposes of its bitmap. It then moves each
    ''' later panel up by 39 and shrinks both forms by 39. ShowSection reverses the same 39, so the
    ''' two amounts must stay equal or the layout drifts with each toggle.
    ''' </summary>
    Private Sub HideSection(ByVal SectionNo As Integer)
        Dim i As Integer

        panSection(SectionNo).Height = btnSectionRollups(SectionNo).Height

        panSection(SectionNo).BackgroundImage.Dispose()
        panSection(SectionNo).BackgroundImage = Nothing

        For i = SectionNo + 1 To 5
            panSection(i).Top = panSection(i).Top - 39
        Next i

        'Shrink the size of the TourneyForm
        fTourney.Height = fTourney.Height - 39
        frmMain.Height = frmMain.Height - 39

    End Sub

    ''' <summary>
    ''' Grows both forms, restores the panel's height, and reloads its frame bitmap from the media
    ''' folder under the startup path. It then pushes each later panel down by 39.
    ''' </summary>
    Private Sub ShowSection(ByVal SectionNo As Integer)
        Dim i As Integer

        'Expand the size of the TourneyForm
        fTourney.Height = fTourney.Height + 39
        frmMain.Height = frmMain.Height + 39

        ' 54 is the expanded height, matching the layout in ShowAllTourneySections.
        panSection(SectionNo).Height = 54

        If SectionNo = 1 Then
            panSection(SectionNo).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/CallersFrame.bmp")
        End If

        If SectionNo = 2 Then
            panSection(SectionNo).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/TourneyChipFrame.bmp")
        End If

        If SectionNo = 3 Then
            panSection(SectionNo).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/TourneyBlindsFrame.bmp")
        End If

        If SectionNo = 4 Then
            panSection(SectionNo).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/OddsFrame.bmp")
        End If

        If SectionNo = 5 Then
            panSection(SectionNo).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/TableFrame.bmp")
        End If

        For i = SectionNo + 1 To 5
            panSection(i).Top = panSection(i).Top + 39
        Next i

    End Sub


    ''' <summary>
    ''' Sets the fully expanded layout with fixed values. Panels are 54 high and stacked 54 apart
    ''' from 140, giving tops of 140, 194, 248, 302 and 356, and the tournament form sits 294 below
    ''' the main form's top.
    ''' </summary>
    Public Sub ShowAllTourneySections()
        Dim i As Integer

        'Expand the size of the MainForm and TourneyForm to fit all sections
        frmMain.Height = 712
        fTourney.Height = 414
        fTourney.Top = frmMain.Top + 294

        panSection(1).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/CallersFrame.bmp")
        panSection(2).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/TourneyChipFrame.bmp")
        panSection(3).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/TourneyBlindsFrame.bmp")
        panSection(4).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/OddsFrame.bmp")
        panSection(5).BackgroundImage = Image.FromFile(Application.StartupPath + "/media/TableFrame.bmp")

        panSection(1).Top = 140
        panSection(2).Top = 194
        panSection(3).Top = 248
        panSection(4).Top = 302
        panSection(5).Top = 356

        For i = 1 To 5
            panSection(i).Height = 54
        Next i

    End Sub

    
End Class
