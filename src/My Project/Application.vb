Namespace My

    ''' <summary>
    ''' The start: the registration prompt, then the main window with the Standard advisor.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            ' frmRegister's constructor shows the prompt itself unless registration is recorded.
            Dim Registration As New frmRegister
            Me.MainForm = New Main
        End Sub

    End Class

End Namespace
