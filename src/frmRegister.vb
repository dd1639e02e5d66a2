' Shows a registration prompt unless a per-user flag under HKEY_CURRENT_USER marks the program as
' registered. The constructor reads the flag and either closes the form or shows it modally.
' Choosing to register now writes the flag and starts a separate registration program. Choosing
' later only closes the form.
Imports Microsoft.Win32
Imports System.Windows.Forms.Application
Public Class frmRegister

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim RegSettingsKey As RegistryKey
        Dim RegInfoKey As RegistryKey
        Dim RegProgInfoKey As RegistryKey
        Dim RegRegistrationKey As RegistryKey
        Dim RegKey As RegistryKey
        '' Open the CardShark2 Registry folder
        RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
        ' CreateSubKey opens each level if it already exists or creates it, so this chain also
        ' works on first run.
        RegInfoKey = RegKey.CreateSubKey("New Millenium")
        RegProgInfoKey = RegInfoKey.CreateSubKey("CardShark2")
        RegSettingsKey = RegProgInfoKey.CreateSubKey("Settings")
        RegRegistrationKey = RegSettingsKey.CreateSubKey("Registered")

        ' The flag is read from the Settings key itself, not from the Registered subkey. Only the
        ' exact string "true" skips the dialog.
        If RegSettingsKey.GetValue("Registered") = "true" Then
            CloseMe()
        Else
            ' ShowDialog blocks until a button closes the form, so the keys below stay open until
            ' then.
            Me.ShowDialog()
        End If
        RegRegistrationKey.Close()
        RegSettingsKey.Close()
        RegProgInfoKey.Close()
        RegInfoKey.Close()
        RegKey.Close()
    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub CloseMe()
        Me.Close()
    End Sub

    Private Sub btnRegNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegNow.Click
        ' Start the registration program and exit this form

        Dim RegSettingsKey As RegistryKey
        Dim RegInfoKey As RegistryKey
        Dim RegProgInfoKey As RegistryKey
        Dim RegRegistrationKey As RegistryKey
        Dim PID As Integer
        Dim RegKey As RegistryKey
        ' Open the CardShark2 Registry folder
        RegKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
        RegInfoKey = RegKey.CreateSubKey("New Millenium")
        RegProgInfoKey = RegInfoKey.CreateSubKey("CardShark2")
        RegSettingsKey = RegProgInfoKey.CreateSubKey("Settings")
        RegRegistrationKey = RegSettingsKey.CreateSubKey("Registered")

        ' The flag is written before the registration program starts, so later launches skip this
        ' prompt.
        RegSettingsKey.SetValue("Registered", "true")
        RegRegistrationKey.Close()
        RegSettingsKey.Close()
        RegProgInfoKey.Close()
        RegInfoKey.Close()
        RegKey.Close()

        ' Shell starts the program hidden from the application folder and returns without waiting
        ' for it.
        PID = Shell(StartupPath & "\RegisterCS2.exe", AppWinStyle.Hide)

        CloseMe()

    End Sub

    Private Sub btnRegLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegLater.Click
        ' The flag is left unchanged, so the prompt appears again on the next launch.
        Me.Close()
    End Sub
End Class
