Partial Public Class frmTourney
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTourney))
        Me.pan4 = New System.Windows.Forms.Panel
        Me.btnRollup4 = New System.Windows.Forms.Button
        Me.txtPotOdds = New System.Windows.Forms.TextBox
        Me.txtWinOdds = New System.Windows.Forms.TextBox
        Me.panTablePlay = New System.Windows.Forms.Panel
        Me.lblTPUp = New System.Windows.Forms.Label
        Me.lblTPDown = New System.Windows.Forms.Label
        Me.panAggBar = New System.Windows.Forms.Panel
        Me.lblAggUp = New System.Windows.Forms.Label
        Me.lblAggDown = New System.Windows.Forms.Label
        Me.barTablePlay = New System.Windows.Forms.TrackBar
        Me.barAggBar = New System.Windows.Forms.TrackBar
        Me.panTopButtons = New System.Windows.Forms.Panel
        Me.btnFolded = New System.Windows.Forms.Button
        Me.btnLost = New System.Windows.Forms.Button
        Me.btnWon = New System.Windows.Forms.Button
        Me.panActiveBettors = New System.Windows.Forms.Panel
        Me.btnActiveOpps9 = New System.Windows.Forms.Button
        Me.btnActiveOpps8 = New System.Windows.Forms.Button
        Me.btnActiveOpps7 = New System.Windows.Forms.Button
        Me.btnActiveOpps6 = New System.Windows.Forms.Button
        Me.btnActiveOpps5 = New System.Windows.Forms.Button
        Me.btnActiveOpps4 = New System.Windows.Forms.Button
        Me.btnActiveOpps3 = New System.Windows.Forms.Button
        Me.btnActiveOpps2 = New System.Windows.Forms.Button
        Me.btnActiveOpps1 = New System.Windows.Forms.Button
        Me.pan1 = New System.Windows.Forms.Panel
        Me.btnRollup1 = New System.Windows.Forms.Button
        Me.btnLimpers1 = New System.Windows.Forms.Button
        Me.btnLimpers0 = New System.Windows.Forms.Button
        Me.btnLimpers4 = New System.Windows.Forms.Button
        Me.btnLimpers3 = New System.Windows.Forms.Button
        Me.btnLimpers2 = New System.Windows.Forms.Button
        Me.btnRaisers1 = New System.Windows.Forms.Button
        Me.btnRaisers0 = New System.Windows.Forms.Button
        Me.btnRaisers4 = New System.Windows.Forms.Button
        Me.btnRaisers3 = New System.Windows.Forms.Button
        Me.btnRaisers2 = New System.Windows.Forms.Button
        Me.btnYet2Bet9 = New System.Windows.Forms.Button
        Me.btnYet2Bet8 = New System.Windows.Forms.Button
        Me.btnYet2Bet7 = New System.Windows.Forms.Button
        Me.btnYet2Bet6 = New System.Windows.Forms.Button
        Me.btnYet2Bet5 = New System.Windows.Forms.Button
        Me.btnYet2Bet1 = New System.Windows.Forms.Button
        Me.btnYet2Bet0 = New System.Windows.Forms.Button
        Me.btnYet2Bet4 = New System.Windows.Forms.Button
        Me.btnYet2Bet3 = New System.Windows.Forms.Button
        Me.btnYet2Bet2 = New System.Windows.Forms.Button
        Me.pan2 = New System.Windows.Forms.Panel
        Me.cmbMaxOppChips = New System.Windows.Forms.ComboBox
        Me.cmbMyChips = New System.Windows.Forms.ComboBox
        Me.btnRollup2 = New System.Windows.Forms.Button
        Me.pan3 = New System.Windows.Forms.Panel
        Me.btnRollup3 = New System.Windows.Forms.Button
        Me.cmbBlinds = New System.Windows.Forms.ComboBox
        Me.pan5 = New System.Windows.Forms.Panel
        Me.btnRollup5 = New System.Windows.Forms.Button
        Me.picStd = New System.Windows.Forms.PictureBox
        Me.panYet2Bet = New System.Windows.Forms.Panel
        Me.pan4.SuspendLayout()
        Me.panTablePlay.SuspendLayout()
        Me.panAggBar.SuspendLayout()
        CType(Me.barTablePlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barAggBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.pan3.SuspendLayout()
        Me.pan5.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan4
        '
        Me.pan4.BackColor = System.Drawing.Color.Transparent
        Me.pan4.BackgroundImage = CType(resources.GetObject("pan4.BackgroundImage"), System.Drawing.Image)
        Me.pan4.CausesValidation = False
        Me.pan4.Controls.Add(Me.btnRollup4)
        Me.pan4.Controls.Add(Me.txtPotOdds)
        Me.pan4.Controls.Add(Me.txtWinOdds)
        Me.pan4.Controls.Add(Me.panTablePlay)
        Me.pan4.Controls.Add(Me.panAggBar)
        Me.pan4.Location = New System.Drawing.Point(0, 302)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(334, 54)
        Me.pan4.TabIndex = 10010
        '
        'btnRollup4
        '
        Me.btnRollup4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRollup4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRollup4.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnRollup4.Location = New System.Drawing.Point(303, 1)
        Me.btnRollup4.Name = "btnRollup4"
        Me.btnRollup4.Size = New System.Drawing.Size(20, 17)
        Me.btnRollup4.TabIndex = 10000
        Me.btnRollup4.TabStop = False
        Me.btnRollup4.Text = "^"
        Me.btnRollup4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'txtPotOdds
        '
        Me.txtPotOdds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPotOdds.Location = New System.Drawing.Point(234, 17)
        Me.txtPotOdds.Name = "txtPotOdds"
        Me.txtPotOdds.Size = New System.Drawing.Size(32, 20)
        Me.txtPotOdds.TabIndex = 10008
        Me.txtPotOdds.TabStop = False
        Me.txtPotOdds.Text = ""
        Me.txtPotOdds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWinOdds
        '
        Me.txtWinOdds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWinOdds.Location = New System.Drawing.Point(106, 17)
        Me.txtWinOdds.Name = "txtWinOdds"
        Me.txtWinOdds.Size = New System.Drawing.Size(32, 20)
        Me.txtWinOdds.TabIndex = 10007
        Me.txtWinOdds.TabStop = False
        Me.txtWinOdds.Text = ""
        Me.txtWinOdds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtWinOdds.WordWrap = False
        '
        'panTablePlay
        '
        Me.panTablePlay.BackColor = System.Drawing.Color.Transparent
        Me.panTablePlay.Controls.Add(Me.lblTPUp)
        Me.panTablePlay.Controls.Add(Me.lblTPDown)
        Me.panTablePlay.Location = New System.Drawing.Point(26, 56)
        Me.panTablePlay.Name = "panTablePlay"
        Me.panTablePlay.Size = New System.Drawing.Size(120, 50)
        Me.panTablePlay.TabIndex = 0
        '
        'lblTPUp
        '
        Me.lblTPUp.BackColor = System.Drawing.Color.Black
        Me.lblTPUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTPUp.Location = New System.Drawing.Point(102, 26)
        Me.lblTPUp.Name = "lblTPUp"
        Me.lblTPUp.Size = New System.Drawing.Size(30, 15)
        Me.lblTPUp.TabIndex = 9
        Me.lblTPUp.Text = "-"
        Me.lblTPUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTPDown
        '
        Me.lblTPDown.BackColor = System.Drawing.Color.Black
        Me.lblTPDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTPDown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTPDown.Location = New System.Drawing.Point(4, 25)
        Me.lblTPDown.Name = "lblTPDown"
        Me.lblTPDown.Size = New System.Drawing.Size(30, 15)
        Me.lblTPDown.TabIndex = 0
        Me.lblTPDown.Text = "-"
        Me.lblTPDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panAggBar
        '
        Me.panAggBar.Controls.Add(Me.lblAggUp)
        Me.panAggBar.Controls.Add(Me.lblAggDown)
        Me.panAggBar.Location = New System.Drawing.Point(180, 56)
        Me.panAggBar.Name = "panAggBar"
        Me.panAggBar.Size = New System.Drawing.Size(120, 50)
        Me.panAggBar.TabIndex = 1
        '
        'lblAggUp
        '
        Me.lblAggUp.BackColor = System.Drawing.Color.Transparent
        Me.lblAggUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAggUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAggUp.Location = New System.Drawing.Point(92, 27)
        Me.lblAggUp.Name = "lblAggUp"
        Me.lblAggUp.Size = New System.Drawing.Size(30, 15)
        Me.lblAggUp.TabIndex = 9
        Me.lblAggUp.Text = "-"
        Me.lblAggUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAggDown
        '
        Me.lblAggDown.BackColor = System.Drawing.Color.Black
        Me.lblAggDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAggDown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAggDown.Location = New System.Drawing.Point(-4, 27)
        Me.lblAggDown.Name = "lblAggDown"
        Me.lblAggDown.Size = New System.Drawing.Size(30, 15)
        Me.lblAggDown.TabIndex = 0
        Me.lblAggDown.Text = "-"
        Me.lblAggDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'barTablePlay
        '
        Me.barTablePlay.AutoSize = False
        Me.barTablePlay.BackColor = System.Drawing.Color.Black
        Me.barTablePlay.LargeChange = 1
        Me.barTablePlay.Location = New System.Drawing.Point(48, 22)
        Me.barTablePlay.Maximum = 7
        Me.barTablePlay.Minimum = 1
        Me.barTablePlay.Name = "barTablePlay"
        Me.barTablePlay.Size = New System.Drawing.Size(86, 26)
        Me.barTablePlay.TabIndex = 0
        Me.barTablePlay.Value = 4
        '
        'barAggBar
        '
        Me.barAggBar.AutoSize = False
        Me.barAggBar.BackColor = System.Drawing.Color.Black
        Me.barAggBar.LargeChange = 1
        Me.barAggBar.Location = New System.Drawing.Point(195, 22)
        Me.barAggBar.Maximum = 7
        Me.barAggBar.Minimum = 1
        Me.barAggBar.Name = "barAggBar"
        Me.barAggBar.Size = New System.Drawing.Size(86, 26)
        Me.barAggBar.TabIndex = 1
        Me.barAggBar.Value = 4
        '
        'panTopButtons
        '
        Me.panTopButtons.BackColor = System.Drawing.Color.Transparent
        Me.panTopButtons.Location = New System.Drawing.Point(396, 6)
        Me.panTopButtons.Name = "panTopButtons"
        Me.panTopButtons.Size = New System.Drawing.Size(326, 32)
        Me.panTopButtons.TabIndex = 173
        '
        'btnFolded
        '
        Me.btnFolded.BackColor = System.Drawing.Color.Black
        Me.btnFolded.BackgroundImage = CType(resources.GetObject("btnFolded.BackgroundImage"), System.Drawing.Image)
        Me.btnFolded.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFolded.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFolded.Location = New System.Drawing.Point(132, 14)
        Me.btnFolded.Name = "btnFolded"
        Me.btnFolded.Size = New System.Drawing.Size(70, 22)
        Me.btnFolded.TabIndex = 24
        Me.btnFolded.TabStop = False
        Me.btnFolded.Text = "Folded"
        '
        'btnLost
        '
        Me.btnLost.BackColor = System.Drawing.Color.Black
        Me.btnLost.BackgroundImage = CType(resources.GetObject("btnLost.BackgroundImage"), System.Drawing.Image)
        Me.btnLost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLost.Location = New System.Drawing.Point(198, 14)
        Me.btnLost.Name = "btnLost"
        Me.btnLost.Size = New System.Drawing.Size(70, 22)
        Me.btnLost.TabIndex = 25
        Me.btnLost.TabStop = False
        Me.btnLost.Text = "Lost"
        '
        'btnWon
        '
        Me.btnWon.BackColor = System.Drawing.Color.Black
        Me.btnWon.BackgroundImage = CType(resources.GetObject("btnWon.BackgroundImage"), System.Drawing.Image)
        Me.btnWon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWon.Location = New System.Drawing.Point(65, 14)
        Me.btnWon.Name = "btnWon"
        Me.btnWon.Size = New System.Drawing.Size(70, 22)
        Me.btnWon.TabIndex = 23
        Me.btnWon.TabStop = False
        Me.btnWon.Text = "Won"
        '
        'panActiveBettors
        '
        Me.panActiveBettors.BackColor = System.Drawing.Color.Transparent
        Me.panActiveBettors.Location = New System.Drawing.Point(392, 64)
        Me.panActiveBettors.Name = "panActiveBettors"
        Me.panActiveBettors.Size = New System.Drawing.Size(324, 41)
        Me.panActiveBettors.TabIndex = 174
        '
        'btnActiveOpps9
        '
        Me.btnActiveOpps9.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps9.BackgroundImage = CType(resources.GetObject("btnActiveOpps9.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps9.Location = New System.Drawing.Point(250, 65)
        Me.btnActiveOpps9.Name = "btnActiveOpps9"
        Me.btnActiveOpps9.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps9.TabIndex = 8
        Me.btnActiveOpps9.Text = "9"
        '
        'btnActiveOpps8
        '
        Me.btnActiveOpps8.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps8.BackgroundImage = CType(resources.GetObject("btnActiveOpps8.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps8.Location = New System.Drawing.Point(225, 65)
        Me.btnActiveOpps8.Name = "btnActiveOpps8"
        Me.btnActiveOpps8.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps8.TabIndex = 7
        Me.btnActiveOpps8.Text = "8"
        '
        'btnActiveOpps7
        '
        Me.btnActiveOpps7.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps7.BackgroundImage = CType(resources.GetObject("btnActiveOpps7.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps7.Location = New System.Drawing.Point(200, 65)
        Me.btnActiveOpps7.Name = "btnActiveOpps7"
        Me.btnActiveOpps7.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps7.TabIndex = 6
        Me.btnActiveOpps7.Text = "7"
        '
        'btnActiveOpps6
        '
        Me.btnActiveOpps6.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps6.BackgroundImage = CType(resources.GetObject("btnActiveOpps6.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps6.Location = New System.Drawing.Point(175, 65)
        Me.btnActiveOpps6.Name = "btnActiveOpps6"
        Me.btnActiveOpps6.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps6.TabIndex = 5
        Me.btnActiveOpps6.Text = "6"
        '
        'btnActiveOpps5
        '
        Me.btnActiveOpps5.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps5.BackgroundImage = CType(resources.GetObject("btnActiveOpps5.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps5.Location = New System.Drawing.Point(150, 65)
        Me.btnActiveOpps5.Name = "btnActiveOpps5"
        Me.btnActiveOpps5.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps5.TabIndex = 4
        Me.btnActiveOpps5.Text = "5"
        '
        'btnActiveOpps4
        '
        Me.btnActiveOpps4.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps4.BackgroundImage = CType(resources.GetObject("btnActiveOpps4.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps4.Location = New System.Drawing.Point(125, 65)
        Me.btnActiveOpps4.Name = "btnActiveOpps4"
        Me.btnActiveOpps4.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps4.TabIndex = 3
        Me.btnActiveOpps4.Text = "4"
        '
        'btnActiveOpps3
        '
        Me.btnActiveOpps3.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps3.BackgroundImage = CType(resources.GetObject("btnActiveOpps3.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps3.Location = New System.Drawing.Point(100, 65)
        Me.btnActiveOpps3.Name = "btnActiveOpps3"
        Me.btnActiveOpps3.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps3.TabIndex = 2
        Me.btnActiveOpps3.Text = "3"
        '
        'btnActiveOpps2
        '
        Me.btnActiveOpps2.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps2.BackgroundImage = CType(resources.GetObject("btnActiveOpps2.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps2.Location = New System.Drawing.Point(75, 65)
        Me.btnActiveOpps2.Name = "btnActiveOpps2"
        Me.btnActiveOpps2.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps2.TabIndex = 1
        Me.btnActiveOpps2.Text = "2"
        '
        'btnActiveOpps1
        '
        Me.btnActiveOpps1.BackColor = System.Drawing.Color.Transparent
        Me.btnActiveOpps1.BackgroundImage = CType(resources.GetObject("btnActiveOpps1.BackgroundImage"), System.Drawing.Image)
        Me.btnActiveOpps1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActiveOpps1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActiveOpps1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActiveOpps1.Location = New System.Drawing.Point(50, 65)
        Me.btnActiveOpps1.Name = "btnActiveOpps1"
        Me.btnActiveOpps1.Size = New System.Drawing.Size(26, 22)
        Me.btnActiveOpps1.TabIndex = 0
        Me.btnActiveOpps1.Text = "1"
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.Transparent
        Me.pan1.BackgroundImage = CType(resources.GetObject("pan1.BackgroundImage"), System.Drawing.Image)
        Me.pan1.Controls.Add(Me.btnRollup1)
        Me.pan1.Controls.Add(Me.btnLimpers1)
        Me.pan1.Controls.Add(Me.btnLimpers0)
        Me.pan1.Controls.Add(Me.btnLimpers4)
        Me.pan1.Controls.Add(Me.btnLimpers3)
        Me.pan1.Controls.Add(Me.btnLimpers2)
        Me.pan1.Controls.Add(Me.btnRaisers1)
        Me.pan1.Controls.Add(Me.btnRaisers0)
        Me.pan1.Controls.Add(Me.btnRaisers4)
        Me.pan1.Controls.Add(Me.btnRaisers3)
        Me.pan1.Controls.Add(Me.btnRaisers2)
        Me.pan1.Location = New System.Drawing.Point(0, 140)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(334, 54)
        Me.pan1.TabIndex = 20
        Me.pan1.TabStop = True
        '
        'btnRollup1
        '
        Me.btnRollup1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRollup1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRollup1.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnRollup1.Location = New System.Drawing.Point(303, 2)
        Me.btnRollup1.Name = "btnRollup1"
        Me.btnRollup1.Size = New System.Drawing.Size(20, 17)
        Me.btnRollup1.TabIndex = 10005
        Me.btnRollup1.TabStop = False
        Me.btnRollup1.Text = "^"
        Me.btnRollup1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnLimpers1
        '
        Me.btnLimpers1.BackColor = System.Drawing.Color.Black
        Me.btnLimpers1.BackgroundImage = CType(resources.GetObject("btnLimpers1.BackgroundImage"), System.Drawing.Image)
        Me.btnLimpers1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpers1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpers1.Location = New System.Drawing.Point(58, 24)
        Me.btnLimpers1.Name = "btnLimpers1"
        Me.btnLimpers1.Size = New System.Drawing.Size(26, 22)
        Me.btnLimpers1.TabIndex = 1
        Me.btnLimpers1.Text = "1"
        '
        'btnLimpers0
        '
        Me.btnLimpers0.BackColor = System.Drawing.Color.Black
        Me.btnLimpers0.BackgroundImage = CType(resources.GetObject("btnLimpers0.BackgroundImage"), System.Drawing.Image)
        Me.btnLimpers0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpers0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpers0.Location = New System.Drawing.Point(33, 24)
        Me.btnLimpers0.Name = "btnLimpers0"
        Me.btnLimpers0.Size = New System.Drawing.Size(26, 22)
        Me.btnLimpers0.TabIndex = 0
        Me.btnLimpers0.Text = "0"
        '
        'btnLimpers4
        '
        Me.btnLimpers4.BackColor = System.Drawing.Color.Black
        Me.btnLimpers4.BackgroundImage = CType(resources.GetObject("btnLimpers4.BackgroundImage"), System.Drawing.Image)
        Me.btnLimpers4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpers4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpers4.Location = New System.Drawing.Point(133, 24)
        Me.btnLimpers4.Name = "btnLimpers4"
        Me.btnLimpers4.Size = New System.Drawing.Size(26, 22)
        Me.btnLimpers4.TabIndex = 4
        Me.btnLimpers4.Text = "4+"
        '
        'btnLimpers3
        '
        Me.btnLimpers3.BackColor = System.Drawing.Color.Black
        Me.btnLimpers3.BackgroundImage = CType(resources.GetObject("btnLimpers3.BackgroundImage"), System.Drawing.Image)
        Me.btnLimpers3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpers3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpers3.Location = New System.Drawing.Point(108, 24)
        Me.btnLimpers3.Name = "btnLimpers3"
        Me.btnLimpers3.Size = New System.Drawing.Size(26, 22)
        Me.btnLimpers3.TabIndex = 3
        Me.btnLimpers3.Text = "3"
        '
        'btnLimpers2
        '
        Me.btnLimpers2.BackColor = System.Drawing.Color.Black
        Me.btnLimpers2.BackgroundImage = CType(resources.GetObject("btnLimpers2.BackgroundImage"), System.Drawing.Image)
        Me.btnLimpers2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpers2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpers2.Location = New System.Drawing.Point(83, 24)
        Me.btnLimpers2.Name = "btnLimpers2"
        Me.btnLimpers2.Size = New System.Drawing.Size(26, 22)
        Me.btnLimpers2.TabIndex = 2
        Me.btnLimpers2.Text = "2"
        '
        'btnRaisers1
        '
        Me.btnRaisers1.BackColor = System.Drawing.Color.Black
        Me.btnRaisers1.BackgroundImage = CType(resources.GetObject("btnRaisers1.BackgroundImage"), System.Drawing.Image)
        Me.btnRaisers1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRaisers1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRaisers1.Location = New System.Drawing.Point(201, 24)
        Me.btnRaisers1.Name = "btnRaisers1"
        Me.btnRaisers1.Size = New System.Drawing.Size(26, 22)
        Me.btnRaisers1.TabIndex = 6
        Me.btnRaisers1.Text = "1"
        '
        'btnRaisers0
        '
        Me.btnRaisers0.BackColor = System.Drawing.Color.Black
        Me.btnRaisers0.BackgroundImage = CType(resources.GetObject("btnRaisers0.BackgroundImage"), System.Drawing.Image)
        Me.btnRaisers0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRaisers0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRaisers0.Location = New System.Drawing.Point(176, 24)
        Me.btnRaisers0.Name = "btnRaisers0"
        Me.btnRaisers0.Size = New System.Drawing.Size(26, 22)
        Me.btnRaisers0.TabIndex = 5
        Me.btnRaisers0.Text = "0"
        '
        'btnRaisers4
        '
        Me.btnRaisers4.BackColor = System.Drawing.Color.Black
        Me.btnRaisers4.BackgroundImage = CType(resources.GetObject("btnRaisers4.BackgroundImage"), System.Drawing.Image)
        Me.btnRaisers4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRaisers4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRaisers4.Location = New System.Drawing.Point(276, 24)
        Me.btnRaisers4.Name = "btnRaisers4"
        Me.btnRaisers4.Size = New System.Drawing.Size(26, 22)
        Me.btnRaisers4.TabIndex = 9
        Me.btnRaisers4.Text = "4+"
        '
        'btnRaisers3
        '
        Me.btnRaisers3.BackColor = System.Drawing.Color.Black
        Me.btnRaisers3.BackgroundImage = CType(resources.GetObject("btnRaisers3.BackgroundImage"), System.Drawing.Image)
        Me.btnRaisers3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRaisers3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRaisers3.Location = New System.Drawing.Point(251, 24)
        Me.btnRaisers3.Name = "btnRaisers3"
        Me.btnRaisers3.Size = New System.Drawing.Size(26, 22)
        Me.btnRaisers3.TabIndex = 8
        Me.btnRaisers3.Text = "3"
        '
        'btnRaisers2
        '
        Me.btnRaisers2.BackColor = System.Drawing.Color.Black
        Me.btnRaisers2.BackgroundImage = CType(resources.GetObject("btnRaisers2.BackgroundImage"), System.Drawing.Image)
        Me.btnRaisers2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRaisers2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRaisers2.Location = New System.Drawing.Point(226, 24)
        Me.btnRaisers2.Name = "btnRaisers2"
        Me.btnRaisers2.Size = New System.Drawing.Size(26, 22)
        Me.btnRaisers2.TabIndex = 7
        Me.btnRaisers2.Text = "2"
        '
        'btnYet2Bet9
        '
        Me.btnYet2Bet9.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet9.BackgroundImage = CType(resources.GetObject("btnYet2Bet9.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet9.Location = New System.Drawing.Point(259, 110)
        Me.btnYet2Bet9.Name = "btnYet2Bet9"
        Me.btnYet2Bet9.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet9.TabIndex = 18
        Me.btnYet2Bet9.Text = "9"
        '
        'btnYet2Bet8
        '
        Me.btnYet2Bet8.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet8.BackgroundImage = CType(resources.GetObject("btnYet2Bet8.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet8.Location = New System.Drawing.Point(234, 110)
        Me.btnYet2Bet8.Name = "btnYet2Bet8"
        Me.btnYet2Bet8.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet8.TabIndex = 17
        Me.btnYet2Bet8.Text = "8"
        '
        'btnYet2Bet7
        '
        Me.btnYet2Bet7.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet7.BackgroundImage = CType(resources.GetObject("btnYet2Bet7.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet7.Location = New System.Drawing.Point(209, 110)
        Me.btnYet2Bet7.Name = "btnYet2Bet7"
        Me.btnYet2Bet7.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet7.TabIndex = 16
        Me.btnYet2Bet7.Text = "7"
        '
        'btnYet2Bet6
        '
        Me.btnYet2Bet6.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet6.BackgroundImage = CType(resources.GetObject("btnYet2Bet6.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet6.Location = New System.Drawing.Point(184, 110)
        Me.btnYet2Bet6.Name = "btnYet2Bet6"
        Me.btnYet2Bet6.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet6.TabIndex = 15
        Me.btnYet2Bet6.Text = "6"
        '
        'btnYet2Bet5
        '
        Me.btnYet2Bet5.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet5.BackgroundImage = CType(resources.GetObject("btnYet2Bet5.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet5.Location = New System.Drawing.Point(162, 110)
        Me.btnYet2Bet5.Name = "btnYet2Bet5"
        Me.btnYet2Bet5.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet5.TabIndex = 14
        Me.btnYet2Bet5.Text = "5"
        '
        'btnYet2Bet1
        '
        Me.btnYet2Bet1.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet1.BackgroundImage = CType(resources.GetObject("btnYet2Bet1.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYet2Bet1.ForeColor = System.Drawing.Color.Black
        Me.btnYet2Bet1.Location = New System.Drawing.Point(64, 110)
        Me.btnYet2Bet1.Name = "btnYet2Bet1"
        Me.btnYet2Bet1.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet1.TabIndex = 10
        Me.btnYet2Bet1.Text = "1"
        '
        'btnYet2Bet0
        '
        Me.btnYet2Bet0.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet0.BackgroundImage = CType(resources.GetObject("btnYet2Bet0.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet0.Location = New System.Drawing.Point(39, 110)
        Me.btnYet2Bet0.Name = "btnYet2Bet0"
        Me.btnYet2Bet0.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet0.TabIndex = 9
        Me.btnYet2Bet0.Text = "0"
        '
        'btnYet2Bet4
        '
        Me.btnYet2Bet4.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet4.BackgroundImage = CType(resources.GetObject("btnYet2Bet4.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet4.Location = New System.Drawing.Point(137, 110)
        Me.btnYet2Bet4.Name = "btnYet2Bet4"
        Me.btnYet2Bet4.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet4.TabIndex = 13
        Me.btnYet2Bet4.Text = "4"
        '
        'btnYet2Bet3
        '
        Me.btnYet2Bet3.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet3.BackgroundImage = CType(resources.GetObject("btnYet2Bet3.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet3.Location = New System.Drawing.Point(114, 110)
        Me.btnYet2Bet3.Name = "btnYet2Bet3"
        Me.btnYet2Bet3.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet3.TabIndex = 12
        Me.btnYet2Bet3.Text = "3"
        '
        'btnYet2Bet2
        '
        Me.btnYet2Bet2.BackColor = System.Drawing.Color.Black
        Me.btnYet2Bet2.BackgroundImage = CType(resources.GetObject("btnYet2Bet2.BackgroundImage"), System.Drawing.Image)
        Me.btnYet2Bet2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnYet2Bet2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnYet2Bet2.Location = New System.Drawing.Point(89, 110)
        Me.btnYet2Bet2.Name = "btnYet2Bet2"
        Me.btnYet2Bet2.Size = New System.Drawing.Size(26, 22)
        Me.btnYet2Bet2.TabIndex = 11
        Me.btnYet2Bet2.Text = "2"
        '
        'pan2
        '
        Me.pan2.BackColor = System.Drawing.Color.Transparent
        Me.pan2.BackgroundImage = CType(resources.GetObject("pan2.BackgroundImage"), System.Drawing.Image)
        Me.pan2.Controls.Add(Me.cmbMaxOppChips)
        Me.pan2.Controls.Add(Me.cmbMyChips)
        Me.pan2.Controls.Add(Me.btnRollup2)
        Me.pan2.Location = New System.Drawing.Point(0, 194)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(334, 54)
        Me.pan2.TabIndex = 31
        Me.pan2.TabStop = True
        '
        'cmbMaxOppChips
        '
        Me.cmbMaxOppChips.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMaxOppChips.DropDownWidth = 100
        Me.cmbMaxOppChips.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMaxOppChips.Location = New System.Drawing.Point(184, 23)
        Me.cmbMaxOppChips.MaxDropDownItems = 12
        Me.cmbMaxOppChips.Name = "cmbMaxOppChips"
        Me.cmbMaxOppChips.Size = New System.Drawing.Size(84, 21)
        Me.cmbMaxOppChips.TabIndex = 1
        Me.cmbMaxOppChips.Text = "Opp Stack"
        '
        'cmbMyChips
        '
        Me.cmbMyChips.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbMyChips.DropDownWidth = 100
        Me.cmbMyChips.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMyChips.Location = New System.Drawing.Point(62, 23)
        Me.cmbMyChips.MaxDropDownItems = 12
        Me.cmbMyChips.Name = "cmbMyChips"
        Me.cmbMyChips.Size = New System.Drawing.Size(84, 21)
        Me.cmbMyChips.TabIndex = 0
        Me.cmbMyChips.Text = "My Stack"
        '
        'btnRollup2
        '
        Me.btnRollup2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRollup2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRollup2.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnRollup2.Location = New System.Drawing.Point(303, 1)
        Me.btnRollup2.Name = "btnRollup2"
        Me.btnRollup2.Size = New System.Drawing.Size(20, 17)
        Me.btnRollup2.TabIndex = 10003
        Me.btnRollup2.TabStop = False
        Me.btnRollup2.Text = "^"
        Me.btnRollup2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'pan3
        '
        Me.pan3.BackColor = System.Drawing.Color.Transparent
        Me.pan3.BackgroundImage = CType(resources.GetObject("pan3.BackgroundImage"), System.Drawing.Image)
        Me.pan3.Controls.Add(Me.btnRollup3)
        Me.pan3.Controls.Add(Me.cmbBlinds)
        Me.pan3.Location = New System.Drawing.Point(0, 248)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(334, 54)
        Me.pan3.TabIndex = 34
        Me.pan3.TabStop = True
        '
        'btnRollup3
        '
        Me.btnRollup3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRollup3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRollup3.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnRollup3.Location = New System.Drawing.Point(303, 1)
        Me.btnRollup3.Name = "btnRollup3"
        Me.btnRollup3.Size = New System.Drawing.Size(20, 17)
        Me.btnRollup3.TabIndex = 10002
        Me.btnRollup3.TabStop = False
        Me.btnRollup3.Text = "^"
        Me.btnRollup3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'cmbBlinds
        '
        Me.cmbBlinds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbBlinds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBlinds.Items.AddRange(New Object() {"$1 / $2", "$2 / $4", "$3 / $6", "$5 / $10", "$10 / $20", "$15 / $30", "$20 / $40", "$30 / $60", "$40 / $80", "$50 / $100", "$60 / $120", "$75 / $150", "$100 / $200", "$150 / $300", "$200 / $400", "$300 / $600", "$400 / $800", "$500 / $1,000", "$600 / $1,200", "$700 / $1,400", "$750 / $1,500", "$800 / $1,600", "$900 / $1,800", "$1,000 / $2,000", "$1,200 / $2,400", "$1,500 / $3,000", "$2,000 / $4,000", "$2,500 / $5,000", "$3,000 / $6,000", "$4,000 / $8,000", "$5,000 / $10,000", "$6,000 / $12,000", "$8,000 / $16,000", "$10,000 / $20,000"})
        Me.cmbBlinds.Location = New System.Drawing.Point(102, 23)
        Me.cmbBlinds.Name = "cmbBlinds"
        Me.cmbBlinds.Size = New System.Drawing.Size(129, 21)
        Me.cmbBlinds.TabIndex = 0
        Me.cmbBlinds.Text = "Blinds"
        '
        'pan5
        '
        Me.pan5.BackColor = System.Drawing.Color.Transparent
        Me.pan5.BackgroundImage = CType(resources.GetObject("pan5.BackgroundImage"), System.Drawing.Image)
        Me.pan5.Controls.Add(Me.barTablePlay)
        Me.pan5.Controls.Add(Me.btnRollup5)
        Me.pan5.Controls.Add(Me.barAggBar)
        Me.pan5.Location = New System.Drawing.Point(0, 356)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(334, 54)
        Me.pan5.TabIndex = 37
        Me.pan5.TabStop = True
        '
        'btnRollup5
        '
        Me.btnRollup5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRollup5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRollup5.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnRollup5.Location = New System.Drawing.Point(303, 1)
        Me.btnRollup5.Name = "btnRollup5"
        Me.btnRollup5.Size = New System.Drawing.Size(20, 17)
        Me.btnRollup5.TabIndex = 10001
        Me.btnRollup5.TabStop = False
        Me.btnRollup5.Text = "^"
        Me.btnRollup5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'picStd
        '
        Me.picStd.Image = CType(resources.GetObject("picStd.Image"), System.Drawing.Image)
        Me.picStd.Location = New System.Drawing.Point(0, 0)
        Me.picStd.Name = "picStd"
        Me.picStd.Size = New System.Drawing.Size(332, 434)
        Me.picStd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStd.TabIndex = 181
        Me.picStd.TabStop = False
        '
        'panYet2Bet
        '
        Me.panYet2Bet.BackColor = System.Drawing.Color.Transparent
        Me.panYet2Bet.Location = New System.Drawing.Point(394, 138)
        Me.panYet2Bet.Name = "panYet2Bet"
        Me.panYet2Bet.Size = New System.Drawing.Size(322, 38)
        Me.panYet2Bet.TabIndex = 177
        '
        'frmTourney
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(333, 414)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnYet2Bet9)
        Me.Controls.Add(Me.btnYet2Bet8)
        Me.Controls.Add(Me.btnYet2Bet7)
        Me.Controls.Add(Me.btnYet2Bet6)
        Me.Controls.Add(Me.btnYet2Bet5)
        Me.Controls.Add(Me.btnYet2Bet1)
        Me.Controls.Add(Me.btnYet2Bet0)
        Me.Controls.Add(Me.btnYet2Bet4)
        Me.Controls.Add(Me.btnYet2Bet3)
        Me.Controls.Add(Me.btnYet2Bet2)
        Me.Controls.Add(Me.pan3)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.panYet2Bet)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.panActiveBettors)
        Me.Controls.Add(Me.panTopButtons)
        Me.Controls.Add(Me.pan4)
        Me.Controls.Add(Me.pan5)
        Me.Controls.Add(Me.btnLost)
        Me.Controls.Add(Me.btnWon)
        Me.Controls.Add(Me.btnFolded)
        Me.Controls.Add(Me.btnActiveOpps9)
        Me.Controls.Add(Me.btnActiveOpps8)
        Me.Controls.Add(Me.btnActiveOpps7)
        Me.Controls.Add(Me.btnActiveOpps6)
        Me.Controls.Add(Me.btnActiveOpps5)
        Me.Controls.Add(Me.btnActiveOpps4)
        Me.Controls.Add(Me.btnActiveOpps3)
        Me.Controls.Add(Me.btnActiveOpps2)
        Me.Controls.Add(Me.btnActiveOpps1)
        Me.Controls.Add(Me.picStd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTourney"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Standard Configuration"
        Me.pan4.ResumeLayout(False)
        Me.panTablePlay.ResumeLayout(False)
        Me.panAggBar.ResumeLayout(False)
        CType(Me.barTablePlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barAggBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
