' Estimates the chance that the user's two hole cards win a hold'em deal against NoPlayers
' opponents. Before the flop it takes the win fraction from a cWinPercent object built from the
' two card values, a suited flag and the active player count. After the flop it runs random deals
' for about 4.5 seconds. Each deal resets frmMain's deck, marks the known cards as dealt, draws
' the missing board cards and the opponents' hole cards through SelectNextCard, copies the board
' into every PlayerHand and scores the deal with DetermineHandValues. These methods share the
' module-level board cards and counters, so within one deal they must run in that order. The
' result and the odds against winning go to the standard or tournament form that
' frmMain.StandardMod selects, while a timer blinks the analyzing label.
Option Explicit On
Friend Module CalcOdds
    Private rnd As New Random
    ''' <summary>
    ''' Read from frmMain.NewHand once, when the module is first initialized, and not read again
    ''' afterwards.
    ''' </summary>
    Public NewHand As Hand = frmMain.NewHand
    ''' <summary>
    ''' Ten slots: index 0 is the user and 1 to NoPlayers are the opponents. Each hand keeps its
    ''' hole cards in slots 0 and 1 and the flop, turn and river in slots 2 to 6.
    ''' </summary>
    Public PlayerHand(9) As Hand
    Public NewDeck As Deck
    Public WithEvents tmrComputing As System.Windows.Forms.Timer
    ''' <summary>
    ''' Seven-card values from PostFlop.HandValue, indexed like PlayerHand and filled by
    ''' DetermineHandValues.
    ''' </summary>
    Public Hand(9) As Byte
    ''' <summary>
    ''' Number of opponents. Loops run from 0 to NoPlayers, so three opponents give four hands.
    ''' </summary>
    Public NoPlayers As Integer
    ''' <summary>
    ''' Working board for the current deal. Cards that frmMain already shows stay set across deals,
    ''' while the others are drawn for each deal and set back to Nothing after it.
    ''' </summary>
    Public Flop1Card, Flop2Card, Flop3Card, TurnCard, RiverCard As Card
    ''' <summary>
    ''' NoWins counts deals that the user won or tied, and NoTies counts only the ties. Initialize
    ''' clears both.
    ''' </summary>
    Public NoWins, NoTies As Integer
    Public WinningPercent As Double 
    Public PlayerLost, PlayerTied As Boolean
    Public Function WinPercent(ByVal Status As Hand.Status)
        Dim i As Integer
        Dim EndTime, StartTime As DateTime
        Dim ts As TimeSpan
        Dim iNoIterations As Integer
        Dim strSuited As String = "No"
        Dim iDealResult As Integer

        If frmMain.StandardMod Then
            ' An opponent count of -1 ends the call before Computing is set or the timer is
            ' started.
            If frmStd.InitNoOpponents = -1 Then Exit Function
        Else
            If fTourney.InitNoOpponents = -1 Then Exit Function
        End If
        frmMain.Computing = True
        StartTime = Now
        Initialize()
        ' Each call creates a new timer. Its 300 ms ticks only run while the deal loop below
        ' yields through DoEvents.
        tmrComputing = New System.Windows.Forms.Timer
        tmrComputing.Interval = 300
        tmrComputing.Enabled = True
        If frmMain.StandardMod Then
            NoPlayers = frmStd.InitNoOpponents
        Else
            NoPlayers = fTourney.InitNoOpponents
            frmMain.lblAnalyzing.Visible = True
            frmMain.lblTourneyWP.Visible = False
        End If
        If Status = CardShark2.Hand.Status.PreFlop Then
            If frmMain.Card1.Suit = frmMain.Card2.Suit Then
                strSuited = "Yes"
            End If
            ' Before the flop the result comes from this object instead of from simulation, so the
            ' deal loop and its time limit are skipped.
            Dim p As cWinPercent = _
                New cWinPercent(CByte(frmMain.Card1.Value), CByte(frmMain.Card2.Value), strSuited, frmMain.NewHand.ActivePlayers)
            If frmMain.StandardMod Then
                frmStd.Player(0).WinPercent = p.WP
            Else
                fTourney.Player(0).WinPercent = p.WP
            End If
        Else
            ' Builds NoPlayers + 1 fresh hands and copies each board card already shown on frmMain
            ' into slots 2 to 6 of every hand.
            For i = 0 To NoPlayers
                Dim x As New Hand 
                PlayerHand(i) = x
                If Not IsNothing(frmMain.Flop1) Then
                    Flop1Card = frmMain.Flop1
                    x.Cards(2) = Flop1Card
                End If
                If Not IsNothing(frmMain.Flop2) Then
                    Flop2Card = frmMain.Flop2
                    x.Cards(3) = Flop2Card
                End If
                If Not IsNothing(frmMain.Flop3) Then
                    Flop3Card = frmMain.Flop3
                    x.Cards(4) = Flop3Card
                End If
                If Not IsNothing(frmMain.Turn) Then
                    TurnCard = frmMain.Turn
                    x.Cards(5) = TurnCard
                End If
                If Not IsNothing(frmMain.River) Then
                    RiverCard = frmMain.River
                    x.Cards(6) = RiverCard
                End If
            Next
            PlayerHand(0).Cards(0) = frmMain.Card1
            PlayerHand(0).Cards(1) = frmMain.Card2
            ' Each pass is one complete random deal from the unseen cards. Passes continue until
            ' 4.5 seconds have passed since StartTime, so the number of deals depends on how fast
            ' the machine is.
            Do
                ' Lets the form repaint and the blink timer fire during the long loop.
                System.Windows.Forms.Application.DoEvents()
                iNoIterations += 1
                frmMain.NewDeck.ResetDeck()
                ' Must come right after the deck reset, so the user's hole cards and the known
                ' board cards are marked before any card is drawn for this deal.
                RegisterAlreadyUsedCards()
                If IsNothing(Flop1Card) Or IsNothing(Flop2Card) Or IsNothing(Flop3Card) Then DealFlop()
                If IsNothing(TurnCard) Then
                    TurnCard = SelectNextCard()
                End If
                If IsNothing(RiverCard) Then
                    RiverCard = SelectNextCard()
                End If
                DealOpponentsCards(NoPlayers)
                DealTableCards(NoPlayers)
                iDealResult = DetermineHandValues(NoPlayers)
                ' A tie counts as a win here and is also counted in NoTies. Results -1 and 0 both
                ' raise NoWins; 1 does not.
                If iDealResult = -1 Or iDealResult = 0 Then NoWins += 1
                If iDealResult = 0 Then NoTies += 1
                ' Unknown board cards are cleared so the next deal draws them again, while known
                ' cards stay fixed.
                If IsNothing(frmMain.Flop1) Then Flop1Card = Nothing
                If IsNothing(frmMain.Flop2) Then Flop2Card = Nothing
                If IsNothing(frmMain.Flop3) Then Flop3Card = Nothing
                If IsNothing(frmMain.Turn) Then TurnCard = Nothing
                If IsNothing(frmMain.River) Then RiverCard = Nothing
                EndTime = Now
                ts = EndTime.Subtract(StartTime)
            Loop Until ts.TotalMilliseconds > 4500
            'set the result in the player object
            If frmMain.StandardMod Then
                ' Example: 2000 deals with 600 outright wins and 100 ties give NoWins 700 and a
                ' fraction of 0.35, which the P1 format shows as 35.0%.
                frmStd.Player(0).WinPercent = CSng((NoWins/iNoIterations)) 
            Else
                fTourney.Player(0).WinPercent = CSng(NoWins/iNoIterations)
            End If
        End If
        tmrComputing.Enabled = False
        frmMain.lblAnalyzing.Visible = False
        If frmMain.StandardMod Then frmMain.lblWinPercent.Visible = True

        If frmMain.StandardMod Then
            frmMain.lblWinPercent.Text = frmStd.Player(0).WinPercent.ToString("P1")
        Else
            frmMain.lblTourneyWP.Text = fTourney.Player(0).WinPercent.ToString("P1")
            frmMain.lblTourneyWP.Visible = True
        End If
        If frmMain.StandardMod Then
            frmMain.lblWinPercent.Refresh()
        Else
            frmMain.lblTourneyWP.Refresh()
            If fTourney.Player(0).NoYet2Bet = -1 Then
                frmMain.lblDecision.Text = ""
            End If
        End If
        ' Odds against winning, for the stored odds and the random deals alike: a win fraction of
        ' 0.25 gives 1 / 0.25 - 1 = 3, shown as 3.0.
        If frmMain.StandardMod Then
            ' A win fraction of 0 makes this floating-point division give infinity instead of
            ' raising an error.
            frmStd.Player(0).WinOdds = CSng(1 / frmStd.Player(0).WinPercent - 1)
            frmStd.txtWinOdds.Text = frmStd.Player(0).WinOdds.ToString("F1")
        Else
            fTourney.Player(0).WinOdds = CSng(1 / fTourney.Player(0).WinPercent - 1)
            fTourney.txtWinOdds.Text = fTourney.Player(0).WinOdds.ToString("F1")
        End If
        ' Clears the counters again so the next call starts from zero. iNoIterations is local and
        ' needs no reset.
        Initialize()   'initializes win percentage counters
        frmMain.Computing = False
    End Function
    ''' <summary>
    ''' Picks a random undealt card by retrying random indexes 0 to 51 until one is unmarked, then
    ''' marks it so later draws in the same deal skip it. It returns the deck's own Card object. At
    ''' least one card must be undealt, or the retry loop never ends; ten hands and a full board use
    ''' only 25 of the 52 cards.
    ''' </summary>
    Public Function SelectNextCard() As Card
        Dim NewNumberI As Integer
        Do
            NewNumberI = rnd.Next(0, 52)
            Do Until frmMain.NewDeck.Card(NewNumberI).AlreadyDealt = False 
                NewNumberI = rnd.Next(0, 52)
            Loop
            frmMain.NewDeck.Card(NewNumberI).AlreadyDealt = True
            Return frmMain.NewDeck.Card(NewNumberI)
        Loop
    End Function
    ''' <summary>
    ''' WinPercent calls this when any flop card is missing. A partly known flop keeps its known
    ''' cards, and each new card is marked dealt by SelectNextCard.
    ''' </summary>
    Public Sub DealFlop()
        'deal a flop only if not already set
        If IsNothing(Flop1Card) Then Flop1Card = SelectNextCard()
        If IsNothing(Flop2Card) Then Flop2Card = SelectNextCard()
        If IsNothing(Flop3Card) Then Flop3Card = SelectNextCard()
    End Sub

    ''' <summary>
    ''' Copies the current board into slots 2 to 6 of every hand, including the user's, so all hands
    ''' share the same community cards. Slots whose board card is Nothing keep their earlier
    ''' contents.
    ''' </summary>
    Public Sub DealTableCards(ByVal NoPlayers As Integer)
        Dim i As Integer
        For i = 0 To NoPlayers
            If Not IsNothing(Flop1Card) Then PlayerHand(i).Cards(2) = Flop1Card
            If Not IsNothing(Flop2Card) Then PlayerHand(i).Cards(3) = Flop2Card
            If Not IsNothing(Flop3Card) Then PlayerHand(i).Cards(4) = Flop3Card
            If Not IsNothing(TurnCard) Then PlayerHand(i).Cards(5) = TurnCard
            If Not IsNothing(RiverCard) Then PlayerHand(i).Cards(6) = RiverCard
        Next
    End Sub
    ''' <summary>
    ''' Gives each opponent, 1 to NoPlayers, two new hole cards and leaves the user's slot 0 alone.
    ''' WinPercent draws the board first, so these draws never repeat a board card.
    ''' </summary>
    Public Sub DealOpponentsCards(ByVal NoPlayers As Integer)
        Dim Player, Card As Byte
        For Player = 1 To NoPlayers
            For Card = 0 To 1
                PlayerHand(Player).Cards(Card) = SelectNextCard()
            Next
        Next
    End Sub
    ''' <summary>
    ''' Matches cards by value and suit rather than by object, because the user's and board cards
    ''' may be different objects from the deck's own. The AndAlso guards skip board cards that
    ''' frmMain does not show, so only known cards are marked.
    ''' </summary>
    Public Sub RegisterAlreadyUsedCards()
        Dim Card As Byte
        For Card = 0 To 51
            If (frmMain.NewDeck.Card(Card).Value = PlayerHand(0).Cards(0).Value) And _
                    (frmMain.NewDeck.Card(Card).Suit = PlayerHand(0).Cards(0).Suit) Then
                frmMain.NewDeck.Card(Card).AlreadyDealt = True
            End If
            If (frmMain.NewDeck.Card(Card).Value = PlayerHand(0).Cards(1).Value) And _
                    (frmMain.NewDeck.Card(Card).Suit = PlayerHand(0).Cards(1).Suit) Then
                frmMain.NewDeck.Card(Card).AlreadyDealt = True
            End If
            If Not IsNothing(frmMain.Flop1) AndAlso _
                    ((frmMain.NewDeck.Card(Card).Value = Flop1Card.Value) And _
                    (frmMain.NewDeck.Card(Card).Suit = Flop1Card.Suit)) Then
                frmMain.NewDeck.Card(Card).AlreadyDealt = True
            End If
            If Not IsNothing(frmMain.Flop2) AndAlso _
                    ((frmMain.NewDeck.Card(Card).Value = Flop2Card.Value) And _
                    (frmMain.NewDeck.Card(Card).Suit = Flop2Card.Suit)) Then
                frmMain.NewDeck.Card(Card).AlreadyDealt = True
            End If
            If Not IsNothing(frmMain.Flop3) AndAlso _
                    ((frmMain.NewDeck.Card(Card).Value = Flop3Card.Value) And _
                    (frmMain.NewDeck.Card(Card).Suit = Flop3Card.Suit)) Then
                frmMain.NewDeck.Card(Card).AlreadyDealt = True
            End If
            If Not IsNothing(frmMain.Turn) AndAlso _
                    ((frmMain.NewDeck.Card(Card).Value = TurnCard.Value) And _
                    (frmMain.NewDeck.Card(Card).Suit = TurnCard.Suit)) Then
                frmMain.NewDeck.Card(Card).AlreadyDealt = True
            End If
            If Not IsNothing(frmMain.River) AndAlso _
                    ((frmMain.NewDeck.Card(Card).Value = RiverCard.Value) And _
                    (frmMain.NewDeck.Card(Card).Suit = RiverCard.Suit)) Then
                frmMain.NewDeck.Card(Card).AlreadyDealt = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns 1 as soon as any opponent comparison gives 1. Otherwise it returns 0 if any opponent
    ''' tied, and -1 if none did. Example with three opponents: results -1, 0, -1 return 0, while
    ''' results -1, 1 return 1 without valuing the third opponent.
    ''' </summary>
    Public Function DetermineHandValues(ByVal NoPlayers As Integer) As Short
        Dim HandResult As Short
        Dim Player As Byte
        PlayerTied = False
        ' Every hand is valued on seven cards, so the hole cards and all five board slots must be
        ' filled first.
        Hand(0) = PostFlop.HandValue(PlayerHand(0).Cards, 7)
        For Player = 1 To NoPlayers
            Hand(Player) = PostFlop.HandValue(PlayerHand(Player).Cards, 7)
            HandResult = PostFlop.CompareTwoHands(PlayerHand(0).Cards, _
                PlayerHand(Player).Cards, Hand(0), Hand(Player))
            If HandResult = 1 Then Return 1  'no point going on
            If HandResult = 0 Then PlayerTied = True
        Next
        If PlayerTied Then Return 0
        Return -1
    End Function
    Public Sub Initialize()
        NoWins = 0
        WinningPercent = 0.0
        NoTies = 0
    End Sub

    Public Function GetStoredWP()
    End Function
    ''' <summary>
    ''' Blinks the analyzing label by flipping its visibility on each 300 ms tick. The Static flag
    ''' keeps its state between ticks and across calls to WinPercent.
    ''' </summary>
    Public Sub tmrComputing_Tick(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles tmrComputing.Tick
        Static flg As Boolean 
        If flg Then
            frmMain.lblAnalyzing.Visible = True
            flg = False
        Else
            frmMain.lblAnalyzing.Visible = False
            flg = True
        End If
    End Sub
    ''' <summary>
    ''' Breaks into an attached debugger if two cards of the current deal share value and suit. It
    ''' checks hole cards between players, hole cards against the board, and all ten pairs of board
    ''' cards. It reads every board variable, so all five must be set.
    ''' </summary>
    Public Sub TestForDupes(ByVal NoPlayers As Integer)
        Dim i, j, k As Short
        For i = 0 To NoPlayers
            ' Each hole card of player i against both hole cards of every later player.
            For j = i + 1 To NoPlayers
                For k = 0 To 1
                    If PlayerHand(i).Cards(k).Suit = PlayerHand(j).Cards(0).Suit And _
                            PlayerHand(i).Cards(k).Value = PlayerHand(j).Cards(0).Value Then
                        System.Diagnostics.Debugger.Break()
                    End If
                    If PlayerHand(i).Cards(k).Suit = PlayerHand(j).Cards(1).Suit And _
                            PlayerHand(i).Cards(k).Value = PlayerHand(j).Cards(1).Value Then
                        System.Diagnostics.Debugger.Break()
                    End If
                Next
            Next
            ' Checks both hole cards of player i against each of the five board cards.
            If PlayerHand(i).Cards(0).Suit = Flop1Card.Suit And PlayerHand(i).Cards(0).Value = Flop1Card.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(1).Suit = Flop1Card.Suit And PlayerHand(i).Cards(1).Value = Flop1Card.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(0).Suit = Flop2Card.Suit And PlayerHand(i).Cards(0).Value = Flop2Card.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(1).Suit = Flop2Card.Suit And PlayerHand(i).Cards(1).Value = Flop2Card.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(0).Suit = Flop3Card.Suit And PlayerHand(i).Cards(0).Value = Flop3Card.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(1).Suit = Flop3Card.Suit And PlayerHand(i).Cards(1).Value = Flop3Card.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(0).Suit = TurnCard.Suit And PlayerHand(i).Cards(0).Value = TurnCard.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(1).Suit = TurnCard.Suit And PlayerHand(i).Cards(1).Value = TurnCard.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(0).Suit = RiverCard.Suit And PlayerHand(i).Cards(0).Value = RiverCard.Value Then System.Diagnostics.Debugger.Break()
            If PlayerHand(i).Cards(1).Suit = RiverCard.Suit And PlayerHand(i).Cards(1).Value = RiverCard.Value Then System.Diagnostics.Debugger.Break()
        Next
        If Flop1Card.Suit = Flop2Card.Suit And Flop1Card.Value = Flop2Card.Value Then System.Diagnostics.Debugger.Break()
        If Flop1Card.Suit = Flop3Card.Suit And Flop1Card.Value = Flop3Card.Value Then System.Diagnostics.Debugger.Break()
        If Flop3Card.Suit = Flop2Card.Suit And Flop3Card.Value = Flop2Card.Value Then System.Diagnostics.Debugger.Break()
        If Flop1Card.Suit = TurnCard.Suit And Flop1Card.Value = TurnCard.Value Then System.Diagnostics.Debugger.Break()
        If Flop2Card.Suit = TurnCard.Suit And Flop2Card.Value = TurnCard.Value Then System.Diagnostics.Debugger.Break()
        If Flop3Card.Suit = TurnCard.Suit And Flop3Card.Value = TurnCard.Value Then System.Diagnostics.Debugger.Break()
        If Flop1Card.Suit = RiverCard.Suit And Flop1Card.Value = RiverCard.Value Then System.Diagnostics.Debugger.Break()
        If Flop2Card.Suit = RiverCard.Suit And Flop2Card.Value = RiverCard.Value Then System.Diagnostics.Debugger.Break()
        If Flop3Card.Suit = RiverCard.Suit And Flop3Card.Value = RiverCard.Value Then System.Diagnostics.Debugger.Break()
        If TurnCard.Suit = RiverCard.Suit And TurnCard.Value = RiverCard.Value Then System.Diagnostics.Debugger.Break()
    End Sub

End Module
