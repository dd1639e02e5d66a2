' Stand-in for ADODB, the ActiveX Data Objects COM library, which no registry here serves. It
' holds only the members WriteToDatabase calls and hands the work on to SQLite through
' Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace Global.ADODB

    Public Class Connection

        Friend Database As SqliteConnection

        ''' <summary>
        ''' Opens the SQLite file that the Database part of the connection string names.
        ''' </summary>
        Public Sub Open(ByVal ConnectionString As String)
            Dim Parts As New System.Data.Common.DbConnectionStringBuilder
            Parts.ConnectionString = ConnectionString
            Database = New SqliteConnection("Data Source=" & _
                CStr(Parts("Database")).Replace("\"c, IO.Path.DirectorySeparatorChar))
            Database.Open()
        End Sub

        Public Sub Close()
            Database.Close()
        End Sub

    End Class

    Public Class Command

        Public ActiveConnection As Connection
        Public CommandText As String

        ''' <summary>
        ''' Runs CommandText with the values of Parameters bound to its ? marks in order.
        ''' </summary>
        Public Sub Execute(Optional ByRef RecordsAffected As Object = Nothing, _
        Optional ByRef Parameters As Object = Nothing)
            Using Sql As SqliteCommand = ActiveConnection.Database.CreateCommand()
                Sql.CommandText = CommandText
                For Each Value As Object In Parameters
                    Sql.Parameters.Add(New SqliteParameter With {.Value = Value})
                Next
                RecordsAffected = Sql.ExecuteNonQuery()
            End Using
        End Sub

    End Class

End Namespace
