''' <summary>
''' The main window. The cards of the hand are typed here, the docked advisor below it shows its
''' results here, and it switches between the Standard and the Tourney advisor.
''' </summary>
Public Class Main

    Public StandardMod As Boolean
    Public Computing As Boolean
    Public CardsChanged As Boolean
    Public NewHand As Hand
    Public NewDeck As Deck
    Public Card1, Card2, Flop1, Flop2, Flop3, Turn, River As Card

    ''' <summary>
    ''' Raised by Add Cards with the street the cards have reached; frmStandard.ResetButtons
    ''' handles it.
    ''' </summary>
    Public Event CardsSelected(ByVal AllButtons As Boolean, ByVal Folded As Boolean, _
        ByVal HoleCards As Boolean, ByVal Flop As Boolean, ByVal Turn As Boolean, ByVal River As Boolean)

    ''' <summary>
    ''' The keys of the ranks, Ace = 1 to King = 13, and of the suits in Suit order.
    ''' </summary>
    Friend Const RankKeys As String = "A23456789TJQK"
    Private Const SuitKeys As String = "SHDC"
    ''' <summary>
    ''' The rank typed last, waiting for its suit; 0 when there is none.
    ''' </summary>
    Private TypedRank As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CalcOdds and the advisors read this window through frmMain, so it is set first.
        frmMain = Me
        NewDeck = New Deck
        NewHand = New Hand
        ShowCards()
        StandardMod = True
        frmStd = New frmStandard
        AddHandler frmStd.KeyPress, AddressOf Main_KeyPress
        frmStd.Show()
        frmStd.ShowAllStdSections()
    End Sub

    ''' <summary>
    ''' Typed card entry, in this window or in the advisor: a rank key, then a suit key. Keys are
    ''' ignored while the advisor's bet, pot, stack or blinds box has the focus.
    ''' </summary>
    Private Sub Main_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim Key As Char = Char.ToUpper(e.KeyChar)

        If StandardMod AndAlso Not frmStd.ReadyToInputCards Then Exit Sub
        If Not StandardMod AndAlso Not fTourney.ReadyToInputCards Then Exit Sub
        If RankKeys.IndexOf(Key) >= 0 Then
            TypedRank = RankKeys.IndexOf(Key) + 1
        ElseIf TypedRank > 0 And SuitKeys.IndexOf(Key) >= 0 Then
            AddCard(TypedRank, CType(SuitKeys.IndexOf(Key), Suit))
            TypedRank = 0
        End If
    End Sub

    ''' <summary>
    ''' Puts the card in the next empty slot, hole cards first, unless it is already in the hand.
    ''' </summary>
    Private Sub AddCard(ByVal Value As Integer, ByVal CardSuit As Suit)
        Dim NewCard As New Card

        For Each InHand As Card In HandCards()
            If Not IsNothing(InHand) AndAlso InHand.Value = Value AndAlso InHand.Suit = CardSuit Then
                ShowError("That card is already in the hand")
                Exit Sub
            End If
        Next
        NewCard.Value = Value
        NewCard.Suit = CardSuit
        If IsNothing(Card1) Then
            Card1 = NewCard
        ElseIf IsNothing(Card2) Then
            Card2 = NewCard
        ElseIf IsNothing(Flop1) Then
            Flop1 = NewCard
        ElseIf IsNothing(Flop2) Then
            Flop2 = NewCard
        ElseIf IsNothing(Flop3) Then
            Flop3 = NewCard
        ElseIf IsNothing(Turn) Then
            Turn = NewCard
        ElseIf IsNothing(River) Then
            River = NewCard
        Else
            ShowError("The hand already holds seven cards")
            Exit Sub
        End If
        CardsChanged = True
        btnAddCards.Enabled = True
        ShowCards()
    End Sub

    ''' <summary>
    ''' The seven card slots in order: hole cards, flop, turn and river.
    ''' </summary>
    Public Function HandCards() As Card()
        Return New Card() {Card1, Card2, Flop1, Flop2, Flop3, Turn, River}
    End Function

    Private Sub ShowCards()
        Dim Names(6) As String
        Dim Cards() As Card = HandCards()
        Dim i As Integer

        For i = 0 To 6
            Names(i) = "--"
            If Not IsNothing(Cards(i)) Then Names(i) = RankKeys.Chars(Cards(i).Value - 1) & SuitKeys.Chars(Cards(i).Suit)
        Next
        lblCards.Text = Names(0) & " " & Names(1) & "   " & Names(2) & " " & Names(3) & " " & Names(4) & _
            "   " & Names(5) & "   " & Names(6)
    End Sub

    Private Sub ShowError(ByVal Message As String)
        lblErrorInfo.Text = Message
        tmrErrorMessage.Enabled = False
        tmrErrorMessage.Enabled = True
    End Sub

    Private Sub tmrErrorMessage_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrErrorMessage.Tick
        lblErrorInfo.Text = ""
        tmrErrorMessage.Enabled = False
    End Sub

    ''' <summary>
    ''' Commits the typed cards: the hand moves to the street they reach and the shown advisor
    ''' works out its advice again.
    ''' </summary>
    Private Sub btnAddCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCards.Click
        If IsNothing(Card2) Or (Not IsNothing(Flop1) And IsNothing(Flop3)) Then
            ShowError("Type both hole cards and all three flop cards")
            Exit Sub
        End If
        ' Leaving the flop resets the advisor's position, so the hand keeps the one before it.
        If NewHand.HandStatus = Hand.Status.PreFlop Then
            If StandardMod Then NewHand.PreFlopPosition = frmStd.Player(0).Position Else NewHand.PreFlopPosition = fTourney.Player(0).Position
        End If
        If Not IsNothing(River) Then
            NewHand.HandStatus = Hand.Status.River
        ElseIf Not IsNothing(Turn) Then
            NewHand.HandStatus = Hand.Status.Turn
        ElseIf Not IsNothing(Flop3) Then
            NewHand.HandStatus = Hand.Status.Flop
        Else
            NewHand.HandStatus = Hand.Status.PreFlop
        End If
        RaiseEvent CardsSelected(False, False, NewHand.HandStatus = Hand.Status.PreFlop, NewHand.HandStatus = Hand.Status.Flop, _
            NewHand.HandStatus = Hand.Status.Turn, NewHand.HandStatus = Hand.Status.River)
        btnAddCards.Enabled = False
        If StandardMod Then frmStd.ComputeDecision() Else fTourney.ComputeDecision()
    End Sub

    ''' <summary>
    ''' Switches between the Standard and the Tourney advisor, each created once, for a new hand.
    ''' </summary>
    Private Sub btnMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode.Click
        StandardMod = Not StandardMod
        If StandardMod Then
            fTourney.Hide()
            frmStd.Show()
            frmStd.ShowAllStdSections()
            btnMode.Text = "Tourney Mode"
        Else
            frmStd.Hide()
            If IsNothing(fTourney) Then
                fTourney = New frmTourney
                AddHandler fTourney.KeyPress, AddressOf Main_KeyPress
            End If
            fTourney.Show()
            fTourney.ShowAllTourneySections()
            btnMode.Text = "Standard Mode"
        End If
        lblDecision.Text = ""
        lblWinPercent.Text = ""
        lblAdjWinPercent.Text = ""
        lblTourneyWP.Text = ""
        ClearCards()
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        If IsNothing(fRptCreator) Then
            fRptCreator = New frmRptCreator
            fRptCreator.Show()
        End If
        fRptCreator.Activate()
    End Sub

    ''' <summary>
    ''' Blanks the win labels and shows that a win chance is being worked out.
    ''' </summary>
    Public Sub BlankWinPercentLabels()
        lblWinPercent.Text = ""
        lblAdjWinPercent.Text = ""
        lblTourneyWP.Text = ""
        lblAnalyzing.Visible = True
        lblAnalyzing.Refresh()
    End Sub

    ''' <summary>
    ''' Empties the seven card slots and starts a new hand.
    ''' </summary>
    Public Sub ClearCards()
        Card1 = Nothing
        Card2 = Nothing
        Flop1 = Nothing
        Flop2 = Nothing
        Flop3 = Nothing
        Turn = Nothing
        River = Nothing
        TypedRank = 0
        NewHand = New Hand
        btnAddCards.Enabled = False
        ShowCards()
    End Sub

    Public Sub DestroyFRptCreator()
        fRptCreator = Nothing
    End Sub

End Class
