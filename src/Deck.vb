''' <summary>
''' The 52 cards that random deals draw from, Card(0) to Card(51).
''' </summary>
Public Class Deck

    Public Card(51) As Card

    Public Sub New()
        Dim i As Integer
        For i = 0 To 51
            Card(i) = New Card
            Card(i).Suit = CType(i \ 13, Suit)
            Card(i).Value = i Mod 13 + 1
        Next
    End Sub

    ''' <summary>
    ''' Makes every card available to deal again.
    ''' </summary>
    Public Sub ResetDeck()
        For Each DeckCard As Card In Card
            DeckCard.AlreadyDealt = False
        Next
    End Sub

End Class
