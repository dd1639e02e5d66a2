''' <summary>
''' Types cards into a fresh main window through Driver's TypeKeys and AddCards, then checks the
''' shown hand, the error label and its timer, and the Add Cards button. Keys reach Main_KeyPress
''' from the main window and, through the handler Main_Load adds, from the Standard advisor.
''' </summary>
Public Class CardEntryTests
    Inherits WindowTest

    <Fact>
    Public Sub TypedCardsFillTheHandAndAddCardsCommitsThem()
        ' A and K give ranks 1 and 13, S and D give suits 0 and 2, and each empty slot shows --.
        TypeKeys(Window, "askd")

        Assert.Equal("AS KD   -- -- --   --   --", Window.lblCards.Text)
        Assert.True(Window.btnAddCards.Enabled)
        Assert.True(Window.CardsChanged)

        Window.btnAddCards.PerformClick()

        Assert.Equal(CardValue.King, CType(Window.Card2.Value, CardValue))
        Assert.Equal(Suit.Diamonds, Window.Card2.Suit)
        Assert.Equal(Hand.Status.PreFlop, Window.NewHand.HandStatus)
        Assert.False(Window.btnAddCards.Enabled)
    End Sub

    <Fact>
    Public Sub ACardAlreadyInTheHandIsRefusedWithAMessage()
        ' Keys are upper-cased, so the second pair names the same card.
        TypeKeys(Window, "asAS")

        Assert.Null(Window.Card2)
        Assert.Equal("That card is already in the hand", Window.lblErrorInfo.Text)
        Assert.True(Window.tmrErrorMessage.Enabled)
    End Sub

    <Fact>
    Public Sub AddCardsRefusesMissingHoleCardsAndAPartFlop()
        AddCards("as")
        Dim HoleCardMessage As String = Window.lblErrorInfo.Text
        AddCards("kdqhjh")

        Assert.Equal("Type both hole cards and all three flop cards", HoleCardMessage)
        Assert.Equal(HoleCardMessage, Window.lblErrorInfo.Text)
        ' Each refusal exits before the button is disabled.
        Assert.True(Window.btnAddCards.Enabled)
    End Sub

    <Fact>
    Public Sub KeysTypedIntoTheBetOrPotBoxAreNotCards()
        Raise(frmStd.txtBetOther, "OnGotFocus", EventArgs.Empty)
        TypeKeys(frmStd, "2c")
        Raise(frmStd.txtBetOther, "OnLostFocus", EventArgs.Empty)
        Raise(frmStd.cmbPotSize, "OnGotFocus", EventArgs.Empty)
        TypeKeys(Window, "3c")
        Raise(frmStd.cmbPotSize, "OnLostFocus", EventArgs.Empty)
        TypeKeys(frmStd, "4c")

        Assert.Equal("4C -- ", Window.lblCards.Text.Substring(0, 6))
    End Sub

End Class
