Public Class HandRankingTests

    ''' <summary>
    ''' Cards written as rank and suit keys, such as "AS KD".
    ''' </summary>
    Private Shared Function Cards(ByVal Keys As String) As Card()
        Dim Hand As New List(Of Card)
        For Each Key As String In Keys.Split(" "c)
            Dim NewCard As New Card
            NewCard.Value = "A23456789TJQK".IndexOf(Key.Chars(0)) + 1
            NewCard.Suit = CType("SHDC".IndexOf(Key.Chars(1)), Suit)
            Hand.Add(NewCard)
        Next
        Return Hand.ToArray()
    End Function

    Private Shared Function Rank(ByVal Keys As String) As Integer
        Return PostFlop.HandValue(Cards(Keys), 7)
    End Function

    Private Shared Function Compare(ByVal First As String, ByVal Second As String) As Integer
        Dim Hand1() As Card = Cards(First)
        Dim Hand2() As Card = Cards(Second)
        Return PostFlop.CompareTwoHands(Hand1, Hand2, PostFlop.HandValue(Hand1, 7), PostFlop.HandValue(Hand2, 7))
    End Function

    <Fact>
    Public Sub SevenCardsAreRankedByTheirBestHand()
        Assert.Equal(PostFlop.STRAIGHTFLUSH, Rank("AS 2S 3S 4S 5S KD KH"))
        Assert.Equal(PostFlop.FOUROFAKIND, Rank("9S 9H 9D 9C 2S 3H 4D"))
        Assert.Equal(PostFlop.FULLHOUSE, Rank("9S 9H 9D 4C 4S 3H 3D"))
        Assert.Equal(PostFlop.FLUSH, Rank("2H 7H 9H JH KH AS AD"))
        Assert.Equal(PostFlop.STRAIGHT, Rank("TS JH QD KC AS 2H 2D"))
        Assert.Equal(PostFlop.STRAIGHT, Rank("AS 2H 3D 4C 5S 9H JD"))
        Assert.Equal(PostFlop.THREEOFAKIND, Rank("7S 7H 7D 2C 9S JH KD"))
        Assert.Equal(PostFlop.TWOPAIR, Rank("7S 7H 2D 2C 9S JH KD"))
        Assert.Equal(PostFlop.PAIR, Rank("7S 7H 3D 2C 9S JH KD"))
        Assert.Equal(PostFlop.NOHAND, Rank("7S 8H 3D 2C 9S JH KD"))
    End Sub

    <Fact>
    Public Sub EqualRanksAreSettledByTheHigherCards()
        Assert.Equal(-1, Compare("AS AH 2D 5C 9S JH 3D", "KS KH 2D 5C 9S JH 3D"))
        Assert.Equal(1, Compare("8S 8H 4D 2C 9S JH AD", "8D 8C KH 2C 9S JH AD"))
        Assert.Equal(-1, Compare("TS JH QD KC AS 2H 2D", "9S TH JD QC KS 2H 2D"))
        Assert.Equal(0, Compare("AS KH 2D 5C 9S JH 3D", "AD KC 2D 5C 9S JH 3D"))
    End Sub

    <Fact>
    Public Sub TieBreaksReadTheBoardAsWellAsTheHoleCards()
        ' Full houses: the trips first, then the best pair, lower trips included.
        Assert.Equal(-1, Compare("KS KH KD 5C 5S 2H 3D", "QS QH QD AC AS 2C 3C"))
        Assert.Equal(-1, Compare("QS 5H 7S 7H 7D QC 2D", "2S 2H 7S 7H 7D QC 2D"))
        ' A flush on the board alone is shared, whoever holds a low card of its suit.
        Assert.Equal(0, Compare("AS 4C 3H 5H 9H JH KH", "2H 4D 3H 5H 9H JH KH"))
        ' With equal two pair a third pair can be the kicker.
        Assert.Equal(-1, Compare("5C 5D KS KH 9S 9H 4D", "3C 2D KS KH 9S 9H 4D"))
    End Sub

End Class
