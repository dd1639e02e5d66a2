''' <summary>
''' Module-level variables shared across the program: the deck, hand, player array, several forms,
''' and seven card slots, two plain ones plus ones named for the flop, turn and river.
''' </summary>
Module ModuleFriend

    Friend NewDeck As Deck
    Friend frmMain As Main
    Friend frmStd As frmStandard
    Friend fTourney As frmTourney
    Friend fRptCreator As frmRptCreator
    Friend NewHand As Hand
    Friend Player() As cPlayer
    Friend Card1 As Card
    Friend Card2 As Card
    Friend Flop1 As Card
    Friend Flop2 As Card
    Friend Flop3 As Card
    Friend Turn As Card
    Friend River As Card
    Friend NewCardSuit As Suit
    Friend fRptViewer As frmRptViewer

End Module
