Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Each test uses the window from the WindowTest base. The constructor clicks the reports button
''' there, so fRptCreator is ready before any test step.
''' </summary>
Public Class ReportTests
    Inherits WindowTest

    ''' <summary>
    ''' The end date is included by adding a day to it and comparing with "&lt;", as the formula
    ''' assertions show.
    ''' </summary>
    Private ReadOnly StartDate As New Date(2026, 12, 1)
    Private ReadOnly EndDate As New Date(2026, 12, 10)

    Public Sub New()
        Window.btnReports.PerformClick()
    End Sub

    ''' <summary>
    ''' SetDate alone only moves the calendar, so the date-selected event is raised as well, with a
    ''' one-day range. A first call sets the start date and a second sets the end date.
    ''' </summary>
    Private Sub PickDate(ByVal Day As Date)
        fRptCreator.calReportDates.SetDate(Day)
        Raise(fRptCreator.calReportDates, "OnDateSelected", New DateRangeEventArgs(Day, Day))
    End Sub

    ''' <summary>
    ''' The casts fail if the viewer holds no ReportDocument or if the named object is not a
    ''' TextObject.
    ''' </summary>
    Private Function Heading(ByVal Name As String) As String
        Return CType(CType(fRptViewer.rvCrystal.ReportSource, ReportDocument).ReportDefinition.ReportObjects(Name), TextObject).Text
    End Function

    Private Function Formula() As String
        Return CType(fRptViewer.rvCrystal.ReportSource, ReportDocument).DataDefinition.RecordSelectionFormula
    End Function

    <Fact>
    Public Sub AStandardReportByPositionAndHoleCardOpensInTheViewer()
        PickDate(StartDate)
        PickDate(EndDate)
        fRptCreator.radPosition.Checked = True
        fRptCreator.comPosition.SelectedItem = "Late"
        fRptCreator.comHC1Value.SelectedItem = "A"
        fRptCreator.comHC1Suit.SelectedItem = "S"

        fRptCreator.btnCreateRpt.PerformClick()

        Assert.IsType(Of rptHolecardResultsByDateRange)(fRptViewer.rvCrystal.ReportSource)
        Assert.True(fRptViewer.Visible)
        Assert.Equal("Standard Module - Hand Results by Player Position: Late", Heading("txtsubHeading1"))
        Assert.Equal(StartDate.ToString, Heading("txtStartDate"))
        Assert.Equal(EndDate.ToString, Heading("txtEndDate"))
        Assert.Equal("Ace of Spades", Heading("txtHC1"))
        Assert.Equal("Any", Heading("txtRiver"))
        ' Late position becomes 4 in the formula, and the ace of spades becomes value 1 with suit
        ' "0". The start date bound is exclusive.
        Assert.StartsWith("({tblHistory.Date} > #" & StartDate & "#", Formula())
        Assert.Contains("{tblHistory.Date} < #" & EndDate.AddDays(1) & "#", Formula())
        Assert.Contains(" and {tblHistory.PlayerPosAtPreFlop} = 4 and (({tblHistory.HC1Value} = 1 and {tblHistory.HC1Suit}=""0"")", Formula())
        Assert.Contains("Ace of Spades", fRptViewer.rvCrystal.Text)
        Assert.EndsWith("decisions.dat", fRptViewer.rvCrystal.LogOnInfo(0).ConnectionInfo.ServerName)
    End Sub

    <Fact>
    Public Sub ATourneyReportByOpponentsReadsTheTourneyTable()
        PickDate(StartDate)
        fRptCreator.radTourney.Checked = True
        fRptCreator.radNumOpps.Checked = True
        fRptCreator.comNumOpps.SelectedItem = "3"

        fRptCreator.btnCreateRpt.PerformClick()

        Assert.IsType(Of rptTourneyReport)(fRptViewer.rvCrystal.ReportSource)
        Assert.Equal("Tourney Module - Hand Results by # of Opponents: 3", Heading("txtsubHeading1"))
        ' With only a start date picked, the end date heading falls back to today.
        Assert.Equal(Date.Today.ToString, Heading("txtEndDate"))
        Assert.EndsWith(" and {tblTourneyHistory.NoPlayersAtPreFlop} =3", Formula())
    End Sub

    <Fact>
    Public Sub MissingInputsAreAskedForAndCancelClosesTheCreator()
        ' After cancel, fRptCreator reads Nothing, so a local keeps the form to check that it is
        ' hidden.
        Dim Creator As frmRptCreator = fRptCreator
        fRptCreator.radPosition.Checked = True
        ' With the position option chosen but no position picked, the first click raises an input
        ' error dialog. Once a position is set, the dates that were never picked give a date
        ' error. Each dialog is closed and its title kept.
        Dim NoPosition As String = AnswerDialog(AddressOf fRptCreator.btnCreateRpt.PerformClick, Sub(Box) Box.Close())
        fRptCreator.comPosition.SelectedItem = "Early"
        Dim NoDates As String = AnswerDialog(AddressOf fRptCreator.btnCreateRpt.PerformClick, Sub(Box) Box.Close())
        Dim Shown As Boolean = fRptViewer.Visible

        fRptCreator.btnCancelRpt.PerformClick()

        Assert.Equal("Input Error", NoPosition)
        Assert.Equal("Date Error", NoDates)
        Assert.False(Shown)
        Assert.Null(fRptCreator)
        Assert.False(Creator.Visible)
    End Sub

End Class
