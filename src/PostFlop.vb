''' <summary>
''' Hand ranking and tie breaking for seven-card hands. Card values run from Ace = 1 up to King =
''' 13, and 14 stands for an ace played high.
''' </summary>
Module PostFlop

    ''' <summary>
    ''' The hand ranks are ordered so that a larger number always beats a smaller one.
    ''' CompareTwoHands relies on this when the two ranks differ.
    ''' </summary>
    Public Const NOHAND As Integer = 0
    Public Const PAIR As Integer = 1
    Public Const TWOPAIR As Integer = 2
    Public Const THREEOFAKIND As Integer = 3
    Public Const STRAIGHT As Integer = 4
    Public Const FLUSH As Integer = 5
    Public Const FULLHOUSE As Integer = 6
    Public Const FOUROFAKIND As Integer = 7
    Public Const STRAIGHTFLUSH As Integer = 8
    ''' <summary>
    ''' These mirror the CardValue numbers, with AceHigh matching CardValue.HighAce at 14.
    ''' </summary>
    Public Const ACE As Integer = 1
    Public Const TWO As Integer = 2
    Public Const THREE As Integer = 3
    Public Const FOUR As Integer = 4
    Public Const FIVE As Integer = 5
    Public Const Six As Integer = 6
    Public Const Seven As Integer = 7
    Public Const Eight As Integer = 8
    Public Const NINE As Integer = 9
    Public Const TEN As Integer = 10
    Public Const JACK As Integer = 11
    Public Const QUEEN As Integer = 12
    Public Const KING As Integer = 13
    Public Const AceHigh As Integer = 14

'This sub routine will be called after the turn card has been pulled.  It will
'determine what type of hand each player has and return that hand value for further
'processing.
    Public Function HandValue(ByVal Cards() As Card, ByVal NumCards As Byte) As Byte
        ' Indexes 1 to 14 hold how many cards of each value are in the hand. Every ace is counted
        ' twice, at 1 and at 14, so one run over consecutive counters can find both A-2-3-4-5 and
        ' 10-J-Q-K-A. Index 0 is never filled.
        Dim HandCounter(14) As Byte 'Value of the hand
        Dim HasFlush As Boolean 'These variables control the progress of our hand evaluating
        Dim FlushSuit As Byte
        Dim HasFourOfAKind As Boolean
        Dim HasFullHouse As Boolean
        Dim HasPair As Boolean
        Dim HasTwoPair As Boolean
        Dim HasThreeOfAKind As Boolean
        Dim HasTwoThreeOfAKind As Boolean
        Dim HasStraight As Boolean
        Dim HasAce As Boolean
        Dim NumSpades As Byte
        Dim NumHearts As Byte
        Dim NumDiamonds As Byte
        Dim NumClubs As Byte
        Dim StraightCtr As Byte = 0
        Dim FlushCtr As Byte = 0
        Dim ctr As Byte
        'Count the Cards for each value and suit
        For ctr = 0 To NumCards - 1
            'Get the number of each card
            'Example Nines would be counter 9
            HandCounter(Cards(ctr).Value) = HandCounter(Cards(ctr).Value) + 1
            'Check for an Ace
            If Cards(ctr).Value = CardValue.Ace Then
                HasAce = True
                'If we have an Ace then also increment the Ace High Counter
                HandCounter(CardValue.HighAce) = HandCounter(CardValue.HighAce) + 1
            End If
            'Now we need to get the suits
            If Cards(ctr).Suit = Suit.Spades Then NumSpades = NumSpades + 1
            If Cards(ctr).Suit = Suit.Hearts Then NumHearts = NumHearts + 1
            If Cards(ctr).Suit = Suit.Diamonds Then NumDiamonds = NumDiamonds + 1
            If Cards(ctr).Suit = Suit.Clubs Then NumClubs = NumClubs + 1
        Next ctr
        'After counting the values and Suits we need to determine if we have a flush pending
        If NumSpades > 4 Or NumHearts > 4 Or NumDiamonds > 4 Or NumClubs > 4 Then
            ' A flush needs five or more cards of one suit. With at most seven cards only one suit
            ' can reach five, since two such suits would need ten cards, so FlushSuit is set by
            ' one suit only.
            HasFlush = True 'Set the flush flag if we have five or more of them
            'Check for spades
            If NumSpades > 4 Then FlushSuit = Suit.Spades
            'Check for hearts
            If NumHearts > 4 Then FlushSuit = Suit.Hearts
            'Check for diamonds
            If NumDiamonds > 4 Then FlushSuit = Suit.Diamonds
            'Check for clubs
            If NumClubs > 4 Then FlushSuit = Suit.Clubs
        End If
        'We can now mark hands for 4 of a kind, Full houses and the lower hands 3,2,1 (pair,2pair,3ofakind) and full houses
        For ctr = CardValue.Two To CardValue.HighAce
            'Four of a kind?
            If HandCounter(ctr) = 4 And HasFlush = False Then Return FOUROFAKIND
            'Three of a kind
            If HandCounter(ctr) = 3 Then
                ' This loop starts at Two, so an ace is read only from index 14 and is not counted
                ' twice. A second set of trips counts as a full house, because three of those
                ' cards can serve as the pair.
                If HasThreeOfAKind = True Then 'We have three of a kind already then we have a full house
                    HasTwoThreeOfAKind = True
                Else 'Flag the 3 of a kind
                    HasThreeOfAKind = True
                End If
            End If
            'Now if we have a pair and three of a kind, This is a full house
            If HasThreeOfAKind = True And HasPair = True Or HasTwoThreeOfAKind = True Then
                ' With a flush in the hand the full house is not returned yet, so the straight
                ' flush check below still runs. The final checks then report it.
                HasFullHouse = True
                'If we don't have a hand already then this is it
                If HasFlush = False Then Return FULLHOUSE
            End If
            'Two of a kind
            If HandCounter(ctr) = 2 Then
                'If we already have a pair then we may have 2pair, 3 of a kind or a full house
                If HasPair = True Then
                    ' Three pairs still leave only HasTwoPair set; which two pairs play is settled
                    ' in CompareTwoHands.
                    HasTwoPair = True 'The other two cases are checked in the 3 of a kind section
                Else 'First pair
                    HasPair = True
                    'Lets double check for the full house
                    If HasThreeOfAKind = True And HasPair = True Then
                        HasFullHouse = True
                        'Now if this is the first we have this type of hand then return it
                        If HasFlush = False Then Return FULLHOUSE
                    End If
                End If
            End If
            'Everthing else has been checked for
        Next ctr
        'Check for a straight
        For ctr = CardValue.Ace To CardValue.King
            'Check for a hand out
            If HandCounter(ctr) > 0 Then
                ' StraightCtr holds how many consecutive values end at ctr, and five in a row make
                ' a straight. Example: 9, 10, J, Q and K fill indexes 9 to 13, and the counter
                ' reaches 5 at the King. Starting at Ace (1) lets A-2-3-4-5 count.
                StraightCtr = StraightCtr + 1
                'Time to check for a straight
                If StraightCtr > 4 Then HasStraight = True
            Else 'If we do not have a card in the hand then reset the straight counter
                ' A gap breaks the run, so counting starts over at the next value.
                StraightCtr = 0 '0 Out the straight counter
            End If
        Next ctr
        'Now we need to account for the highace
        StraightCtr = 0 'Make each of the hands complete plus Ace
        'Check for a straight
        If HasAce = True Then
            ' The counter was cleared just above so a run ending at King does not carry into this
            ' pass. Running Two to HighAce lets an ace above the King complete 10-J-Q-K-A, which
            ' the pass ending at King cannot see.
            For ctr = CardValue.Two To CardValue.HighAce
                'Now check the count of each card
                If HandCounter(ctr) > 0 Then
                    'Add to my counter
                    StraightCtr = StraightCtr + 1
                    'Check to see if we have a straight
                    If StraightCtr > 4 Then HasStraight = True
                Else
                    StraightCtr = 0
                End If
            Next ctr
        End If
        'Next check for a straight flush
        If HasFlush = True And HasStraight = True Then 'Both need to be true
            'We need to get a new handcounter filled from only the cards of our flush suit
            For ctr = CardValue.Ace To CardValue.HighAce
                ' A flush and a straight found separately need not be the same five cards. The
                ' counters are therefore rebuilt from the flush suit alone and the straight search
                ' is repeated. Example: 5-6-7-8-9 with three of them hearts, plus two other
                ' hearts, is a straight and a flush but not a straight flush.
                HandCounter(ctr) = 0
            Next ctr
            ' This pass reads exactly seven entries, not NumCards. Cards must therefore hold at
            ' least seven cards whenever a flush and a straight are both found.
            For ctr = 0 To 6
                'Place only cards that match our flush suit into our new hand
                If Cards(ctr).Suit = FlushSuit Then
                    HandCounter(Cards(ctr).Value) = HandCounter(Cards(ctr).Value) + 1
                End If
                'Check for the aces
                If Cards(ctr).Value = CardValue.Ace And Cards(ctr).Suit = FlushSuit Then
                    HasAce = True
                    ' Only aces of the flush suit fill the high-ace counter here.
                    HandCounter(CardValue.HighAce) = HandCounter(CardValue.HighAce) + 1
                End If
            Next ctr
            StraightCtr = 0
            'Now we can run our check to see if we have a straight flush
            For ctr = CardValue.Ace To CardValue.King
                'Check for a hand out
                If HandCounter(ctr) > 0 Then
                    'Time to check for a straight
                    StraightCtr = StraightCtr + 1
                    ' Five consecutive values in the flush suit. Ace-low counts here because index
                    ' 1 is included.
                    If StraightCtr > 4 Then Return STRAIGHTFLUSH
                Else
                    StraightCtr = 0 '0 Out the straight counter
                End If
            Next ctr
            'If Not then continue
            'Next check the highace
            If StraightCtr > 4 Then Return STRAIGHTFLUSH
            'We need to reset the straight counter as we move to the highace
            StraightCtr = 0
            'Check for a straight
            If HasAce = True Then
                ' This catches 10 to Ace in the flush suit.
                For ctr = CardValue.Two To CardValue.HighAce
                    'Now check the count of each card
                    If HandCounter(ctr) > 0 Then
                        'Add to my counter
                        StraightCtr = StraightCtr + 1
                        'Check to see if we have a straight
                        If StraightCtr > 4 Then Return STRAIGHTFLUSH
                    Else
                        StraightCtr = 0 '0 Out the straight counter
                    End If
                Next ctr
            End If
        End If
        'Now we need to report the hands
        If HasFourOfAKind = True Then Return FOUROFAKIND
        If HasFullHouse = True Then Return FULLHOUSE
        If HasPair = True And HasThreeOfAKind = True Then Return FULLHOUSE
        If HasFlush = True Then Return FLUSH
        If HasStraight = True Then Return STRAIGHT
        If HasThreeOfAKind = True Then Return THREEOFAKIND
        If HasTwoPair = True Then Return TWOPAIR
        If HasPair = True Then Return PAIR
        Return NOHAND
    End Function

'Here we try and compare two hands that are equal
    Public Function CompareTwoHands(ByVal hand1() As Card, ByVal hand2() As Card, ByRef Firsthand As Short, ByRef SecondHand As Short) As Short
        ' Breaks ties between two seven-card hands. Firsthand and SecondHand are the ranks from
        ' HandValue. Returns -1 when hand1 wins, 1 when hand2 wins and 0 for a push. A case that
        ' ends without a return leaves the 0 set at the start. Both arrays must hold at least
        ' seven cards.
        Dim HandCounter1(14) As Short 'First Hands Counter
        Dim HasAce As Boolean 'Add ace to my own counter
        Dim PairsHand1 As Short 'Determines which pair has the greatest value
        Dim PairsHand2 As Short
        Dim TwoPairsHand1b As Short 'Determins which two pairs have the greatest value
        Dim TwoPairsHand2b As Short
        Dim StraightCtr As Integer 'Add cards to the straight counter
        Dim HasStraight As Boolean 'Was a straight found
        Dim StraightHand1 As Integer
        Dim StraightHand2 As Integer
        Dim FlushSuit As Integer
        Dim Flush1 As Integer
        Dim SpadeCtr As Integer
        Dim HeartsCtr As Integer
        Dim ClubsCtr As Integer
        Dim DiamondsCtr As Integer
        Dim HandCounter2(14) As Short
        Dim HasAce2 As Boolean
        Dim ctr As Short
        Dim SpadeCtr2 As Integer
        Dim HeartsCtr2 As Integer
        Dim ClubsCtr2 As Integer
        Dim DiamondsCtr2 As Integer
        Dim FlushSuit1 As Integer
        Dim FlushSuit2 As Integer
        Dim StraightCtr2 As Integer
        Dim StraightHand01 As Integer
        Dim StraightHand02 As Integer
        Dim HasStraight2 As Boolean
        Dim HasStraightFlush1 As Boolean
        Dim HasStraightFlush2 As Boolean
        Dim StraightFlushCtr1 As Integer
        Dim StraightFlushCtr2 As Integer
        '
        'First check for either hand winning outright
        CompareTwoHands = 0
        ' Different ranks decide at once; the card counting below is only needed for equal ranks.
        If Firsthand > SecondHand Then Return -1
        If SecondHand > Firsthand Then Return 1
        'If neither was smart enough to win outright then lets continue
        'Here we simply get the counts
        For ctr = 0 To 6
            ' Same counting as HandValue: each ace counts at 1 and again at 14.
            HandCounter1(hand1(ctr).Value) = HandCounter1(hand1(ctr).Value) + 1
            'Check for the ace
            If hand1(ctr).Value = CardValue.Ace Then
                HasAce = True
                HandCounter1(CardValue.HighAce) = HandCounter1(CardValue.HighAce) + 1
            End If
            'Second hand
            HandCounter2(hand2(ctr).Value) = HandCounter2(hand2(ctr).Value) + 1
            If hand2(ctr).Value = CardValue.Ace Then
                HasAce2 = True
                HandCounter2(CardValue.HighAce) = HandCounter2(CardValue.HighAce) + 1
            End If
        Next ctr

        'Now we can check the cards

        'If we have the one pair go with the bigger pair
        Select Case Firsthand
            ' Highest card first: the first value that one hand holds more of decides. Aces are
            ' read at 14, and the loop stops at Two, so each ace is compared once.
            Case PostFlop.NOHAND
                'Here we lose to the highest card in the deck
                For ctr = CardValue.HighAce To CardValue.Two Step -1
                    'Check to see if hand1 is bigger
                    If HandCounter1(ctr) > HandCounter2(ctr) Then Return -1
                    'Check to see if hand 2 is bigger
                    If HandCounter2(ctr) > HandCounter1(ctr) Then Return 1
                Next ctr
            Case PostFlop.PAIR
                'Find the pairs
                For ctr = CardValue.Two To CardValue.HighAce
                    'Find the pairs and place then in pairshand
                    If HandCounter1(ctr) = 2 Then PairsHand1 = ctr
                    ' The loop climbs, so the last match is the highest pair when a hand shows
                    ' more than one.
                    If HandCounter2(ctr) = 2 Then PairsHand2 = ctr
                Next ctr
                'Here lets see who has the higest value pair
                If PairsHand1 > PairsHand2 Then Return -1
                If PairsHand2 > PairsHand1 Then Return 1
                'Here we check Kickers
                For ctr = CardValue.HighAce To CardValue.Two Step -1
                    'Kickers Are if the have a card in hand the other doesn't have
                    ' but lose out to a the higher pair
                    If HandCounter1(ctr) > 0 And HandCounter2(ctr) < 1 AndAlso HandCounter1(ctr) < 2 Then Return -1
                    ' A kicker is a value one hand holds and the other does not. The count below 2
                    ' keeps the pair itself out. Example: 8s with A-K-4 against 8s with A-Q-4 goes
                    ' to hand1 at the King.
                    If HandCounter2(ctr) > 0 And HandCounter1(ctr) < 1 AndAlso HandCounter2(ctr) < 2 Then Return 1
                Next ctr
                'If none of the previos statement came about then this ends in a push
                Return 0 'Tie went to the runner
            Case PostFlop.TWOPAIR
                'Reset the variables
                PairsHand1 = 0
                PairsHand2 = 0
                TwoPairsHand1b = 0
                TwoPairsHand2b = 0
                'Find the two pairs in hand 1
                For ctr = CardValue.Two To CardValue.HighAce
                    'Find the pairs and place then in pairshand
                    If HandCounter1(ctr) = 2 Then
                        'Lets see which to save
                        If TwoPairsHand1b > 0 Then
                            ' TwoPairsHand1b keeps the higher pair and PairsHand1 the one below
                            ' it, and with a third pair the lowest drops out. Example: pairs of 4,
                            ' 9 and Q give 4, then 4 and 9, then 9 and Q.
                            PairsHand1 = TwoPairsHand1b
                            TwoPairsHand1b = ctr
                        Else
                            If PairsHand1 > 0 Then
                                TwoPairsHand1b = ctr
                            Else
                                PairsHand1 = ctr
                            End If
                        End If
                    End If
                    'Find the two pairs in hand 2
                    If HandCounter2(ctr) = 2 Then
                        If TwoPairsHand2b > 0 Then
                            PairsHand2 = TwoPairsHand2b
                            TwoPairsHand2b = ctr
                        Else
                            If PairsHand2 > 0 Then
                                TwoPairsHand2b = ctr
                            Else
                                PairsHand2 = ctr
                            End If
                        End If
                    End If
                Next ctr
                'Now that we have the the two pairs we check to see if
                'we have a bigger hand
                If TwoPairsHand1b > TwoPairsHand2b Then Return -1
                ' The top pairs are compared before the second pairs.
                If TwoPairsHand2b > TwoPairsHand1b Then Return 1
                If PairsHand1 > PairsHand2 Then Return -1
                If PairsHand2 > PairsHand1 Then Return 1
                'Check for a kicker
                For ctr = CardValue.HighAce To CardValue.Two Step -1
                    'Kickers Are if the have a card in hand the other doesn't have
                    ' but lose out to a the higher pair
                    If HandCounter1(ctr) > 0 And HandCounter2(ctr) < 1 Then Return -1
                    ' Two pair plays one kicker, and a third pair can be it. After the unmatched
                    ' checks, a value both hands hold outside the two pairs ends the search as a
                    ' push.
                    If HandCounter2(ctr) > 0 And HandCounter1(ctr) < 1 Then Return 1
                    'If you get here this means that we are both the same
                    If HandCounter2(ctr) > 0 And HandCounter1(ctr) > 0 And ctr <> TwoPairsHand1b And ctr <> PairsHand1 Then Return 0
                Next ctr
                'No Kicker found then this ends in a push
            Case PostFlop.THREEOFAKIND
                'We simply compare the value of the three of a kind
                For ctr = CardValue.Two To CardValue.HighAce
                    'Find the pairs and place then in pairshand
                    If HandCounter1(ctr) = 3 Then PairsHand1 = ctr
                    ' The last match is the highest set of trips.
                    If HandCounter2(ctr) = 3 Then PairsHand2 = ctr
                Next ctr
                'Here lets see who has the higest value pair
                If PairsHand1 > PairsHand2 Then Return -1
                If PairsHand2 > PairsHand1 Then Return 1
                'Here we check Kickers
                For ctr = CardValue.HighAce To CardValue.Two Step -1
                    'Kickers Are if the have a card in hand the other doesn't have
                    ' but lose out to a the higher pair
                    If HandCounter1(ctr) > 0 And HandCounter2(ctr) < 1 AndAlso HandCounter1(ctr) < 3 Then Return -1
                    ' The count below 3 keeps the trips out of the kickers, so the side cards are
                    ' compared from the top down.
                    If HandCounter2(ctr) > 0 And HandCounter1(ctr) < 1 AndAlso HandCounter2(ctr) < 3 Then Return 1
                Next ctr
                'Push
                Return 0
            Case PostFlop.STRAIGHT
                'We simply go by a higher ending straight card
                For ctr = CardValue.Ace To CardValue.King
                    'Check for a hand out
                    If HandCounter1(ctr) > 0 Then
                        'Time to check for a straight
                        StraightCtr = StraightCtr + 1
                        ' StraightHand1 keeps the value the latest five-card run ends on, and the
                        ' climbing loop leaves the highest one.
                        If StraightCtr > 4 Then
                            HasStraight = True
                            StraightHand1 = ctr
                        End If
                    Else 'Also reset the straight counter if we do not have a straight
                        StraightCtr = 0 '0 Out the straight counter
                    End If
                    'CHECK THE SECOND HAND
                    If HandCounter2(ctr) > 0 Then
                        'Time to check for a straight
                        StraightCtr2 = StraightCtr2 + 1
                        If StraightCtr2 > 4 Then
                            HasStraight2 = True
                            StraightHand2 = ctr
                        End If
                    Else
                        StraightCtr2 = 0 '0 Out the straight counter
                    End If
                Next ctr
                'Now we need to account for the highace
                'Check for a straight
                If HasAce = True Or HasAce2 = True Then
                    ' An ace ends 10-J-Q-K-A at 14, which beats any straight ending at King or
                    ' lower, while A-2-3-4-5 ends at 5.
                    For ctr = CardValue.Two To CardValue.HighAce
                        'Now check the count of each card
                        If HandCounter1(ctr) > 0 Then
                            'Add to my counter
                            StraightCtr = StraightCtr + 1
                            'Check to see if we have a straight
                            If StraightCtr > 4 Then
                                HasStraight = True
                                StraightHand1 = ctr
                            End If
                        Else 'Also reset the straight counter if we do not have a straight
                            StraightCtr = 0 '0 Out the straight counter
                        End If
                        'SECOND HAND
                        If HandCounter2(ctr) > 0 Then
                            'Add to my counter
                            StraightCtr2 = StraightCtr2 + 1
                            'Check to see if we have a straight
                            If StraightCtr2 > 4 Then
                                HasStraight2 = True
                                StraightHand2 = ctr
                            End If
                        Else 'Also reset the straight counter if we do not have a straight
                            StraightCtr2 = 0 '0 Out the straight counter
                        End If
                    Next ctr
                End If
                'This is a simple check to see who wins the straight
                If StraightHand1 > StraightHand2 Then Return -1
                ' Equal ending cards fall through to the 0 set at the start.
                If StraightHand2 > StraightHand1 Then Return 1
                'We could in theroy come up with a push but the dealer will cover this
            Case PostFlop.FLUSH
                For ctr = 0 To 6
                    If hand1(ctr).Suit = Suit.Spades Then SpadeCtr = SpadeCtr + 1
                    If hand1(ctr).Suit = Suit.Hearts Then HeartsCtr = HeartsCtr + 1
                    If hand1(ctr).Suit = Suit.Diamonds Then DiamondsCtr = DiamondsCtr + 1
                    If hand1(ctr).Suit = Suit.Clubs Then ClubsCtr = ClubsCtr + 1
                Next ctr
                ' The suit is taken from hand1 and used for both hands.
                If SpadeCtr > 4 Then FlushSuit = Suit.Spades
                If HeartsCtr > 4 Then FlushSuit = Suit.Hearts
                If DiamondsCtr > 4 Then FlushSuit = Suit.Diamonds
                If ClubsCtr > 4 Then FlushSuit = Suit.Clubs
                'Now that we have calculated the suit in which we have a flush
                'It's time to figure the highest value flush
                'First decalre aces as high card (14) highace
                For ctr = 0 To 6
                    ' Aces become 14 for this comparison so an ace beats a King. hand1 and hand2
                    ' are the caller's arrays, so the change is seen outside until it is undone
                    ' below.
                    If hand1(ctr).Value = CardValue.Ace Then
                        hand1(ctr).Value = CardValue.HighAce
                    End If
                    If hand2(ctr).Value = CardValue.Ace Then
                        hand2(ctr).Value = CardValue.HighAce
                    End If
                Next ctr
                'Check the High card first to the low and then the low card to high
                ' The counters are refilled with the cards of the flush suit alone, board cards
                ' included, and the five highest of them play.
                For ctr = CardValue.Ace To CardValue.HighAce
                    HandCounter1(ctr) = 0
                    HandCounter2(ctr) = 0
                Next ctr
                For ctr = 0 To 6
                    If hand1(ctr).Suit = FlushSuit Then HandCounter1(hand1(ctr).Value) = HandCounter1(hand1(ctr).Value) + 1
                    If hand2(ctr).Suit = FlushSuit Then HandCounter2(hand2(ctr).Value) = HandCounter2(hand2(ctr).Value) + 1
                Next ctr
                'Change back the HIGHACE
                For ctr = 0 To 6
                    ' Aces go back to 1. Nothing returns between the change and here, so no ace is
                    ' left at 14.
                    If hand1(ctr).Value = CardValue.HighAce Then hand1(ctr).Value = CardValue.Ace
                    If hand2(ctr).Value = CardValue.HighAce Then hand2(ctr).Value = CardValue.Ace
                Next ctr
                'Now we show the card
                ' Flush1 counts the flush cards already compared; equal top five are a push.
                For ctr = CardValue.HighAce To CardValue.Two Step -1
                    If Flush1 < 5 And HandCounter1(ctr) > HandCounter2(ctr) Then Return -1
                    If Flush1 < 5 And HandCounter2(ctr) > HandCounter1(ctr) Then Return 1
                    Flush1 = Flush1 + HandCounter1(ctr)
                Next ctr
            Case PostFlop.FULLHOUSE
                'Lets check for the three of a kind
                PairsHand1 = 0
                PairsHand2 = 0
                For ctr = CardValue.Two To CardValue.HighAce
                    If HandCounter1(ctr) = 3 Then
                        If PairsHand1 > 0 Then
                            ' With two sets of trips, TwoPairsHand1b holds the higher set and
                            ' PairsHand1 the lower one, whose cards can serve as the pair.
                            TwoPairsHand1b = ctr
                        Else
                            PairsHand1 = ctr
                        End If
                    End If
                    If HandCounter2(ctr) = 3 Then
                        If PairsHand2 > 0 Then
                            TwoPairsHand2b = ctr
                        Else
                            PairsHand2 = ctr
                        End If
                    End If
                Next ctr
                ' The higher trips of each hand decide first.
                If Math.Max(PairsHand1, TwoPairsHand1b) > Math.Max(PairsHand2, TwoPairsHand2b) Then Return -1
                If Math.Max(PairsHand2, TwoPairsHand2b) > Math.Max(PairsHand1, TwoPairsHand1b) Then Return 1
                'Lets check for the pair now in case we got a tripple hand
                If TwoPairsHand1b > 0 And TwoPairsHand2b > 0 Then
                    If PairsHand1 > PairsHand2 Then Return -1
                    If PairsHand2 > PairsHand1 Then Return 1
                End If
                'Now lets check for pair
                ' Both hands hold the same top trips here, kept in TwoPairsHand1b.
                TwoPairsHand1b = Math.Max(PairsHand1, TwoPairsHand1b)
                PairsHand1 = 0
                PairsHand2 = 0
                For ctr = CardValue.Two To CardValue.HighAce
                    ' This picks the highest value, the top trips aside, holding a pair or trips.
                    If (HandCounter1(ctr) = 2 Or HandCounter1(ctr) = 3) And ctr <> TwoPairsHand1b Then PairsHand1 = ctr
                    If (HandCounter2(ctr) = 2 Or HandCounter2(ctr) = 3) And ctr <> TwoPairsHand1b Then PairsHand2 = ctr
                Next ctr
                If PairsHand1 > PairsHand2 Then Return -1 'If 3 of a kind is the same then this will be the better pair
                If PairsHand2 > PairsHand1 Then Return 1
                Return 0
            Case PostFlop.FOUROFAKIND
                'we simply compare the fout of a kind :P
                For ctr = CardValue.Two To CardValue.HighAce
                    'Find the pairs and place then in pairshand
                    If HandCounter1(ctr) = 4 Then PairsHand1 = ctr
                    If HandCounter2(ctr) = 4 Then PairsHand2 = ctr
                Next ctr
                'Here lets see who has the higest value pair
                If PairsHand1 > PairsHand2 Then Return -1
                If PairsHand2 > PairsHand1 Then Return 1
                'Here we check Kickers
                For ctr = CardValue.HighAce To CardValue.Two Step -1
                    'Kickers Are if the have a card in hand the other doesn't have
                    ' but lose out to a the higher four of a kind
                    If HandCounter1(ctr) > 0 And HandCounter2(ctr) < 1 AndAlso HandCounter1(ctr) < 4 Then Return -1
                    ' The count below 4 keeps the quads out of the kickers. Only one kicker plays,
                    ' so the first value both hands hold as a side card ends in a push.
                    If HandCounter2(ctr) > 0 And HandCounter1(ctr) < 1 AndAlso HandCounter2(ctr) < 4 Then Return 1
                    'Here the kicker is a wash and ends in a push
                    If HandCounter2(ctr) > 0 And HandCounter1(ctr) > 0 And HandCounter1(ctr) < 4 Then Return 0
                Next ctr
            ' Each hand is cut down to the cards of its own flush suit and searched for five in a
            ' row. The higher ending card wins.
            Case PostFlop.STRAIGHTFLUSH
                'Check the FIRST HAND
                'Check for the flush suit
                For ctr = 0 To 6
                    If hand1(ctr).Suit = Suit.Spades Then SpadeCtr2 = SpadeCtr2 + 1
                    If hand1(ctr).Suit = Suit.Hearts Then HeartsCtr2 = HeartsCtr2 + 1
                    If hand1(ctr).Suit = Suit.Diamonds Then DiamondsCtr2 = DiamondsCtr2 + 1
                    If hand1(ctr).Suit = Suit.Clubs Then ClubsCtr2 = ClubsCtr2 + 1
                Next ctr
                If SpadeCtr2 > 4 Then FlushSuit1 = Suit.Spades
                If HeartsCtr2 > 4 Then FlushSuit1 = Suit.Hearts
                If DiamondsCtr2 > 4 Then FlushSuit1 = Suit.Diamonds
                If ClubsCtr2 > 4 Then FlushSuit1 = Suit.Clubs
                'the second hand
                For ctr = 0 To 6
                    If hand2(ctr).Suit = Suit.Spades Then SpadeCtr2 = SpadeCtr2 + 1
                    If hand2(ctr).Suit = Suit.Hearts Then HeartsCtr2 = HeartsCtr2 + 1
                    If hand2(ctr).Suit = Suit.Diamonds Then DiamondsCtr2 = DiamondsCtr2 + 1
                    If hand2(ctr).Suit = Suit.Clubs Then ClubsCtr2 = ClubsCtr2 + 1
                Next ctr
                If SpadeCtr2 > 4 Then FlushSuit2 = Suit.Spades
                If HeartsCtr2 > 4 Then FlushSuit2 = Suit.Hearts
                If DiamondsCtr2 > 4 Then FlushSuit2 = Suit.Diamonds
                If ClubsCtr2 > 4 Then FlushSuit2 = Suit.Clubs
                'Next reset the counter
                For ctr = CardValue.Ace To CardValue.HighAce
                    HandCounter1(ctr) = 0
                    HandCounter2(ctr) = 0
                Next ctr
                'Then struigh flush the cards
                For ctr = 0 To 6
                    'Place only cards that match our flush suit into our new hand
                    If hand1(ctr).Suit = FlushSuit1 Then
                        HandCounter1(hand1(ctr).Value) = HandCounter1(hand1(ctr).Value) + 1
                        'Check for the aces
                        If hand1(ctr).Value = CardValue.Ace Then
                            HasAce = True
                            HandCounter1(CardValue.HighAce) = HandCounter1(CardValue.HighAce) + 1
                        End If
                    End If
                    'Do the same to the second hand
                    If hand2(ctr).Suit = FlushSuit2 Then
                        HandCounter2(hand2(ctr).Value) = HandCounter2(hand2(ctr).Value) + 1
                        'Check for the aces
                        If hand2(ctr).Value = CardValue.Ace Then
                            HasAce2 = True
                            HandCounter2(CardValue.HighAce) = HandCounter2(CardValue.HighAce) + 1
                        End If
                    End If
                Next ctr
                'Time to check for a straight
                For ctr = CardValue.Ace To CardValue.King
                    'Check for a hand out
                    If HandCounter1(ctr) > 0 Then
                        'Time to check for a straight
                        StraightFlushCtr1 = StraightFlushCtr1 + 1
                        If StraightFlushCtr1 > 4 Then
                            HasStraightFlush1 = True
                            StraightHand01 = ctr
                        End If
                    Else
                        StraightFlushCtr1 = 0 '0 Out the straight counter
                    End If
                    'Second Hand
                    If HandCounter2(ctr) > 0 Then
                        'Time to check for a straight
                        StraightFlushCtr2 = StraightFlushCtr2 + 1
                        If StraightFlushCtr2 > 4 Then
                            HasStraightFlush2 = True
                            StraightHand02 = ctr
                        End If
                    Else
                        StraightFlushCtr2 = 0 '0 Out the straight counter
                    End If
                Next ctr
                'If not the trick is to see if we have a straight in our flush suit
                If HasAce = True Or HasAce2 = True Then
                    ' An ace of the flush suit also ends a run at 14.
                    For ctr = CardValue.Two To CardValue.HighAce
                        'Now check the count of each card
                        If HandCounter1(ctr) > 0 Then
                            'Add to my counter
                            StraightFlushCtr1 = StraightFlushCtr1 + 1
                            'Check to see if we have a straight
                            If StraightFlushCtr1 > 4 Then
                                HasStraightFlush1 = True
                                StraightHand01 = ctr
                            End If
                        Else
                            StraightFlushCtr1 = 0
                        End If
                        'Second Hand
                        If HandCounter2(ctr) > 0 Then
                            'Add to my counter
                            StraightFlushCtr2 = StraightFlushCtr2 + 1
                            'Check to see if we have a straight
                            If StraightFlushCtr2 > 4 Then
                                HasStraightFlush2 = True
                                StraightHand02 = ctr
                            End If
                        Else
                            StraightFlushCtr2 = 0
                        End If
                    Next ctr
                End If
                ' Equal ending cards return the 0 set at the start.
                If StraightHand01 > StraightHand02 Then Return -1
                If StraightHand02 > StraightHand01 Then Return 1
        End Select
    End Function

End Module
