' Stand-in for RegisterCS2.exe, the registration helper that frmRegister's Register Now starts. A
' registration program is not rebuilt here: this one only says what it stands in for.
Module RegisterCS2

    Sub Main()
        Console.WriteLine("RegisterCS2 stand-in: the CardShark2 registration helper is not part of this build.")
    End Sub

End Module
