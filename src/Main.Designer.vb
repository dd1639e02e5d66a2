Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblCards As System.Windows.Forms.Label
    Friend WithEvents btnAddCards As System.Windows.Forms.Button
    Friend WithEvents btnMode As System.Windows.Forms.Button
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWinPercent As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAdjWinPercent As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTourneyWP As System.Windows.Forms.Label
    Friend WithEvents lblAnalyzing As System.Windows.Forms.Label
    Friend WithEvents lblDecision As System.Windows.Forms.Label
    Friend WithEvents lblErrorInfo As System.Windows.Forms.Label
    Friend WithEvents tmrErrorMessage As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblHelp = New System.Windows.Forms.Label
        Me.lblCards = New System.Windows.Forms.Label
        Me.btnAddCards = New System.Windows.Forms.Button
        Me.btnMode = New System.Windows.Forms.Button
        Me.btnReports = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblWinPercent = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblAdjWinPercent = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTourneyWP = New System.Windows.Forms.Label
        Me.lblAnalyzing = New System.Windows.Forms.Label
        Me.lblDecision = New System.Windows.Forms.Label
        Me.lblErrorInfo = New System.Windows.Forms.Label
        Me.tmrErrorMessage = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Location = New System.Drawing.Point(8, 8)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(317, 16)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "Type each card: rank A K Q J T 9-2, then suit S H D C"
        '
        'lblCards
        '
        Me.lblCards.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCards.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCards.Location = New System.Drawing.Point(8, 28)
        Me.lblCards.Name = "lblCards"
        Me.lblCards.Size = New System.Drawing.Size(317, 30)
        Me.lblCards.TabIndex = 1
        Me.lblCards.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddCards
        '
        Me.btnAddCards.Enabled = False
        Me.btnAddCards.Location = New System.Drawing.Point(8, 64)
        Me.btnAddCards.Name = "btnAddCards"
        Me.btnAddCards.Size = New System.Drawing.Size(100, 24)
        Me.btnAddCards.TabIndex = 2
        Me.btnAddCards.Text = "Add Cards"
        '
        'btnMode
        '
        Me.btnMode.Location = New System.Drawing.Point(116, 64)
        Me.btnMode.Name = "btnMode"
        Me.btnMode.Size = New System.Drawing.Size(100, 24)
        Me.btnMode.TabIndex = 3
        Me.btnMode.Text = "Tourney Mode"
        '
        'btnReports
        '
        Me.btnReports.Location = New System.Drawing.Point(224, 64)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(101, 24)
        Me.btnReports.TabIndex = 4
        Me.btnReports.Text = "Reports"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Win %:"
        '
        'lblWinPercent
        '
        Me.lblWinPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWinPercent.Location = New System.Drawing.Point(100, 100)
        Me.lblWinPercent.Name = "lblWinPercent"
        Me.lblWinPercent.Size = New System.Drawing.Size(65, 20)
        Me.lblWinPercent.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(170, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Adj. Win %:"
        '
        'lblAdjWinPercent
        '
        Me.lblAdjWinPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjWinPercent.Location = New System.Drawing.Point(255, 100)
        Me.lblAdjWinPercent.Name = "lblAdjWinPercent"
        Me.lblAdjWinPercent.Size = New System.Drawing.Size(70, 20)
        Me.lblAdjWinPercent.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Tourney Win %:"
        '
        'lblTourneyWP
        '
        Me.lblTourneyWP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTourneyWP.Location = New System.Drawing.Point(100, 124)
        Me.lblTourneyWP.Name = "lblTourneyWP"
        Me.lblTourneyWP.Size = New System.Drawing.Size(65, 20)
        Me.lblTourneyWP.TabIndex = 10
        '
        'lblAnalyzing
        '
        Me.lblAnalyzing.ForeColor = System.Drawing.Color.Firebrick
        Me.lblAnalyzing.Location = New System.Drawing.Point(170, 124)
        Me.lblAnalyzing.Name = "lblAnalyzing"
        Me.lblAnalyzing.Size = New System.Drawing.Size(155, 20)
        Me.lblAnalyzing.TabIndex = 11
        Me.lblAnalyzing.Text = "Analyzing..."
        Me.lblAnalyzing.Visible = False
        '
        'lblDecision
        '
        Me.lblDecision.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecision.ForeColor = System.Drawing.Color.Firebrick
        Me.lblDecision.Location = New System.Drawing.Point(8, 150)
        Me.lblDecision.Name = "lblDecision"
        Me.lblDecision.Size = New System.Drawing.Size(317, 40)
        Me.lblDecision.TabIndex = 12
        Me.lblDecision.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblErrorInfo
        '
        Me.lblErrorInfo.ForeColor = System.Drawing.Color.Red
        Me.lblErrorInfo.Location = New System.Drawing.Point(8, 196)
        Me.lblErrorInfo.Name = "lblErrorInfo"
        Me.lblErrorInfo.Size = New System.Drawing.Size(317, 20)
        Me.lblErrorInfo.TabIndex = 13
        '
        'tmrErrorMessage
        '
        Me.tmrErrorMessage.Interval = 3000
        '
        'Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(333, 680)
        Me.Controls.Add(Me.lblErrorInfo)
        Me.Controls.Add(Me.lblDecision)
        Me.Controls.Add(Me.lblAnalyzing)
        Me.Controls.Add(Me.lblTourneyWP)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblAdjWinPercent)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblWinPercent)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnReports)
        Me.Controls.Add(Me.btnMode)
        Me.Controls.Add(Me.btnAddCards)
        Me.Controls.Add(Me.lblCards)
        Me.Controls.Add(Me.lblHelp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(40, 10)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CardShark2"
        Me.ResumeLayout(False)

    End Sub

End Class
