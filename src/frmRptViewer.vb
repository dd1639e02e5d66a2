''' <summary>
''' Shows the report that frmRptCreator built, in rvCrystal filling the form.
''' </summary>
Public Class frmRptViewer
    Inherits System.Windows.Forms.Form

    Friend WithEvents rvCrystal As CrystalDecisions.Windows.Forms.CrystalReportViewer

    ''' <summary>
    ''' ReportSource can be set only after construction, which creates rvCrystal.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rvCrystal = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.SuspendLayout()
        '
        'rvCrystal
        '
        Me.rvCrystal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rvCrystal.Name = "rvCrystal"
        '
        'frmRptViewer
        '
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.rvCrystal)
        Me.Name = "frmRptViewer"
        Me.Text = "CardShark2 Report"
        Me.ResumeLayout(False)
    End Sub

End Class
