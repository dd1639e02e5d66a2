Imports Microsoft.Win32

Public Class StartTests

    ''' <summary>
    ''' CreateSubKey opens the key or creates it if it is missing, so the value deletes below work
    ''' even on a first run.
    ''' </summary>
    Private Shared Function Settings() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey("SOFTWARE\New Millenium\CardShark2\Settings")
    End Function

    <Fact>
    Public Sub FirstRunPromptsThenRegisterLaterOpensTheStandardAdvisorDocked()
        Dim Prompted, Docked As Boolean
        ' Application.Run blocks this thread, so a 100 ms timer drives the run from inside its
        ' message loop. It answers the registration prompt with "later", and once the main form is
        ' open it records the docked state and closes that form so Run can return.
        Dim Steps As New Timer With {.Interval = 100}
        ' Passing False makes a missing value no error.
        Settings().DeleteValue("Registered", False)
        AddHandler Steps.Tick, Sub()
                                   For Each Open As Form In Application.OpenForms
                                       If TypeOf Open Is frmRegister Then
                                           Prompted = True
                                           CType(Open, frmRegister).btnRegLater.PerformClick()
                                           Exit Sub
                                       ElseIf TypeOf Open Is Main Then
                                           Steps.Stop()
                                           ' Docked means the standard advisor is shown, owned by
                                           ' the main form and placed 294 pixels below its top.
                                           Docked = frmMain Is Open And frmMain.StandardMod And frmStd.Visible And _
                                               frmStd.Owner Is Open And frmStd.Top = Open.Top + 294
                                           Open.Close()
                                           Exit Sub
                                       End If
                                   Next
                               End Sub
        Steps.Start()

        CardShark2.My.MyProject.Application.Run(New String() {})

        Assert.True(Prompted)
        Assert.True(Docked)
        ' Choosing "later" leaves no Registered value behind.
        Assert.Null(Settings().GetValue("Registered"))
    End Sub

    <Fact>
    Public Sub RegisterNowRecordsTheFlagAndTheNextStartSkipsThePrompt()
        Settings().DeleteValue("Registered", False)

        ' Building a frmRegister brings up the registration dialog while the flag is unset. After
        ' "Register now" stores "true", a second build brings up none, and AnswerDialog returns
        ' Nothing.
        Dim Title As String = AnswerDialog(Sub()
                                               Dim Prompt As New frmRegister
                                           End Sub, Sub(Prompt) CType(Prompt, frmRegister).btnRegNow.PerformClick())
        Dim NextTitle As String = AnswerDialog(Sub()
                                                   Dim Prompt As New frmRegister
                                               End Sub, Sub(Prompt) Prompt.Close())

        Assert.Equal("CardShark2 Regstration", Title)
        Assert.Equal("true", Settings().GetValue("Registered"))
        Assert.Null(NextTitle)
        ' The flag is removed again so later tests see a first run.
        Settings().DeleteValue("Registered", False)
    End Sub

End Class
