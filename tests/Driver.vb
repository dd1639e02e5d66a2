Imports System.Reflection
Imports Mono.Data.Sqlite

''' <summary>
''' Drives the program as its user does: opens the main window as the start does, types keys,
''' answers the dialogs it opens and reads back the hand history it writes.
''' </summary>
Friend Module Driver

    ''' <summary>
    ''' Opens the main window, which docks the Standard advisor under it.
    ''' </summary>
    Function StartMain() As Main
        fTourney = Nothing
        fRptCreator = Nothing
        Dim Window As New Main
        Window.Show()
        Return Window
    End Function

    ''' <summary>
    ''' Raises a protected event method of a control, such as OnKeyPress or OnGotFocus.
    ''' </summary>
    Sub Raise(ByVal Target As Control, ByVal EventMethod As String, ByVal Args As EventArgs)
        Dim Method As MethodInfo = Target.GetType().GetMethod(EventMethod, BindingFlags.Instance Or BindingFlags.NonPublic, _
            Nothing, New Type() {Args.GetType()}, Nothing)
        Method.Invoke(Target, New Object() {Args})
    End Sub

    Sub TypeKeys(ByVal Target As Form, ByVal Keys As String)
        For Each Key As Char In Keys
            Raise(Target, "OnKeyPress", New KeyPressEventArgs(Key))
        Next
    End Sub

    ''' <summary>
    ''' Types the cards into the main window and commits them with Add Cards.
    ''' </summary>
    Sub AddCards(ByVal Cards As String)
        TypeKeys(frmMain, Cards)
        frmMain.btnAddCards.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs Work and hands the first modal window it opens to Reply; returns that window's title.
    ''' </summary>
    Function AnswerDialog(ByVal Work As Action, ByVal Reply As Action(Of Form)) As String
        Dim Title As String = Nothing
        Dim Watch As New Timer With {.Interval = 50}
        AddHandler Watch.Tick, Sub()
                                   For Each Open As Form In Application.OpenForms
                                       If Open.Modal Then
                                           Watch.Stop()
                                           Title = Open.Text
                                           Reply(Open)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Watch.Start()
        Work()
        Watch.Dispose()
        Return Title
    End Function

    ''' <summary>
    ''' The rows of a history table, oldest first, each a column name to value map.
    ''' </summary>
    Function HistoryRows(ByVal Table As String) As List(Of Dictionary(Of String, Object))
        Dim Rows As New List(Of Dictionary(Of String, Object))
        Using History As New SqliteConnection("Data Source=" & Application.StartupPath & "/data/decisions.dat")
            History.Open()
            Using Query As SqliteCommand = History.CreateCommand()
                Query.CommandText = "SELECT * FROM " & Table & " ORDER BY ID"
                Using Reader As SqliteDataReader = Query.ExecuteReader()
                    While Reader.Read()
                        Dim Row As New Dictionary(Of String, Object)
                        For i As Integer = 0 To Reader.FieldCount - 1
                            Row(Reader.GetName(i)) = Reader.GetValue(i)
                        Next
                        Rows.Add(Row)
                    End While
                End Using
            End Using
        End Using
        Return Rows
    End Function

End Module

''' <summary>
''' A test that runs with the main window open and closes it, and every window it opened, after.
''' </summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    Protected ReadOnly Window As Main = StartMain()

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not IsNothing(fRptCreator) Then fRptCreator.Close()
        If Not IsNothing(fRptViewer) Then fRptViewer.Close()
        Window.Close()
    End Sub

End Class
