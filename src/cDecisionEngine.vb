' Loads six tables of multiplying factors from settings.txt and turns win odds, pot odds or a key
' number into a betting action of type cPlayer.DecisionType. ReadSettingsFile fills the private
' arrays, and the read-only indexed properties expose them, so it must run before any property is
' read, or every factor reads 0. AdjdWinPercent multiplies a win percentage by factors the caller
' passes in. The first Decision overload reads shared hand state from frmMain.NewHand and seat 0
' of frmStd. The second reads the seat from fTourney and takes the raiser count as an argument.
Imports System.IO

Public Class cDecisionEngine
    ''' <summary>
    ''' Upper bound 5 gives six slots, but section 1 of the settings file fills only 0 to 4, so slot
    ''' 5 stays 0. The index is untyped and goes through CInt, which rounds to nearest with ties to
    ''' even, so PosAdj(2.5) reads slot 2. An index outside 0 to 5 throws IndexOutOfRangeException.
    ''' As the Default property, engine(3) is the same as engine.PosAdj(3).
    ''' </summary>
    Private mPosAdj(5) As Double
    Default Public ReadOnly Property PosAdj(ByVal x) As Double
        Get
            Return mPosAdj(CInt(x))
        End Get
    End Property

    ''' <summary>
    ''' Five slots, 0 to 4, all filled from section 2 of the settings file. The index is converted
    ''' the same way as in PosAdj.
    ''' </summary>
    Private mLimpers(4) As Double
    Public ReadOnly Property Limpers(ByVal X) As Double
        Get
            Return mLimpers(CInt(X))
        End Get
    End Property

    ''' <summary>
    ''' Filled from section 3 of the settings file, slots 0 to 4.
    ''' </summary>
    Private mRaisers(4) As Double
    Public ReadOnly Property Raisers(ByVal X) As Double
        Get
            Return mRaisers(CInt(X))
        End Get
    End Property

    ''' <summary>
    ''' Filled from section 4 of the settings file, slots 0 to 4.
    ''' </summary>
    Private mReRaisers(4) As Double
    Public ReadOnly Property ReRaisers(ByVal X) As Double
        Get
            Return mReRaisers(CInt(X))
        End Get
    End Property

    ''' <summary>
    ''' Eight slots, but section 5 fills only 1 to 7, so TblPlay(0) stays 0. Passing it to
    ''' AdjdWinPercent would make the result 0.
    ''' </summary>
    Private mTblPlay(7) As Double
    Public ReadOnly Property TblPlay(ByVal X) As Double
        Get
            Return mTblPlay(CInt(X))
        End Get
    End Property

    ''' <summary>
    ''' Same layout as mTblPlay: section 6 fills slots 1 to 7, and slot 0 stays 0.
    ''' </summary>
    Private mAggBar(7) As Double
    Public ReadOnly Property AggBar(ByVal X) As Double
        Get
            Return mAggBar(CInt(X))
        End Get
    End Property

    ''' <summary>
    ''' Reads the file line by line. A line starting with ";" is skipped. A line starting with 1 to
    ''' 6 opens a block whose lines each end in a four-character number, so "Early      0.95" gives
    ''' 0.95. A line starting with 7 stops reading. Any other first character is skipped like a
    ''' comment.
    ''' </summary>
    Public Sub ReadSettingsFile()
        Dim str As String
        Dim ch As String

        ' The file is opened before the Try, so if it is missing, the exception goes to the caller
        ' instead of the message box below.
        Dim rs As StreamReader = File.OpenText(Application.StartupPath & "\settings.txt")

        Try
            Do
                str = rs.ReadLine
                ' TrimEnd removes trailing spaces only, so the value must be the last four
                ' characters after those spaces. A trailing tab would stay and break the parse.
                str = str.TrimEnd(" ")
                ' A blank line makes Substring throw. At end of file ReadLine returns Nothing and
                ' TrimEnd throws. Both go to the Catch, so a line starting with 7 must come before
                ' either.
                ch = str.Substring(0, 1)
                ' Only the first character picks the branch; the rest of a header line still
                ' supplies its block's first value from its last four characters.
                If ch = ";" Then
                    'Comment do nothing
                ElseIf ch = "1" Then
                    'pos adjustments
                    mPosAdj(0) = CDbl(str.Substring(str.Length - 4, 4))
                    ' The lines after a header are read blindly, without checking their first
                    ' character. Block 1 is therefore exactly five consecutive lines, header
                    ' included, and a comment line placed inside it would be parsed as a value.
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mPosAdj(1) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mPosAdj(2) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mPosAdj(3) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mPosAdj(4) = CDbl(str.Substring(str.Length - 4, 4))
                ElseIf ch = "2" Then
                    'Limpers adjustments
                    mLimpers(0) = CDbl(str.Substring(str.Length - 4, 4))
                    ' Block 2 follows the same five-line pattern, filling mLimpers 0 to 4.
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mLimpers(1) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mLimpers(2) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mLimpers(3) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mLimpers(4) = CDbl(str.Substring(str.Length - 4, 4))
                ElseIf ch = "3" Then
                    'Raisers adjustments
                    mRaisers(0) = CDbl(str.Substring(str.Length - 4, 4))
                    ' Block 3 is five lines into mRaisers 0 to 4.
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mRaisers(1) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mRaisers(2) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mRaisers(3) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mRaisers(4) = CDbl(str.Substring(str.Length - 4, 4))
                ElseIf ch = "4" Then
                    'ReRaisers adjustments
                    mReRaisers(0) = CDbl(str.Substring(str.Length - 4, 4))
                    ' Block 4 is five lines into mReRaisers 0 to 4.
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mReRaisers(1) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mReRaisers(2) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mReRaisers(3) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mReRaisers(4) = CDbl(str.Substring(str.Length - 4, 4))
                ElseIf ch = "5" Then
                    'Table type adjustment
                    mTblPlay(1) = CDbl(str.Substring(str.Length - 4, 4))
                    ' Block 5 is seven lines: the header supplies slot 1 and six more lines supply
                    ' slots 2 to 7.
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mTblPlay(2) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mTblPlay(3) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mTblPlay(4) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mTblPlay(5) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mTblPlay(6) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mTblPlay(7) = CDbl(str.Substring(str.Length - 4, 4))
                ElseIf ch = "6" Then
                    'Aggressive bar adjustments
                    mAggBar(1) = CDbl(str.Substring(str.Length - 4, 4))
                    ' Block 6 has the same seven-line shape as block 5, filling mAggBar 1 to 7.
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mAggBar(2) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mAggBar(3) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mAggBar(4) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mAggBar(5) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mAggBar(6) = CDbl(str.Substring(str.Length - 4, 4))
                    str = rs.ReadLine
                    str = str.TrimEnd(" ")
                    mAggBar(7) = CDbl(str.Substring(str.Length - 4, 4))
                ElseIf ch = "7" Then
                    ' This is the normal way out of the loop. An empty line throws at Substring
                    ' before the Until test can see it.
                    Exit Do
                End If
            Loop Until str = ""

            ' The reader is closed here on success and in the Catch on failure, so the file is
            ' released on both paths.
            rs.Close()
        Catch ex As Exception
            ' Values parsed before the failing line stay in the arrays; later slots keep their
            ' earlier contents, 0 on a first load. The Sub returns normally, so the caller only
            ' learns of the failure through the message box.
            rs.Close()
            MsgBox("There was an error in reading the file settings.txt." & vbCrLf & _
            "You may need to re-install CardShark2", , "File error")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' No return type is declared, so the product comes back as an Object holding a Double. None of
    ''' the loaded tables are read here; every factor arrives as an argument.
    ''' </summary>
    Public Function AdjdWinPercent(ByVal WinPercent As Double, ByVal AdjPosition As Double, _
    ByVal AdjLimpers As Double, ByVal AdjRaisers As Double, ByVal AdjReRaisers As Double, _
    ByVal AdjTblPlay As Double, ByVal AdjAggBar As Double)
        ' Each factor scales the percentage, e.g. 0.30 × 1.10 × 0.90 × 1 × 1 × 1 × 1 = 0.297. Any
        ' factor of 0 makes the result 0.
        Return WinPercent * AdjPosition * AdjLimpers * AdjRaisers * AdjReRaisers * AdjTblPlay * AdjAggBar
    End Function

    ''' <summary>
    ''' Has two modes, chosen by PotOdds. Seat is computed first and used by both modes, and
    ''' ReRaise, Raise, CallBet, Fold and Check come back depending on the band.
    ''' </summary>
    Public Function Decision(ByVal WinOdds As Single, Optional ByVal PotOdds As Single = 0) As cPlayer.DecisionType
        'This function will decide on a decision to make based on the win odds, pot odds
        'and the position of the decision maker.
        ' After the flop the big blind is read as a late seat.
        Dim Seat As PlayerPosition = IIf(frmMain.NewHand.HandStatus > Hand.Status.PreFlop And _
            frmStd.Player(0).Position = PlayerPosition.BigBlind, PlayerPosition.Late, frmStd.Player(0).Position)
        ' PotOdds defaults to 0, so a call without it, or with zero or a negative value, takes the
        ' fixed table under Case Else.
        Select Case PotOdds
            Case Is > 0
                'We have numbers
                '2.75, 0.268 and 0.172 are used in a formula for betting
                Dim dec As Single = 2.75 - (0.268 * WinOdds) + (0.172 * PotOdds)
                Select Case Seat
                    ' Seats after the big blind, and the small blind, count as late.
                    Case Is > PlayerPosition.BigBlind, PlayerPosition.SmBlind 'Position is not early so play more hands
                        ' Bands run upward from Fold below 1.5, through CallBet and Raise, to
                        ' ReRaise above 3.5.
                        Select Case dec
                            Case Is > 3.5F
                                Return cPlayer.DecisionType.ReRaise
                            Case 2.5F To 3.499999F
                                Return cPlayer.DecisionType.Raise
                            Case 1.5F To 2.499999F
                                Return cPlayer.DecisionType.CallBet
                            Case Is < 1.5F
                                Return cPlayer.DecisionType.Fold
                        End Select
                    Case Else
                        ' Only the preflop big blind is decided here, and it never gets CallBet.
                        ' WinOdds 4 with PotOdds 3 gives dec 2.194, which checks in an unraised
                        ' pot and folds otherwise.
                        If frmMain.NewHand.HandStatus = Hand.Status.PreFlop And frmStd.Player(0).Position = PlayerPosition.BigBlind Then
                            Select Case dec
                                Case Is > 3.5F
                                    Return cPlayer.DecisionType.ReRaise
                                Case 2.5F To 3.499999F
                                    Return cPlayer.DecisionType.Raise
                                Case Is < 2.499999F
                                    ' Or evaluates both sides. Either the pot's raised flag or any
                                    ' counted raiser is enough to fold.
                                    If frmMain.NewHand.RaisedPot = True Or frmStd.Player(0).NoRaisers > 0 Then
                                        Return cPlayer.DecisionType.Fold
                                    Else
                                        Return cPlayer.DecisionType.Check
                                    End If
                            End Select
                        End If
                End Select
            Case Else
                ' decn starts at the enum's zero member, and a player count outside 1 to 9 leaves
                ' it there.
                Dim decn As cPlayer.DecisionType
                ' WinOdds are compared against ascending cutoffs, and the cutoffs grow with the
                ' player count. For example, WinOdds 2.5 is a Raise with 3 players (not below 1.9,
                ' below 2.72) but a ReRaise with 9 players (below 3.55).
                Select Case frmStd.Player(0).NoPlayers
                    'These numbers are the settings to use without a Pot Odds input for number of players at the table
                    Case 1
                        Select Case WinOdds
                            Case Is < 1.6F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 2.37F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 3.44F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                    Case 2
                        Select Case WinOdds
                            Case Is < 1.75F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 2.54F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 3.64F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                    Case 3
                        Select Case WinOdds
                            Case Is < 1.9F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 2.72F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 3.86F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                    Case 4
                        Select Case WinOdds
                            Case Is < 2.12F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 2.92F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 4.1F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                    Case 5
                        Select Case WinOdds
                            Case Is < 2.34F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 3.14F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 4.37F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                    Case 6
                        Select Case WinOdds
                            Case Is < 2.59F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 3.39F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 4.66F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                    Case 7
                        Select Case WinOdds
                            Case Is < 2.87F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 3.67F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 4.99F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                    Case 8
                        Select Case WinOdds
                            Case Is < 3.19F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 3.99F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 5.37F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                    Case 9
                        Select Case WinOdds
                            Case Is < 3.55F
                                decn = cPlayer.DecisionType.ReRaise
                            Case Is < 4.35F
                                decn = cPlayer.DecisionType.Raise
                            Case Is < 5.79F
                                decn = cPlayer.DecisionType.CallBet
                            Case Else
                                decn = cPlayer.DecisionType.Fold
                        End Select
                End Select
                ' Late seats call only into an unraised pot; CallBet turns into Fold once there is
                ' a raise. ReRaise, Raise and Fold pass through unchanged.
                Select Case Seat
                    Case Is > PlayerPosition.BigBlind, PlayerPosition.SmBlind
                        If decn = cPlayer.DecisionType.CallBet Then
                            If frmMain.NewHand.RaisedPot = True Or frmStd.Player(0).NoRaisers > 0 Then
                                Return cPlayer.DecisionType.Fold
                            Else
                                Return decn
                            End If
                        Else
                            Return decn
                        End If
                    Case Else
                        ' For the preflop big blind, Fold and CallBet both become Check when
                        ' nobody has raised, and Fold otherwise. Raise and ReRaise are returned as
                        ' they are.
                        If frmMain.NewHand.HandStatus = Hand.Status.PreFlop And frmStd.Player(0).Position = PlayerPosition.BigBlind Then
                            If decn = cPlayer.DecisionType.Fold Or decn = cPlayer.DecisionType.CallBet Then
                                If frmMain.NewHand.RaisedPot = True Or frmStd.Player(0).NoRaisers > 0 Then
                                    Return cPlayer.DecisionType.Fold
                                Else
                                    Return cPlayer.DecisionType.Check
                                End If
                            Else
                                Return decn
                            End If
                        End If
                End Select
        End Select
    End Function

    ''' <summary>
    ''' KeyNumber picks a tier, and each tier has its own win-percentage bar for going all in. Below
    ''' the bar, the big blind checks only when NoRaisers is below 1; every other case folds.
    ''' </summary>
    Public Function Decision(ByVal KeyNumber As Integer, ByVal WP As Double, ByVal NoRaisers As Integer) As cPlayer.DecisionType
        'This function will decide on a decision to make based on the key number, win percentage
        'and the position of the decision maker.
        Select Case KeyNumber
            ' The bars rise with the tier, from above 0.13 for keys 0 to 39 up to above 0.5 at 600
            ' and over. For example, key 120 with WP 0.2 clears 0.195 and goes AllIn, while WP
            ' 0.19 checks or folds.
            Case Is >= 600
                'This means we have a monster hand and we need to decide if to bet all our cash
                'OR wait for somebody else to bet first
                If WP > 0.5 Then   'Need to be right so go AllIn OR if draw to monster go AllIn
                    Return cPlayer.DecisionType.AllIn
                Else
                    ' The seat comes from fTourney rather than frmStd, and the raise test uses the
                    ' NoRaisers argument, not the player's stored count. And evaluates both sides.
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
            Case 400 To 599
                If WP > 0.31 Then   'Need to be right so go AllIn OR if draw to monster go AllIn
                    Return cPlayer.DecisionType.AllIn
                Else
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
            Case 200 To 399
                If WP > 0.26 Then   'We bet
                    Return cPlayer.DecisionType.AllIn
                Else
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
            Case 150 To 199
                If WP > 0.21 Then   'We bet
                    Return cPlayer.DecisionType.AllIn
                Else
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
            Case 100 To 149
                If WP > 0.195 Then   'We bet
                    Return cPlayer.DecisionType.AllIn
                Else
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
            Case 80 To 99
                If WP > 0.17 Then   'We bet
                    Return cPlayer.DecisionType.AllIn
                Else
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
            Case 60 To 79
                If WP > 0.16 Then   'We bet
                    Return cPlayer.DecisionType.AllIn
                Else
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
            Case 40 To 59
                If WP > 0.14 Then   'We bet
                    Return cPlayer.DecisionType.AllIn
                Else
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
            ' The lowest tier. A negative KeyNumber matches none of the Case ranges.
            Case 0 To 39
                If WP > 0.13 Then   'We bet
                    Return cPlayer.DecisionType.AllIn
                Else
                    If fTourney.Player(0).Position = PlayerPosition.BigBlind And NoRaisers < 1 Then
                        Return cPlayer.DecisionType.Check
                    Else
                        Return cPlayer.DecisionType.Fold
                    End If
                End If
        End Select
    End Function
End Class
