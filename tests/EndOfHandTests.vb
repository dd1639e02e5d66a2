''' <summary>
''' Ends hands with the Won, Lost and Folded buttons and reads back, through HistoryRows, the rows
''' WriteToDatabase adds to tblHistory or tblTourneyHistory. Since decisions.dat keeps rows from
''' earlier runs, each test counts them first and checks only its own rows, from the end. It also
''' checks that the window and the advisor start a new hand.
''' </summary>
Public Class EndOfHandTests
    Inherits WindowTest

    <Fact>
    Public Sub WonWritesOneStandardRowWithThePreFlopSeatAndStartsANewHand()
        Dim Before As Integer = HistoryRows("tblHistory").Count
        AddCards("ASAH")
        frmStd.btnActiveOpps3.PerformClick()
        frmStd.btnYet2Bet2.PerformClick()
        ' Committing the flop makes the recorded seat come from NewHand.PreFlopPosition rather
        ' than from the advisor.
        AddCards("QHJHTH")

        frmStd.btnWon.PerformClick()

        Dim Rows As List(Of Dictionary(Of String, Object)) = HistoryRows("tblHistory")
        Dim Row As Dictionary(Of String, Object) = Rows(Rows.Count - 1)
        Assert.Equal(Before + 1, Rows.Count)
        Assert.Equal("Won", Row("Outcome"))
        Assert.Equal(4L, Row("PlayerPosAtPreFlop"))
        Assert.Equal(3L, Row("NoPlayersAtPreFlop"))
        Assert.Equal(1L, Row("HC1Value"))
        ' Suits are stored as the text of the Suit number, S as 0 and H as 1, while SQLite returns
        ' integers as Long.
        Assert.Equal("0", Row("HC1Suit"))
        Assert.Equal("1", Row("HC2Suit"))
        ' T is the tenth rank key, so TH stores 10.
        Assert.Equal(10L, Row("Flop3Value"))
        Assert.Equal(DBNull.Value, Row("TurnValue"))
        Assert.Equal(DBNull.Value, Row("RiverSuit"))
        Assert.Null(Window.Card1)
        Assert.Equal(Hand.Status.PreFlop, Window.NewHand.HandStatus)
        Assert.Equal(-1, frmStd.InitNoOpponents)
        Assert.Equal("", Window.lblWinPercent.Text)
    End Sub

    <Fact>
    Public Sub TourneyLostAndFoldedWriteTheStacksAndBarsIntoTheirOwnTable()
        Dim Before As Integer = HistoryRows("tblTourneyHistory").Count
        Window.btnMode.PerformClick()
        Raise(fTourney.cmbBlinds, "OnLostFocus", EventArgs.Empty)
        AddCards("KCKD")
        fTourney.btnActiveOpps2.PerformClick()
        fTourney.barAggBar.Value = 6
        fTourney.cmbMaxOppChips.Text = "2400"

        fTourney.btnLost.PerformClick()
        ' Each outcome button started a new hand, so these cards fill the empty slots again.
        AddCards("5H5S")
        fTourney.cmbMyChips.Text = "900"
        fTourney.cmbMaxOppChips.Text = "3000"
        fTourney.btnFolded.PerformClick()
        AddCards("9C9D")
        fTourney.btnWon.PerformClick()

        Dim Rows As List(Of Dictionary(Of String, Object)) = HistoryRows("tblTourneyHistory")
        ' Three rows were added, so the Lost row is third from the end.
        Dim Lost As Dictionary(Of String, Object) = Rows(Rows.Count - 3)
        Assert.Equal(Before + 3, Rows.Count)
        Assert.Equal("Lost", Lost("Outcome"))
        Assert.Equal(13L, Lost("HC1Value"))
        Assert.Equal(2L, Lost("NoPlayersAtPreFlop"))
        Assert.Equal(1500L, Lost("MyChips"))
        Assert.Equal(2400L, Lost("OppChips"))
        Assert.Equal(4L, Lost("TblAggression"))
        Assert.Equal(6L, Lost("PlayerAggression"))
        Assert.Equal("Folded", Rows(Rows.Count - 2)("Outcome"))
        Assert.Equal(900L, Rows(Rows.Count - 2)("MyChips"))
        ' Won on the next hand, with the opponent's stack still at its placeholder.
        Assert.Equal(900L, Rows(Rows.Count - 1)("MyChips"))
        Assert.Equal(0L, Rows(Rows.Count - 1)("OppChips"))
        ' The row took MyChips from Player(0), not from this box.
        Assert.Equal("My Stack", fTourney.cmbMyChips.Text)
        Assert.Null(Window.Card1)
    End Sub

End Class
