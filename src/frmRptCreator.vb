''' <summary>
''' Collects a report date range, an optional player-position or opponent-count filter, and card
''' selections, then opens a Crystal report filtered by them in a new frmRptViewer. Calendar clicks
''' fill RptStartDate and RptEndDate, which btnCreateRpt_Click later reads to build the date part of
''' the record selection formula. btnCreateRpt_Click picks the tourney or standard report from
''' radStd and validates the inputs. It then turns the combobox text into formula values through
''' ConvertTextToNumber and ConvertPosToNumber, and into heading text through ConvertCardName. Load
''' publishes the instance through fRptCreator, and both the cancel button and the Closed event call
''' frmMain.DestroyFRptCreator.
''' </summary>
Public Class frmRptCreator

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#Region "                                     Declarations"

    ''' <summary>
    ''' Only calReportDates_DateSelected sets these. RptEndDate holds midnight of the day after the
    ''' chosen end date, so the inclusive end test in the formula keeps records from any time on the
    ''' last chosen day; the headings subtract that day again for display.
    ''' </summary>
    Private RptStartDate, RptEndDate As Date
    Private PlayerPos As PlayerPosition
    Private NumOpps As Integer
    Private FirstDate As Boolean = False

#End Region



#Region "                                      Load Events"

    ''' <summary>
    ''' Stores this instance in fRptCreator so it can be reached from outside the form, then puts
    ''' every combobox on its first item before the user can press Create.
    ''' </summary>
    Private Sub frmRptCreator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'save reference to this form
        fRptCreator = Me

        'initialize comboboxes text
        SetComboboxText()
    End Sub

    ''' <summary>
    ''' btnCreateRpt_Click treats the text "Any" as no filter, and "Position" or "# Opps" as not yet
    ''' chosen. Selecting index 0 on every list therefore makes the first item of each list the
    ''' starting filter state.
    ''' </summary>
    Sub SetComboboxText()
        comPosition.SelectedIndex = 0
        comNumOpps.SelectedIndex = 0
        comHC1Value.SelectedIndex = 0
        comHC1Suit.SelectedIndex = 0
        comHC2Value.SelectedIndex = 0
        comHC2Suit.SelectedIndex = 0
        comFlop1Value.SelectedIndex = 0
        comFlop1Suit.SelectedIndex = 0
        comFlop2Value.SelectedIndex = 0
        comFlop2Suit.SelectedIndex = 0
        comFlop3Value.SelectedIndex = 0
        comFlop3Suit.SelectedIndex = 0
        comTurnValue.SelectedIndex = 0
        comTurnSuit.SelectedIndex = 0
        comRiverValue.SelectedIndex = 0
        comRiverSuit.SelectedIndex = 0
    End Sub

#End Region


#Region "                           Report Creation Control Events"

    ''' <summary>
    ''' The first click, made while the start box shows its placeholder or is empty, sets the start
    ''' date and defaults the end to today. Every later click only moves the end date. Example:
    ''' click March 3, then March 7; start is March 3 and RptEndDate is March 8 00:00. Clearing
    ''' txtStartDate through its GotFocus handler restarts this cycle.
    ''' </summary>
    Private Sub calReportDates_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calReportDates.DateSelected

        'Beginning date is always user's first click, end date is assumed to be today (user's second click defines the end date, overriding today's date as default end date)
        If txtStartDate.Text = "Start Date" Or txtStartDate.Text = "" Then
            txtStartDate.Text = CStr(calReportDates.SelectionStart)
            RptStartDate = calReportDates.SelectionStart
            txtEndDate.Text = CStr(calReportDates.TodayDate)
            ' One day is added so that the inclusive end comparison covers the whole of today, not
            ' just its first instant.
            RptEndDate = calReportDates.TodayDate.AddDays(1)
        Else
            txtEndDate.Text = CStr(calReportDates.SelectionEnd)
            ' SelectionEnd is used because the calendar allows a dragged range; the end of that
            ' range becomes the report's last day.
            RptEndDate = calReportDates.SelectionEnd.AddDays(1)

        End If


    End Sub

    ''' <summary>
    ''' Both branches follow the same steps and differ only in the report class, the table name in
    ''' the formula (tblTourneyHistory or tblHistory) and the heading prefix, so a change to one
    ''' branch must be mirrored in the other. Validation runs first: the position or opponent
    ''' choice, then the dates. Any failure shows a message and returns before a report is shown.
    ''' </summary>
    Private Sub btnCreateRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateRpt.Click

        Dim QueryType As Boolean
        Dim blnPosWasSelected, blnNumOppsWasSelected As Boolean
        Dim rptStandard As rptHolecardResultsByDateRange
        Dim rptTourney As rptTourneyReport
        Dim txtH1All, txtH2All, txtFlop1All, txtFlop2All, txtFlop3All, txtTurnAll, txtRiverALL As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim txtH1, txtH2, txtFlop1, txtFlop2, txtFlop3, txtTurn, txtRiver As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim txtDate1, txtDate2, txtDate1All, txtDate2All As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim txtHeading1, txtHeading1All As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim strSQLFilter, strSQLFilterAll As String
        Dim strQueryBy, strQueryByAll As String

        ' Shows the wait cursor while the report objects are built. It is set back only at the end
        ' of the method, which the early validation exits do not reach.
        Cursor.Current = Cursors.WaitCursor

        ''' Create new view report form, dropping any previous reference.
        fRptViewer = Nothing

        ' A fresh viewer is made on every click. Dropping the old reference does not close a
        ' viewer window that is already shown.
        fRptViewer = New frmRptViewer


        ' Standard is chosen only when radStd is checked; in every other case the tourney report
        ' is built.
        QueryType = radStd.Checked

        ' Std = True, Tourney = False


        ''' Process Tourney Query
        If QueryType = False Then
            rptTourney = New rptTourneyReport


            ' These variables are used to determine type of search and used to automatically set the report headers. All fields default to ANY for search.
            ' Check to see if a Position is selected.  
            If radPosition.Checked = True Then

                strQueryBy = comPosition.Text
                ' This flag, not the visibility of the combobox, decides whether the position term
                ' and heading are used.
                blnPosWasSelected = True
                'Don't start query until a position/number of opponents is selected
                If comPosition.Text = "Position" Then
                    ' Reached when position filtering is on but the combo still shows its
                    ' placeholder. Focus is moved to the combo so the user can pick a value.
                    MsgBox("Please select a player position", 0, "Input Error")
                    comPosition.Focus()
                    Exit Sub
                End If

            End If


            'Check to see if a number of opponents is selected.
            If radNumOpps.Checked = True Then
                strQueryBy = comNumOpps.Text
                ' Same pattern as the position choice; the opponent count text itself is later
                ' placed directly into the formula.
                blnNumOppsWasSelected = True
                'Don't start query until a position/number of opponents is selected
                If comNumOpps.Text = "# Opps" Then
                    MsgBox("Please select a number of opponents", 0, "Input Error")
                    comNumOpps.Focus()
                    Exit Sub
                End If
            End If

            ' CREATE GROUP FILTER
            '  Create the filter to be used by the Crystal Report Viewer in the search.
            '  Start and End date are ALWAYS used in search and are read into search critera first.  They are also displayed on the report.

            If txtStartDate.Text = "Start Date" Or txtEndDate.Text = "End Date" Then
                ' Only the placeholder texts are checked here, so both calendar clicks are needed
                ' before any formula is built.
                MsgBox("Please select a Start Date and End Date", 0, "Date Error")
                Exit Sub
            End If

            '  Start and end date are always used.
            strSQLFilter = "({tblTourneyHistory.Date} > #" & RptStartDate & "# or {tblTourneyHistory.Date} = #" & RptStartDate & "#) and ({tblTourneyHistory.Date} < #" & RptEndDate & "# or {tblTourneyHistory.Date} = #" & RptEndDate & "#)"
            ' Appends one term: the position if that flag is set, otherwise the opponent count,
            ' otherwise a single space. IIf evaluates all its arguments, so ConvertPosToNumber
            ' runs on every click; for text it does not know, it returns 0. Example: opponent
            ' count "3" appends " and {tblTourneyHistory.NoPlayersAtPreFlop} =3".
            strSQLFilter = strSQLFilter & IIf(blnPosWasSelected, " and {tblTourneyHistory.PlayerPosAtPreFlop} = " & ConvertPosToNumber(comPosition.Text), IIf(blnNumOppsWasSelected, " and {tblTourneyHistory.NoPlayersAtPreFlop} =" & comNumOpps.Text, " "c))


            '''''  CONSTRUCT REPORT HEADINGS
            txtHeading1 = CType(rptTourney.ReportDefinition.ReportObjects("txtsubHeading1"), CrystalDecisions.CrystalReports.Engine.TextObject)
            ' These objects are looked up by name in the report design. Each name must match a
            ' text object there, or the CType cast fails.
            txtDate1 = CType(rptTourney.ReportDefinition.ReportObjects("txtStartDate"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtDate2 = CType(rptTourney.ReportDefinition.ReportObjects("txtEndDate"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtH1 = CType(rptTourney.ReportDefinition.ReportObjects("txtHC1"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtH2 = CType(rptTourney.ReportDefinition.ReportObjects("txtHC2"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtFlop1 = CType(rptTourney.ReportDefinition.ReportObjects("txtFlop1"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtFlop2 = CType(rptTourney.ReportDefinition.ReportObjects("txtFlop2"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtFlop3 = CType(rptTourney.ReportDefinition.ReportObjects("txtFlop3"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtTurn = CType(rptTourney.ReportDefinition.ReportObjects("txtTurn"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtRiver = CType(rptTourney.ReportDefinition.ReportObjects("txtRiver"), CrystalDecisions.CrystalReports.Engine.TextObject)

            txtDate1.Text = RptStartDate.ToString
            ' Shows the user's chosen end date by undoing the extra day added in
            ' calReportDates_DateSelected.
            txtDate2.Text = RptEndDate.AddDays(-1).ToString


            'Set report subheading per anticipated filter type: by # of opponents, player position or by selected cards.
            If blnNumOppsWasSelected Then
                ' The opponent flag is tested first, so it decides the heading whenever it is set.
                ' If neither flag is set, the heading says the report is by cards.
                txtHeading1.Text = "Tourney Module - Hand Results by # of Opponents: " & comNumOpps.Text.ToString
            ElseIf blnPosWasSelected Then
                txtHeading1.Text = "Tourney Module - Hand Results by Player Position: " & comPosition.Text.ToString
            Else
                txtHeading1.Text = "Tourney Module - Hand Results by Selected Cards"
            End If


            '''''  CONSTRUCT HOLE CARD CRITERIA FOR SEARCH AND HEADINGS
            If comHC1Value.Text <> "Any" Then

                ' Matches the first chosen hole card in either hole column, so the order in which
                ' the cards were stored does not matter. A suit term is added only when a value is
                ' chosen; a suit chosen with value "Any" is ignored. Example: A of H gives " and
                ' (({tblTourneyHistory.HC1Value} = 1 and {tblTourneyHistory.HC1Suit}="1") or
                ' ({tblTourneyHistory.HC2Value} = 1 and {tblTourneyHistory.HC2Suit}="1"))".
                strSQLFilter = strSQLFilter & " and (({tblTourneyHistory.HC1Value} = " & CInt(ConvertTextToNumber(comHC1Value.Text)) & IIf(comHC1Suit.Text <> "Any", " and {tblTourneyHistory.HC1Suit}=" & Chr(34) & ConvertTextToNumber(comHC1Suit.Text).ToString & Chr(34), " "c) & ")"

                strSQLFilter = strSQLFilter & " or ({tblTourneyHistory.HC2Value} = " & CInt(ConvertTextToNumber(comHC1Value.Text)) & IIf(comHC1Suit.Text <> "Any", " and {tblTourneyHistory.HC2Suit}=" & Chr(34) & ConvertTextToNumber(comHC1Suit.Text).ToString & Chr(34), " "c) & "))"

                'Because user selected a value for a card, construct second card value to INCLUDE either card based on THAT Value (to constitute a pair of selected card's value)
                ' Example, "7" is selected for card 1 but card 2 is still ANY. This fills paramaters for second card: 
                '       " or ({tblTourneyHistory.HC2Value} = 7 and {tblTourneyHistory.HC2Suit}=" & Chr(34) & "H" & Chr(34) 

                If comHC2Value.Text <> "Any" Then
                    ' Adds a second group, joined by "and", for the second hole card. The two
                    ' groups are tested separately, so a single hole column that matches both
                    ' selections satisfies both groups.
                    strSQLFilter = strSQLFilter & " and (({tblTourneyHistory.HC2Value} = " & CInt(ConvertTextToNumber(comHC2Value.Text)) & IIf(comHC2Suit.Text <> "Any", " and {tblTourneyHistory.HC2Suit}=" & Chr(34) & ConvertTextToNumber(comHC2Suit.Text).ToString & Chr(34), " "c) & ")"
                    strSQLFilter = strSQLFilter & " or ({tblTourneyHistory.HC1Value} = " & CInt(ConvertTextToNumber(comHC2Value.Text)) & IIf(comHC2Suit.Text <> "Any", " and {tblTourneyHistory.HC1Suit}=" & Chr(34) & ConvertTextToNumber(comHC2Suit.Text).ToString & Chr(34), " "c) & "))"
                End If
            ElseIf comHC2Value.Text <> "Any" Then
                ' Only the second card was chosen, so its group is added alone, with the same swap
                ' across both hole columns.
                strSQLFilter = strSQLFilter & " and (({tblTourneyHistory.HC2Value} = " & CInt(ConvertTextToNumber(comHC2Value.Text)) & IIf(comHC2Suit.Text <> "Any", " and {tblTourneyHistory.HC2Suit}=" & Chr(34) & ConvertTextToNumber(comHC2Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilter = strSQLFilter & " or ({tblTourneyHistory.HC1Value} = " & CInt(ConvertTextToNumber(comHC2Value.Text)) & IIf(comHC2Suit.Text <> "Any", " and {tblTourneyHistory.HC1Suit}=" & Chr(34) & ConvertTextToNumber(comHC2Suit.Text).ToString & Chr(34), " "c) & "))"
            End If

            '''''  CONSTRUCT FLOP CRITERIA FOR SEARCH AND HEADINGS
            If comFlop1Value.Text <> "Any" Then
                ' Each chosen flop card adds its own group, joined by "and", that matches the card
                ' in any of the three flop columns. Flop order therefore does not matter. Suits
                ' follow the same rule as the hole cards.
                strSQLFilter = strSQLFilter & " and (({tblTourneyHistory.Flop1Value} = " & CInt(ConvertTextToNumber(comFlop1Value.Text)) & IIf(comFlop1Suit.Text <> "Any", " and {tblTourneyHistory.Flop1Suit}=" & Chr(34) & ConvertTextToNumber(comFlop1Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilter = strSQLFilter & " or ({tblTourneyHistory.Flop2Value} = " & CInt(ConvertTextToNumber(comFlop1Value.Text)) & IIf(comFlop1Suit.Text <> "Any", " and {tblTourneyHistory.Flop2Suit}=" & Chr(34) & ConvertTextToNumber(comFlop1Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilter = strSQLFilter & " or ({tblTourneyHistory.Flop3Value} = " & CInt(ConvertTextToNumber(comFlop1Value.Text)) & IIf(comFlop1Suit.Text <> "Any", " and {tblTourneyHistory.Flop3Suit}=" & Chr(34) & ConvertTextToNumber(comFlop1Suit.Text).ToString & Chr(34), " "c) & "))"
            End If

            If comFlop2Value.Text <> "Any" Then
                strSQLFilter = strSQLFilter & " and (({tblTourneyHistory.Flop2Value} = " & CInt(ConvertTextToNumber(comFlop2Value.Text)) & IIf(comFlop2Suit.Text <> "Any", " and {tblTourneyHistory.Flop2Suit}=" & Chr(34) & ConvertTextToNumber(comFlop2Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilter = strSQLFilter & " or ({tblTourneyHistory.Flop1Value} = " & CInt(ConvertTextToNumber(comFlop2Value.Text)) & IIf(comFlop2Suit.Text <> "Any", " and {tblTourneyHistory.Flop1Suit}=" & Chr(34) & ConvertTextToNumber(comFlop2Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilter = strSQLFilter & " or ({tblTourneyHistory.Flop3Value} = " & CInt(ConvertTextToNumber(comFlop2Value.Text)) & IIf(comFlop2Suit.Text <> "Any", " and {tblTourneyHistory.Flop3Suit}=" & Chr(34) & ConvertTextToNumber(comFlop2Suit.Text).ToString & Chr(34), " "c) & "))"
            End If

            If comFlop3Value.Text <> "Any" Then
                ' Same three-column match for the third flop choice. The extra parentheses across
                ' these three lines still balance once all three are appended.
                strSQLFilter = strSQLFilter & " and (({tblTourneyHistory.Flop3Value} = " & CInt(ConvertTextToNumber(comFlop3Value.Text)) & IIf(comFlop3Suit.Text <> "Any", " and {tblTourneyHistory.Flop3Suit}=" & Chr(34) & ConvertTextToNumber(comFlop3Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilter = strSQLFilter & " or (({tblTourneyHistory.Flop2Value} = " & CInt(ConvertTextToNumber(comFlop3Value.Text)) & IIf(comFlop3Suit.Text <> "Any", " and {tblTourneyHistory.Flop2Suit}=" & Chr(34) & ConvertTextToNumber(comFlop3Suit.Text).ToString & Chr(34), " "c) & "))"
                strSQLFilter = strSQLFilter & " or ({tblTourneyHistory.Flop1Value} = " & CInt(ConvertTextToNumber(comFlop3Value.Text)) & IIf(comFlop3Suit.Text <> "Any", " and {tblTourneyHistory.Flop1Suit}=" & Chr(34) & ConvertTextToNumber(comFlop3Suit.Text).ToString & Chr(34), " "c) & "))"
            End If


            '''''  CONSTRUCT TURN CRITERIA FOR SEARCH AND HEADINGS
            If comTurnValue.Text <> "Any" Then
                ' Turn and river are single columns, so value and suit are separate terms. Unlike
                ' the hole and flop cards, a suit here filters even when the value is "Any".
                strSQLFilter = strSQLFilter & " and {tblTourneyHistory.TurnValue}=" & CInt(ConvertTextToNumber(comTurnValue.Text))
            End If

            If comTurnSuit.Text <> "Any" Then
                ' Suit codes are compared as quoted text, while card values are compared as
                ' numbers through CInt.
                strSQLFilter = strSQLFilter & " and {tblTourneyHistory.TurnSuit}=" & Chr(34) & ConvertTextToNumber(comTurnSuit.Text).ToString & Chr(34)
            End If


            '''''  CONSTRUCT RIVER CRITERIA FOR SEARCH AND HEADINGS
            If comRiverValue.Text <> "Any" Then
                strSQLFilter = strSQLFilter & " and {tblTourneyHistory.RiverValue}=" & CInt(ConvertTextToNumber(comRiverValue.Text))
            End If
            If comRiverSuit.Text <> "Any" Then
                strSQLFilter = strSQLFilter & " and {tblTourneyHistory.RiverSuit}=" & Chr(34) & ConvertTextToNumber(comRiverSuit.Text).ToString & Chr(34)
            End If

            ' Suited only option on Hole Cards
            If chkSuited.Checked = True Then
                ' Compares the two hole suit columns with each other, so it can be combined with
                ' any value or suit choices.
                strSQLFilter = strSQLFilter & " and {tblTourneyHistory.HC2Suit}={tblTourneyHistory.HC1Suit}"
            End If

            '  CREATE HEADINGS FOR SELECTED CARDS
            '  Only set Hole Card selected cards headers if any are selected since ANY is default right now
            If comHC1Value.Text <> "Any" Then
                ' Builds text such as "Ace of Hearts", or "7 of Any Suit" when no suit is chosen.
                ' Text that ConvertCardName does not list becomes an empty string in the heading.
                txtH1.Text = ConvertCardName(comHC1Value.Text) & " of " & IIf(comHC1Suit.Text <> "Any", ConvertCardName(comHC1Suit.Text), "Any Suit")
            Else
                txtH1.Text = "Any"
            End If

            If comHC2Value.Text <> "Any" Then
                txtH2.Text = ConvertCardName(comHC2Value.Text) & " of " & IIf(comHC2Suit.Text <> "Any", ConvertCardName(comHC2Suit.Text), "Any Suit")
            Else
                txtH2.Text = "Any"
            End If

            If comFlop1Value.Text <> "Any" Then
                txtFlop1.Text = ConvertCardName(comFlop1Value.Text) & " of " & IIf(comFlop1Suit.Text <> "Any", ConvertCardName(comFlop1Suit.Text), "Any Suit")
            Else
                txtFlop1.Text = "Any"
            End If

            If comFlop2Value.Text <> "Any" Then
                txtFlop2.Text = ConvertCardName(comFlop2Value.Text) & " of " & IIf(comFlop2Suit.Text <> "Any", ConvertCardName(comFlop2Suit.Text), "Any Suit")
            Else
                txtFlop2.Text = "Any"
            End If

            If comFlop3Value.Text <> "Any" Then
                txtFlop3.Text = ConvertCardName(comFlop3Value.Text) & " of " & IIf(comFlop3Suit.Text <> "Any", ConvertCardName(comFlop3Suit.Text), "Any Suit")
            Else
                txtFlop3.Text = "Any"
            End If

            If comTurnValue.Text <> "Any" Then
                txtTurn.Text = ConvertCardName(comTurnValue.Text) & " of " & IIf(comTurnSuit.Text <> "Any", ConvertCardName(comTurnSuit.Text), "Any Suit")
            Else
                txtTurn.Text = "Any"
            End If

            If comRiverValue.Text <> "Any" Then
                txtRiver.Text = ConvertCardName(comRiverValue.Text) & " of " & IIf(comRiverSuit.Text <> "Any", ConvertCardName(comRiverSuit.Text), "Any Suit")
            Else
                txtRiver.Text = "Any"
            End If

            ''''   PASS FILTER CRITERIA TO CRITERIA PARAMATER
            rptTourney.DataDefinition.RecordSelectionFormula = strSQLFilter

            'Pass report to report viewer for processing
            fRptViewer.rvCrystal.ReportSource = rptTourney

            ' set location of database for report
            fRptViewer.rvCrystal.LogOnInfo(0).ConnectionInfo.ServerName = Application.StartupPath & "\data\decisions.dat"

            ' show form to user
            fRptViewer.Show()

            'Clean up report
            rptTourney = Nothing

            ''' Process Standard Query
        ElseIf QueryType = True Then

            ' These variables are used to determine type of search and used to automatically set the report headers. All fields default to ANY for search.


            ' Create new report

            rptStandard = New rptHolecardResultsByDateRange

            ' Check to see if a Position is selected.  
            If radPosition.Checked = True Then
                ' Standard branch. The validation below is the same as in the tourney branch, and
                ' the formula targets tblHistory instead of tblTourneyHistory.
                strQueryByAll = comPosition.Text
                blnPosWasSelected = True
                'Don't start query until a position/number of opponents is selected
                If comPosition.Text = "Position" Then
                    ' Stops the build while the position combo still shows its placeholder text.
                    MsgBox("Please select a player position", 0, "Input Error")
                    comPosition.Focus()
                    Exit Sub
                End If
            End If

            'Check to see if a number of opponents is selected.
            If radNumOpps.Checked = True Then
                strQueryByAll = comNumOpps.Text
                blnNumOppsWasSelected = True
                'Don't start query until a position/number of opponents is selected
                If comNumOpps.Text = "# Opps" Then
                    ' Stops the build while the opponent combo still shows its placeholder text.
                    MsgBox("Please select a number of opponents", 0, "Input Error")
                    comNumOpps.Focus()
                    Exit Sub
                End If
            End If


           
            '  Create the filter to be used by the Crystal Report Viewer in the search.
            '  Start and End date are ALWAYS used in search.

            If txtStartDate.Text = "Start Date" Or txtEndDate.Text = "End Date" Then
                ' The same date placeholder check; no part of the formula is built until it
                ' passes.
                MsgBox("Please select a Start Date and End Date", 0, "Date Error")
                Exit Sub
            End If
            
            ' Inclusive date range written as "greater or equal" and "less or equal" pairs. The
            ' dates are inserted with VB's default Date-to-String conversion between the # marks.
            strSQLFilterAll = "({tblHistory.Date} > #" & RptStartDate & "# or {tblHistory.Date} = #" & RptStartDate & "#) and ({tblHistory.Date} < #" & RptEndDate & "# or {tblHistory.Date} = #" & RptEndDate & "#)"
            ' Adds the single position, opponent-count or blank term, as in the tourney branch.
            ' ConvertPosToNumber is evaluated here even when position filtering is off.
            strSQLFilterAll = strSQLFilterAll & IIf(blnPosWasSelected, " and {tblHistory.PlayerPosAtPreFlop} = " & ConvertPosToNumber(comPosition.Text), IIf(blnNumOppsWasSelected, " and {tblHistory.NoPlayersAtPreFlop} =" & comNumOpps.Text, " "c))


            '''''  CONSTRUCT REPORT HEADINGS
            txtHeading1All = CType(rptStandard.ReportDefinition.ReportObjects("txtsubHeading1"), CrystalDecisions.CrystalReports.Engine.TextObject)
            ' These object names must exist in the standard report design as they do in the
            ' tourney report.
            txtDate1All = CType(rptStandard.ReportDefinition.ReportObjects("txtStartDate"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtDate2All = CType(rptStandard.ReportDefinition.ReportObjects("txtEndDate"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtH1ALL = CType(rptStandard.ReportDefinition.ReportObjects("txtHC1"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtH2ALL = CType(rptStandard.ReportDefinition.ReportObjects("txtHC2"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtFlop1ALL = CType(rptStandard.ReportDefinition.ReportObjects("txtFlop1"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtFlop2ALL = CType(rptStandard.ReportDefinition.ReportObjects("txtFlop2"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtFlop3ALL = CType(rptStandard.ReportDefinition.ReportObjects("txtFlop3"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtTurnALL = CType(rptStandard.ReportDefinition.ReportObjects("txtTurn"), CrystalDecisions.CrystalReports.Engine.TextObject)
            txtRiverALL = CType(rptStandard.ReportDefinition.ReportObjects("txtRiver"), CrystalDecisions.CrystalReports.Engine.TextObject)

            txtDate1All.Text = RptStartDate.ToString
            ' Moves the displayed end date back to the day the user actually chose.
            txtDate2All.Text = RptEndDate.AddDays(-1).ToString

            If blnNumOppsWasSelected Then
                ' Heading prefix "Standard Module" marks which report was built. The order of
                ' precedence matches the tourney branch.
                txtHeading1All.Text = "Standard Module - Hand Results by # of Opponents: " & comNumOpps.Text.ToString
            ElseIf blnPosWasSelected Then
                txtHeading1All.Text = "Standard Module - Hand Results by Player Position: " & comPosition.Text.ToString
            Else
                txtHeading1All.Text = "Standard Module - Hand Results by Selected Cards"
            End If

            '''''  CONSTRUCT HOLE CARD CRITERIA FOR SEARCH AND HEADINGS
            If comHC1Value.Text <> "Any" Then

                ' Hole card 1 matched in either hole column of tblHistory, with the suit term only
                ' when a value is chosen.
                strSQLFilterAll = strSQLFilterAll & " and (({tblHistory.HC1Value} = " & CInt(ConvertTextToNumber(comHC1Value.Text)) & IIf(comHC1Suit.Text <> "Any", " and {tblHistory.HC1Suit}=" & Chr(34) & ConvertTextToNumber(comHC1Suit.Text).ToString & Chr(34), " "c) & ")"

                strSQLFilterAll = strSQLFilterAll & " or ({tblHistory.HC2Value} = " & CInt(ConvertTextToNumber(comHC1Value.Text)) & IIf(comHC1Suit.Text <> "Any", " and {tblHistory.HC2Suit}=" & Chr(34) & ConvertTextToNumber(comHC1Suit.Text).ToString & Chr(34), " "c) & "))"

                'Because user selected a value for a card, construct second card value to INCLUDE either card based on THAT Value (to constitute a pair of selected card's value)
                ' Example, "7" is selected for card 1 but card 2 is still ANY. This fills paramaters for second card: 
                '       " or ({tblHistory.HC2Value} = 7 and {tblHistory.HC2Suit}=" & Chr(34) & "H" & Chr(34) 

                If comHC2Value.Text <> "Any" Then
                    ' Second hole card group joined by "and". The same column may satisfy this
                    ' group and the one above.
                    strSQLFilterAll = strSQLFilterAll & " and (({tblHistory.HC2Value} = " & CInt(ConvertTextToNumber(comHC2Value.Text)) & IIf(comHC2Suit.Text <> "Any", " and {tblHistory.HC2Suit}=" & Chr(34) & ConvertTextToNumber(comHC2Suit.Text).ToString & Chr(34), " "c) & ")"
                    strSQLFilterAll = strSQLFilterAll & " or ({tblHistory.HC1Value} = " & CInt(ConvertTextToNumber(comHC2Value.Text)) & IIf(comHC2Suit.Text <> "Any", " and {tblHistory.HC1Suit}=" & Chr(34) & ConvertTextToNumber(comHC2Suit.Text).ToString & Chr(34), " "c) & "))"
                End If
            ElseIf comHC2Value.Text <> "Any" Then
                ' Reached only when card 1 is "Any"; the card 2 selection then filters on its own
                ' across both hole columns.
                strSQLFilterAll = strSQLFilterAll & " and (({tblHistory.HC2Value} = " & CInt(ConvertTextToNumber(comHC2Value.Text)) & IIf(comHC2Suit.Text <> "Any", " and {tblHistory.HC2Suit}=" & Chr(34) & ConvertTextToNumber(comHC2Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilterAll = strSQLFilterAll & " or ({tblHistory.HC1Value} = " & CInt(ConvertTextToNumber(comHC2Value.Text)) & IIf(comHC2Suit.Text <> "Any", " and {tblHistory.HC1Suit}=" & Chr(34) & ConvertTextToNumber(comHC2Suit.Text).ToString & Chr(34), " "c) & "))"
            End If

            '''''  CONSTRUCT FLOP CRITERIA FOR SEARCH AND HEADINGS
            If comFlop1Value.Text <> "Any" Then
                ' Each flop selection must appear in at least one of Flop1, Flop2 or Flop3.
                strSQLFilterAll = strSQLFilterAll & " and (({tblHistory.Flop1Value} = " & CInt(ConvertTextToNumber(comFlop1Value.Text)) & IIf(comFlop1Suit.Text <> "Any", " and {tblHistory.Flop1Suit}=" & Chr(34) & ConvertTextToNumber(comFlop1Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilterAll = strSQLFilterAll & " or ({tblHistory.Flop2Value} = " & CInt(ConvertTextToNumber(comFlop1Value.Text)) & IIf(comFlop1Suit.Text <> "Any", " and {tblHistory.Flop2Suit}=" & Chr(34) & ConvertTextToNumber(comFlop1Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilterAll = strSQLFilterAll & " or ({tblHistory.Flop3Value} = " & CInt(ConvertTextToNumber(comFlop1Value.Text)) & IIf(comFlop1Suit.Text <> "Any", " and {tblHistory.Flop3Suit}=" & Chr(34) & ConvertTextToNumber(comFlop1Suit.Text).ToString & Chr(34), " "c) & "))"
            End If

            If comFlop2Value.Text <> "Any" Then
                strSQLFilterAll = strSQLFilterAll & " and (({tblHistory.Flop2Value} = " & CInt(ConvertTextToNumber(comFlop2Value.Text)) & IIf(comFlop2Suit.Text <> "Any", " and {tblHistory.Flop2Suit}=" & Chr(34) & ConvertTextToNumber(comFlop2Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilterAll = strSQLFilterAll & " or ({tblHistory.Flop1Value} = " & CInt(ConvertTextToNumber(comFlop2Value.Text)) & IIf(comFlop2Suit.Text <> "Any", " and {tblHistory.Flop1Suit}=" & Chr(34) & ConvertTextToNumber(comFlop2Suit.Text).ToString & Chr(34), " "c) & ")"
                strSQLFilterAll = strSQLFilterAll & " or ({tblHistory.Flop3Value} = " & CInt(ConvertTextToNumber(comFlop2Value.Text)) & IIf(comFlop2Suit.Text <> "Any", " and {tblHistory.Flop3Suit}=" & Chr(34) & ConvertTextToNumber(comFlop2Suit.Text).ToString & Chr(34), " "c) & "))"
            End If

            If comFlop3Value.Text <> "Any" Then
                strSQLFilterAll = strSQLFilterAll & " and (({tblHistory.Flop3Value} = " & CInt(ConvertTextToNumber(comFlop3Value.Text)) & IIf(comFlop3Suit.Text <> "Any", " and {tblHistory.Flop3Suit}=" & Chr(34) & ConvertTextToNumber(comFlop3Suit.Text).ToString & Chr(34), " "c) & ")"
                ' The parentheses are split differently here than for the other flop cards, but
                ' they close once all three lines are appended.
                strSQLFilterAll = strSQLFilterAll & " or (({tblHistory.Flop2Value} = " & CInt(ConvertTextToNumber(comFlop3Value.Text)) & IIf(comFlop3Suit.Text <> "Any", " and {tblHistory.Flop2Suit}=" & Chr(34) & ConvertTextToNumber(comFlop3Suit.Text).ToString & Chr(34), " "c) & "))"
                strSQLFilterAll = strSQLFilterAll & " or ({tblHistory.Flop1Value} = " & CInt(ConvertTextToNumber(comFlop3Value.Text)) & IIf(comFlop3Suit.Text <> "Any", " and {tblHistory.Flop1Suit}=" & Chr(34) & ConvertTextToNumber(comFlop3Suit.Text).ToString & Chr(34), " "c) & "))"
            End If

            '''''  CONSTRUCT TURN CRITERIA FOR SEARCH AND HEADINGS
            If comTurnValue.Text <> "Any" Then
                ' Turn value compared as a number. An empty or non-numeric combobox text would
                ' make CInt throw here.
                strSQLFilterAll = strSQLFilterAll & " and {tblHistory.TurnValue}=" & CInt(ConvertTextToNumber(comTurnValue.Text))
            End If

            If comTurnSuit.Text <> "Any" Then
                ' Turn suit filters independently of the turn value.
                strSQLFilterAll = strSQLFilterAll & " and {tblHistory.TurnSuit}=" & Chr(34) & ConvertTextToNumber(comTurnSuit.Text).ToString & Chr(34)
            End If

            '''''  CONSTRUCT RIVER CRITERIA FOR SEARCH AND HEADINGS
            If comRiverValue.Text <> "Any" Then
                strSQLFilterAll = strSQLFilterAll & " and {tblHistory.RiverValue}=" & CInt(ConvertTextToNumber(comRiverValue.Text))
            End If

            If comRiverSuit.Text <> "Any" Then
                ' River suit uses the same quoted 0 to 3 codes that ConvertTextToNumber produces
                ' for S, H, D and C.
                strSQLFilterAll = strSQLFilterAll & " and {tblHistory.RiverSuit}=" & Chr(34) & ConvertTextToNumber(comRiverSuit.Text).ToString & Chr(34)
            End If

            ' Suited only option on Hole Cards
            If chkSuited.Checked = True Then
                ' Requires both hole cards to share a suit, whatever suits were chosen in the
                ' combos.
                strSQLFilterAll = strSQLFilterAll & " and {tblHistory.HC2Suit}={tblHistory.HC1Suit}"
            End If

            '''''  CREATE HEADINGS FOR SELECTED CARDS
            If comHC1Value.Text <> "Any" Then
                ' The standard report headings use the same text rules as the tourney branch.
                txtH1All.Text = ConvertCardName(comHC1Value.Text) & " of " & IIf(comHC1Suit.Text <> "Any", ConvertCardName(comHC1Suit.Text), "Any Suit")
            Else
                txtH1All.Text = "Any"
            End If

            If comHC2Value.Text <> "Any" Then
                txtH2All.Text = ConvertCardName(comHC2Value.Text) & " of " & IIf(comHC2Suit.Text <> "Any", ConvertCardName(comHC2Suit.Text), "Any Suit")
            Else
                txtH2All.Text = "Any"
            End If

            If comFlop1Value.Text <> "Any" Then
                txtFlop1All.Text = ConvertCardName(comFlop1Value.Text) & " of " & IIf(comFlop1Suit.Text <> "Any", ConvertCardName(comFlop1Suit.Text), "Any Suit")
            Else
                txtFlop1All.Text = "Any"
            End If

            If comFlop2Value.Text <> "Any" Then
                txtFlop2All.Text = ConvertCardName(comFlop2Value.Text) & " of " & IIf(comFlop2Suit.Text <> "Any", ConvertCardName(comFlop2Suit.Text), "Any Suit")
            Else
                txtFlop2All.Text = "Any"
            End If

            If comFlop3Value.Text <> "Any" Then
                txtFlop3All.Text = ConvertCardName(comFlop3Value.Text) & " of " & IIf(comFlop3Suit.Text <> "Any", ConvertCardName(comFlop3Suit.Text), "Any Suit")
            Else
                txtFlop3All.Text = "Any"
            End If

            If comTurnValue.Text <> "Any" Then
                txtTurnAll.Text = ConvertCardName(comTurnValue.Text) & " of " & IIf(comTurnSuit.Text <> "Any", ConvertCardName(comTurnSuit.Text), "Any Suit")
            Else
                txtTurnAll.Text = "Any"
            End If

            If comRiverValue.Text <> "Any" Then
                txtRiverAll.Text = ConvertCardName(comRiverValue.Text) & " of " & IIf(comRiverSuit.Text <> "Any", ConvertCardName(comRiverSuit.Text), "Any Suit")
            Else
                ' "Any" is written whenever no river value is chosen, even if a river suit was
                ' chosen and used in the formula.
                txtRiverAll.Text = "Any"
            End If

            ''''   PASS FILTER CRITERIA TO CRITERIA PARAMATER
            rptStandard.DataDefinition.RecordSelectionFormula = strSQLFilterAll

            'Pass report to report viewer for processing
            fRptViewer.rvCrystal.ReportSource = rptStandard

            ' set location of database for report
            fRptViewer.rvCrystal.LogOnInfo(0).ConnectionInfo.ServerName = Application.StartupPath & "\data\decisions.dat"

            ' show form to user
            fRptViewer.Show()

            'Clean up report
            rptStandard = Nothing

        End If

        ' Restores the normal cursor after the viewer is shown. This line is not reached when
        ' validation exits early.
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Maps face letters to numbers (A=1, J=11, Q=12, K=13) and suit letters to codes (S=0, H=1,
    ''' D=2, C=3), and returns any other text unchanged, such as "2" to "10". The Integer results
    ''' become strings through implicit conversion. Callers wrap card values in CInt and quote suits
    ''' as text, so "K" becomes 13 in the formula and "D" becomes "2". A and H share 1, but they are
    ''' only ever compared against different columns.
    ''' </summary>
    Public Function ConvertTextToNumber(ByVal value As String) As String
        Select Case value
            Case "A"
                Return 1
            Case "K"
                Return 13
            Case "Q"
                Return 12
            Case "J"
                Return 11
            Case "S"
                Return 0
            Case "H"
                Return 1
            Case "D"
                Return 2
            Case "C"
                Return 3
            Case Else
                Return value
        End Select
    End Function

    ''' <summary>
    ''' Gives the readable names used only in report headings. Number cards 2 to 9 keep their
    ''' digits, and 10 becomes "Ten". There is no Case Else, so unlisted text returns Nothing, which
    ''' joins as an empty string.
    ''' </summary>
    Public Function ConvertCardName(ByVal value As String) As String
        Select Case value
            Case "Any"
                Return "Any"
            Case "A"
                Return "Ace"
            Case "K"
                Return "King"
            Case "Q"
                Return "Queen"
            Case "J"
                Return "Jack"
            Case "10"
                Return "Ten"
            Case "9"
                Return "9"
            Case "8"
                Return "8"
            Case "7"
                Return "7"
            Case "6"
                Return "6"
            Case "5"
                Return "5"
            Case "4"
                Return "4"
            Case "3"
                Return "3"
            Case "2"
                Return "2"
            Case "S"
                Return "Spades"
            Case "H"
                Return "Hearts"
            Case "D"
                Return "Diamonds"
            Case "C"
                Return "Clubs"

        End Select

    End Function

    ''' <summary>
    ''' Turns the position label into its PlayerPosition member for the PreFlop position column. Any
    ''' unlisted label, including the placeholder "Position", falls through and returns 0, the
    ''' Integer default.
    ''' </summary>
    Public Function ConvertPosToNumber(ByVal value As String) As Integer
        Select Case value
            Case "Small Blind"
                Return PlayerPosition.SmBlind
            Case "Big Blind"
                Return PlayerPosition.BigBlind
            Case "Early"
                Return PlayerPosition.Early
            Case "Middle"
                Return PlayerPosition.Middle
            Case "Late"
                Return PlayerPosition.Late
        End Select

    End Function

    ''' <summary>
    ''' Clearing the start box makes the next calendar click a new start date. Focus is then moved
    ''' to the calendar so the user cannot type a date into the box.
    ''' </summary>
    Private Sub txtStartDate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartDate.GotFocus
        txtStartDate.Text = ""
        calReportDates.Focus()
    End Sub

#End Region


#Region "                              Report Generator Control Events"

    ''' <summary>
    ''' Close raises the Closed event, whose handler makes the same DestroyFRptCreator call, so on
    ''' this path that call runs twice.
    ''' </summary>
    Private Sub btnCancelRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelRpt.Click
        Me.Close()
        frmMain.DestroyFRptCreator()
    End Sub

    ''' <summary>
    ''' Handles every way the form can close, including the window's own close box, so
    ''' DestroyFRptCreator runs even without the cancel button.
    ''' </summary>
    Private Sub frmRptCreator_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        frmMain.DestroyFRptCreator()
    End Sub

    ' Buttons used for query types only


    Private Sub radCards_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radCards.CheckedChanged
        ' CheckedChanged fires for the radio that loses its check as well as the one that gains
        ' it, so only the newly checked one acts. sender is used late-bound here. Choosing cards
        ' hides both combos, while the report filter itself follows the radio's Checked state.
        If sender.checked Then
            comPosition.Visible = False
            comNumOpps.Visible = False
        End If
    End Sub

    Private Sub radNumOpps_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radNumOpps.CheckedChanged
        ' Shows only the opponent combo, which matches the branch btnCreateRpt_Click takes when
        ' radNumOpps is checked.
        If sender.checked Then
            comNumOpps.Visible = True
            comPosition.Visible = False
        End If
    End Sub

    Private Sub radPosition_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radPosition.CheckedChanged
        ' Shows only the position combo. Its placeholder text must be replaced before a report can
        ' be built.
        If sender.checked Then
            comNumOpps.Visible = False
            comPosition.Visible = True
        End If
    End Sub


#End Region



End Class
