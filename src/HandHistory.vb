Imports ADODB

''' <summary>
''' Records each finished hand in data\decisions.dat: tblHistory for the Standard advisor and
''' tblTourneyHistory for the Tourney advisor, with the columns the report formulas name.
''' </summary>
Module HandHistory

    ''' <summary>
    ''' Writes one row for the hand in the main window: date and time, outcome, position and
    ''' opponents before the flop, and the value and suit code of every card dealt. A Tourney row
    ''' also holds the stacks and bar values its handlers copy into Player(0).
    ''' </summary>
    Public Sub WriteToDatabase(ByVal Result As Hand.Outcome)
        Dim Advisor As Object = fTourney
        Dim Table As String = "tblTourneyHistory"
        Dim Cards() As Card = frmMain.HandCards()
        Dim Slots() As String = {"HC1", "HC2", "Flop1", "Flop2", "Flop3", "Turn", "River"}
        Dim Columns As New List(Of String)(New String() {"Date", "Outcome", "PlayerPosAtPreFlop", "NoPlayersAtPreFlop"})
        Dim Values As New List(Of Object)
        Dim i As Integer

        If frmMain.StandardMod Then
            Advisor = frmStd
            Table = "tblHistory"
        End If
        Dim User As cPlayer = Advisor.Player(0)
        ' After the flop the advisor has reset the position, so the one Add Cards kept is used.
        Dim Position As PlayerPosition = frmMain.NewHand.PreFlopPosition
        If frmMain.NewHand.HandStatus = Hand.Status.PreFlop Then Position = User.Position
        Values.AddRange(New Object() {Now, Result.ToString(), CInt(Position), Advisor.InitNoOpponents})
        For i = 0 To 6
            Columns.Add(Slots(i) & "Value")
            Columns.Add(Slots(i) & "Suit")
            If IsNothing(Cards(i)) Then
                Values.AddRange(New Object() {DBNull.Value, DBNull.Value})
            Else
                Values.AddRange(New Object() {Cards(i).Value, CStr(CInt(Cards(i).Suit))})
            End If
        Next
        If Not frmMain.StandardMod Then
            Columns.AddRange(New String() {"MyChips", "OppChips", "TblAggression", "PlayerAggression"})
            Values.AddRange(New Object() {User.MyChips, User.OppChips, User.TblAggression, User.PlayerAggression})
        End If

        Dim History As New Connection
        Dim Insert As New Command
        History.Open("Driver=SQLite3 ODBC Driver;Database=" & Application.StartupPath & "\data\decisions.dat")
        Insert.ActiveConnection = History
        Insert.CommandText = "INSERT INTO " & Table & " (" & String.Join(", ", Columns.ToArray()) & _
            ") VALUES (" & String.Join(", ", Columns.ConvertAll(Function(Column) "?").ToArray()) & ")"
        Insert.Execute(, Values.ToArray())
        History.Close()
    End Sub

End Module
