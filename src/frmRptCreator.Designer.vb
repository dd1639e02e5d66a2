Partial Class frmRptCreator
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
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panDates As System.Windows.Forms.Panel
    Friend WithEvents panMode As System.Windows.Forms.Panel
    Friend WithEvents panHoldCards As System.Windows.Forms.Panel
    Friend WithEvents panFlop As System.Windows.Forms.Panel
    Friend WithEvents panTurn As System.Windows.Forms.Panel
    Friend WithEvents panRiver As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtStartDate As System.Windows.Forms.TextBox
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    Friend WithEvents calReportDates As System.Windows.Forms.MonthCalendar
    Friend WithEvents btnCreateRpt As System.Windows.Forms.Button
    Friend WithEvents btnCancelRpt As System.Windows.Forms.Button
    Friend WithEvents radTourney As System.Windows.Forms.RadioButton
    Friend WithEvents radStd As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents radPosition As System.Windows.Forms.RadioButton
    Friend WithEvents radCards As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radNumOpps As System.Windows.Forms.RadioButton
    Friend WithEvents chkSuited As System.Windows.Forms.CheckBox
    Friend WithEvents comPosition As System.Windows.Forms.ComboBox
    Friend WithEvents comNumOpps As System.Windows.Forms.ComboBox
    Friend WithEvents comHC1Value As System.Windows.Forms.ComboBox
    Friend WithEvents comHC1Suit As System.Windows.Forms.ComboBox
    Friend WithEvents comHC2Value As System.Windows.Forms.ComboBox
    Friend WithEvents comHC2Suit As System.Windows.Forms.ComboBox
    Friend WithEvents comFlop1Suit As System.Windows.Forms.ComboBox
    Friend WithEvents comFlop1Value As System.Windows.Forms.ComboBox
    Friend WithEvents comFlop2Suit As System.Windows.Forms.ComboBox
    Friend WithEvents comFlop2Value As System.Windows.Forms.ComboBox
    Friend WithEvents comFlop3Suit As System.Windows.Forms.ComboBox
    Friend WithEvents comFlop3Value As System.Windows.Forms.ComboBox
    Friend WithEvents comTurnSuit As System.Windows.Forms.ComboBox
    Friend WithEvents comTurnValue As System.Windows.Forms.ComboBox
    Friend WithEvents comRiverSuit As System.Windows.Forms.ComboBox
    Friend WithEvents comRiverValue As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRptCreator))
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.comPosition = New System.Windows.Forms.ComboBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.radNumOpps = New System.Windows.Forms.RadioButton
        Me.radPosition = New System.Windows.Forms.RadioButton
        Me.radCards = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnCreateRpt = New System.Windows.Forms.Button
        Me.btnCancelRpt = New System.Windows.Forms.Button
        Me.panRiver = New System.Windows.Forms.Panel
        Me.comRiverSuit = New System.Windows.Forms.ComboBox
        Me.comRiverValue = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.panTurn = New System.Windows.Forms.Panel
        Me.comTurnSuit = New System.Windows.Forms.ComboBox
        Me.comTurnValue = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.panFlop = New System.Windows.Forms.Panel
        Me.comFlop3Suit = New System.Windows.Forms.ComboBox
        Me.comFlop3Value = New System.Windows.Forms.ComboBox
        Me.comFlop2Suit = New System.Windows.Forms.ComboBox
        Me.comFlop2Value = New System.Windows.Forms.ComboBox
        Me.comFlop1Suit = New System.Windows.Forms.ComboBox
        Me.comFlop1Value = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.panHoldCards = New System.Windows.Forms.Panel
        Me.comHC2Suit = New System.Windows.Forms.ComboBox
        Me.comHC2Value = New System.Windows.Forms.ComboBox
        Me.comHC1Suit = New System.Windows.Forms.ComboBox
        Me.comHC1Value = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkSuited = New System.Windows.Forms.CheckBox
        Me.panMode = New System.Windows.Forms.Panel
        Me.radTourney = New System.Windows.Forms.RadioButton
        Me.radStd = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.panDates = New System.Windows.Forms.Panel
        Me.txtEndDate = New System.Windows.Forms.TextBox
        Me.txtStartDate = New System.Windows.Forms.TextBox
        Me.calReportDates = New System.Windows.Forms.MonthCalendar
        Me.comNumOpps = New System.Windows.Forms.ComboBox
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panRiver.SuspendLayout()
        Me.panTurn.SuspendLayout()
        Me.panFlop.SuspendLayout()
        Me.panHoldCards.SuspendLayout()
        Me.panMode.SuspendLayout()
        Me.panDates.SuspendLayout()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(4, 8)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(144, 48)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(198, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(278, 33)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Custom Report  Generator"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.comPosition)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.panRiver)
        Me.Panel1.Controls.Add(Me.panTurn)
        Me.Panel1.Controls.Add(Me.panFlop)
        Me.Panel1.Controls.Add(Me.panHoldCards)
        Me.Panel1.Controls.Add(Me.panMode)
        Me.Panel1.Controls.Add(Me.panDates)
        Me.Panel1.Controls.Add(Me.comNumOpps)
        Me.Panel1.Location = New System.Drawing.Point(13, 77)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(491, 475)
        Me.Panel1.TabIndex = 0
        '
        'comPosition
        '
        Me.comPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comPosition.Items.AddRange(New Object() {"Position", "Small Blind", "Big Blind", "Early", "Middle", "Late"})
        Me.comPosition.Location = New System.Drawing.Point(86, 107)
        Me.comPosition.MaxDropDownItems = 6
        Me.comPosition.MaxLength = 10
        Me.comPosition.Name = "comPosition"
        Me.comPosition.Size = New System.Drawing.Size(99, 21)
        Me.comPosition.TabIndex = 8
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.radNumOpps)
        Me.Panel3.Controls.Add(Me.radPosition)
        Me.Panel3.Controls.Add(Me.radCards)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(12, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(223, 88)
        Me.Panel3.TabIndex = 0
        '
        'radNumOpps
        '
        Me.radNumOpps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radNumOpps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.radNumOpps.Location = New System.Drawing.Point(96, 62)
        Me.radNumOpps.Name = "radNumOpps"
        Me.radNumOpps.Size = New System.Drawing.Size(124, 18)
        Me.radNumOpps.TabIndex = 2
        Me.radNumOpps.Text = "by # Opponents"
        '
        'radPosition
        '
        Me.radPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPosition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.radPosition.Location = New System.Drawing.Point(96, 38)
        Me.radPosition.Name = "radPosition"
        Me.radPosition.Size = New System.Drawing.Size(102, 18)
        Me.radPosition.TabIndex = 1
        Me.radPosition.Text = "by Position"
        '
        'radCards
        '
        Me.radCards.Checked = True
        Me.radCards.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radCards.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.radCards.Location = New System.Drawing.Point(96, 15)
        Me.radCards.Name = "radCards"
        Me.radCards.Size = New System.Drawing.Size(88, 18)
        Me.radCards.TabIndex = 0
        Me.radCards.TabStop = True
        Me.radCards.Text = "by Cards"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(2, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Report Type"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.btnCreateRpt)
        Me.Panel2.Controls.Add(Me.btnCancelRpt)
        Me.Panel2.Location = New System.Drawing.Point(14, 407)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(223, 60)
        Me.Panel2.TabIndex = 10
        '
        'btnCreateRpt
        '
        Me.btnCreateRpt.BackgroundImage = CType(resources.GetObject("btnCreateRpt.BackgroundImage"), System.Drawing.Image)
        Me.btnCreateRpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreateRpt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateRpt.Location = New System.Drawing.Point(41, 16)
        Me.btnCreateRpt.Name = "btnCreateRpt"
        Me.btnCreateRpt.Size = New System.Drawing.Size(70, 22)
        Me.btnCreateRpt.TabIndex = 0
        Me.btnCreateRpt.Text = "Get Report"
        '
        'btnCancelRpt
        '
        Me.btnCancelRpt.BackgroundImage = CType(resources.GetObject("btnCancelRpt.BackgroundImage"), System.Drawing.Image)
        Me.btnCancelRpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelRpt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelRpt.Location = New System.Drawing.Point(110, 16)
        Me.btnCancelRpt.Name = "btnCancelRpt"
        Me.btnCancelRpt.Size = New System.Drawing.Size(70, 22)
        Me.btnCancelRpt.TabIndex = 1
        Me.btnCancelRpt.Text = "Close"
        '
        'panRiver
        '
        Me.panRiver.BackColor = System.Drawing.Color.Black
        Me.panRiver.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panRiver.Controls.Add(Me.comRiverSuit)
        Me.panRiver.Controls.Add(Me.comRiverValue)
        Me.panRiver.Controls.Add(Me.Label19)
        Me.panRiver.Controls.Add(Me.Label20)
        Me.panRiver.Controls.Add(Me.Label21)
        Me.panRiver.Location = New System.Drawing.Point(253, 407)
        Me.panRiver.Name = "panRiver"
        Me.panRiver.Size = New System.Drawing.Size(223, 60)
        Me.panRiver.TabIndex = 6
        '
        'comRiverSuit
        '
        Me.comRiverSuit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comRiverSuit.Items.AddRange(New Object() {"Any", "S", "H", "D", "C"})
        Me.comRiverSuit.Location = New System.Drawing.Point(156, 26)
        Me.comRiverSuit.MaxDropDownItems = 14
        Me.comRiverSuit.Name = "comRiverSuit"
        Me.comRiverSuit.Size = New System.Drawing.Size(50, 21)
        Me.comRiverSuit.TabIndex = 1
        '
        'comRiverValue
        '
        Me.comRiverValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comRiverValue.Items.AddRange(New Object() {"Any", "A", "K", "Q", "J", "10", "9", "8", "7", "6", "5", "4", "3", "2"})
        Me.comRiverValue.Location = New System.Drawing.Point(100, 26)
        Me.comRiverValue.MaxDropDownItems = 14
        Me.comRiverValue.Name = "comRiverValue"
        Me.comRiverValue.Size = New System.Drawing.Size(50, 21)
        Me.comRiverValue.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(165, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 14)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "Suit"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(108, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 14)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Value"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(2, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 18)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "River"
        '
        'panTurn
        '
        Me.panTurn.BackColor = System.Drawing.Color.Black
        Me.panTurn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panTurn.Controls.Add(Me.comTurnSuit)
        Me.panTurn.Controls.Add(Me.comTurnValue)
        Me.panTurn.Controls.Add(Me.Label16)
        Me.panTurn.Controls.Add(Me.Label17)
        Me.panTurn.Controls.Add(Me.Label18)
        Me.panTurn.Location = New System.Drawing.Point(253, 336)
        Me.panTurn.Name = "panTurn"
        Me.panTurn.Size = New System.Drawing.Size(223, 60)
        Me.panTurn.TabIndex = 5
        '
        'comTurnSuit
        '
        Me.comTurnSuit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comTurnSuit.Items.AddRange(New Object() {"Any", "S", "H", "D", "C"})
        Me.comTurnSuit.Location = New System.Drawing.Point(156, 26)
        Me.comTurnSuit.MaxDropDownItems = 14
        Me.comTurnSuit.Name = "comTurnSuit"
        Me.comTurnSuit.Size = New System.Drawing.Size(50, 21)
        Me.comTurnSuit.TabIndex = 1
        '
        'comTurnValue
        '
        Me.comTurnValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comTurnValue.Items.AddRange(New Object() {"Any", "A", "K", "Q", "J", "10", "9", "8", "7", "6", "5", "4", "3", "2"})
        Me.comTurnValue.Location = New System.Drawing.Point(100, 26)
        Me.comTurnValue.MaxDropDownItems = 14
        Me.comTurnValue.Name = "comTurnValue"
        Me.comTurnValue.Size = New System.Drawing.Size(50, 21)
        Me.comTurnValue.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(165, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 14)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Suit"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(108, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 14)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Value"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(2, 1)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 18)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Turn"
        '
        'panFlop
        '
        Me.panFlop.BackColor = System.Drawing.Color.Black
        Me.panFlop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panFlop.Controls.Add(Me.comFlop3Suit)
        Me.panFlop.Controls.Add(Me.comFlop3Value)
        Me.panFlop.Controls.Add(Me.comFlop2Suit)
        Me.panFlop.Controls.Add(Me.comFlop2Value)
        Me.panFlop.Controls.Add(Me.comFlop1Suit)
        Me.panFlop.Controls.Add(Me.comFlop1Value)
        Me.panFlop.Controls.Add(Me.Label10)
        Me.panFlop.Controls.Add(Me.Label11)
        Me.panFlop.Controls.Add(Me.Label14)
        Me.panFlop.Location = New System.Drawing.Point(253, 206)
        Me.panFlop.Name = "panFlop"
        Me.panFlop.Size = New System.Drawing.Size(223, 118)
        Me.panFlop.TabIndex = 4
        '
        'comFlop3Suit
        '
        Me.comFlop3Suit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFlop3Suit.Items.AddRange(New Object() {"Any", "S", "H", "D", "C"})
        Me.comFlop3Suit.Location = New System.Drawing.Point(158, 81)
        Me.comFlop3Suit.MaxDropDownItems = 14
        Me.comFlop3Suit.Name = "comFlop3Suit"
        Me.comFlop3Suit.Size = New System.Drawing.Size(50, 21)
        Me.comFlop3Suit.TabIndex = 5
        '
        'comFlop3Value
        '
        Me.comFlop3Value.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFlop3Value.Items.AddRange(New Object() {"Any", "A", "K", "Q", "J", "10", "9", "8", "7", "6", "5", "4", "3", "2"})
        Me.comFlop3Value.Location = New System.Drawing.Point(100, 81)
        Me.comFlop3Value.MaxDropDownItems = 14
        Me.comFlop3Value.Name = "comFlop3Value"
        Me.comFlop3Value.Size = New System.Drawing.Size(50, 21)
        Me.comFlop3Value.TabIndex = 4
        '
        'comFlop2Suit
        '
        Me.comFlop2Suit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFlop2Suit.Items.AddRange(New Object() {"Any", "S", "H", "D", "C"})
        Me.comFlop2Suit.Location = New System.Drawing.Point(158, 55)
        Me.comFlop2Suit.MaxDropDownItems = 14
        Me.comFlop2Suit.Name = "comFlop2Suit"
        Me.comFlop2Suit.Size = New System.Drawing.Size(50, 21)
        Me.comFlop2Suit.TabIndex = 3
        '
        'comFlop2Value
        '
        Me.comFlop2Value.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFlop2Value.Items.AddRange(New Object() {"Any", "A", "K", "Q", "J", "10", "9", "8", "7", "6", "5", "4", "3", "2"})
        Me.comFlop2Value.Location = New System.Drawing.Point(100, 55)
        Me.comFlop2Value.MaxDropDownItems = 14
        Me.comFlop2Value.Name = "comFlop2Value"
        Me.comFlop2Value.Size = New System.Drawing.Size(50, 21)
        Me.comFlop2Value.TabIndex = 2
        '
        'comFlop1Suit
        '
        Me.comFlop1Suit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFlop1Suit.Items.AddRange(New Object() {"Any", "S", "H", "D", "C"})
        Me.comFlop1Suit.Location = New System.Drawing.Point(158, 29)
        Me.comFlop1Suit.MaxDropDownItems = 14
        Me.comFlop1Suit.Name = "comFlop1Suit"
        Me.comFlop1Suit.Size = New System.Drawing.Size(50, 21)
        Me.comFlop1Suit.TabIndex = 1
        '
        'comFlop1Value
        '
        Me.comFlop1Value.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFlop1Value.Items.AddRange(New Object() {"Any", "A", "K", "Q", "J", "10", "9", "8", "7", "6", "5", "4", "3", "2"})
        Me.comFlop1Value.Location = New System.Drawing.Point(100, 29)
        Me.comFlop1Value.MaxDropDownItems = 14
        Me.comFlop1Value.Name = "comFlop1Value"
        Me.comFlop1Value.Size = New System.Drawing.Size(50, 21)
        Me.comFlop1Value.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(165, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 14)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Suit"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(108, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 14)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Value"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(2, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 18)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Flop"
        '
        'panHoldCards
        '
        Me.panHoldCards.BackColor = System.Drawing.Color.Black
        Me.panHoldCards.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panHoldCards.Controls.Add(Me.comHC2Suit)
        Me.panHoldCards.Controls.Add(Me.comHC2Value)
        Me.panHoldCards.Controls.Add(Me.comHC1Suit)
        Me.panHoldCards.Controls.Add(Me.comHC1Value)
        Me.panHoldCards.Controls.Add(Me.Label9)
        Me.panHoldCards.Controls.Add(Me.Label8)
        Me.panHoldCards.Controls.Add(Me.Label5)
        Me.panHoldCards.Controls.Add(Me.chkSuited)
        Me.panHoldCards.Location = New System.Drawing.Point(253, 78)
        Me.panHoldCards.Name = "panHoldCards"
        Me.panHoldCards.Size = New System.Drawing.Size(223, 118)
        Me.panHoldCards.TabIndex = 3
        '
        'comHC2Suit
        '
        Me.comHC2Suit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comHC2Suit.Items.AddRange(New Object() {"Any", "S", "H", "D", "C"})
        Me.comHC2Suit.Location = New System.Drawing.Point(158, 52)
        Me.comHC2Suit.MaxDropDownItems = 14
        Me.comHC2Suit.Name = "comHC2Suit"
        Me.comHC2Suit.Size = New System.Drawing.Size(50, 21)
        Me.comHC2Suit.TabIndex = 3
        '
        'comHC2Value
        '
        Me.comHC2Value.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comHC2Value.Items.AddRange(New Object() {"Any", "A", "K", "Q", "J", "10", "9", "8", "7", "6", "5", "4", "3", "2"})
        Me.comHC2Value.Location = New System.Drawing.Point(100, 52)
        Me.comHC2Value.MaxDropDownItems = 14
        Me.comHC2Value.Name = "comHC2Value"
        Me.comHC2Value.Size = New System.Drawing.Size(50, 21)
        Me.comHC2Value.TabIndex = 2
        '
        'comHC1Suit
        '
        Me.comHC1Suit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comHC1Suit.Items.AddRange(New Object() {"Any", "S", "H", "D", "C"})
        Me.comHC1Suit.Location = New System.Drawing.Point(158, 26)
        Me.comHC1Suit.MaxDropDownItems = 14
        Me.comHC1Suit.Name = "comHC1Suit"
        Me.comHC1Suit.Size = New System.Drawing.Size(50, 21)
        Me.comHC1Suit.TabIndex = 1
        '
        'comHC1Value
        '
        Me.comHC1Value.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comHC1Value.Items.AddRange(New Object() {"Any", "A", "K", "Q", "J", "10", "9", "8", "7", "6", "5", "4", "3", "2"})
        Me.comHC1Value.Location = New System.Drawing.Point(100, 26)
        Me.comHC1Value.MaxDropDownItems = 14
        Me.comHC1Value.Name = "comHC1Value"
        Me.comHC1Value.Size = New System.Drawing.Size(50, 21)
        Me.comHC1Value.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(165, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 14)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Suit"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(108, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 14)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Value"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(2, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Hole Cards"
        '
        'chkSuited
        '
        Me.chkSuited.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuited.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.chkSuited.Location = New System.Drawing.Point(108, 82)
        Me.chkSuited.Name = "chkSuited"
        Me.chkSuited.Size = New System.Drawing.Size(84, 24)
        Me.chkSuited.TabIndex = 4
        Me.chkSuited.Text = "Suited"
        '
        'panMode
        '
        Me.panMode.BackColor = System.Drawing.Color.Black
        Me.panMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panMode.Controls.Add(Me.radTourney)
        Me.panMode.Controls.Add(Me.radStd)
        Me.panMode.Controls.Add(Me.Label4)
        Me.panMode.Location = New System.Drawing.Point(253, 8)
        Me.panMode.Name = "panMode"
        Me.panMode.Size = New System.Drawing.Size(223, 60)
        Me.panMode.TabIndex = 2
        '
        'radTourney
        '
        Me.radTourney.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radTourney.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.radTourney.Location = New System.Drawing.Point(110, 30)
        Me.radTourney.Name = "radTourney"
        Me.radTourney.Size = New System.Drawing.Size(88, 18)
        Me.radTourney.TabIndex = 1
        Me.radTourney.Text = "Tourney"
        '
        'radStd
        '
        Me.radStd.Checked = True
        Me.radStd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radStd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.radStd.Location = New System.Drawing.Point(110, 7)
        Me.radStd.Name = "radStd"
        Me.radStd.Size = New System.Drawing.Size(88, 18)
        Me.radStd.TabIndex = 0
        Me.radStd.TabStop = True
        Me.radStd.Text = "Standard"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(2, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Play Mode"
        '
        'panDates
        '
        Me.panDates.BackColor = System.Drawing.Color.Black
        Me.panDates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panDates.Controls.Add(Me.txtEndDate)
        Me.panDates.Controls.Add(Me.txtStartDate)
        Me.panDates.Controls.Add(Me.calReportDates)
        Me.panDates.Location = New System.Drawing.Point(14, 136)
        Me.panDates.Name = "panDates"
        Me.panDates.Size = New System.Drawing.Size(223, 260)
        Me.panDates.TabIndex = 1
        '
        'txtEndDate
        '
        Me.txtEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndDate.Location = New System.Drawing.Point(117, 21)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Size = New System.Drawing.Size(80, 21)
        Me.txtEndDate.TabIndex = 13
        Me.txtEndDate.TabStop = False
        Me.txtEndDate.Text = "End Date"
        '
        'txtStartDate
        '
        Me.txtStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartDate.Location = New System.Drawing.Point(19, 21)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(80, 21)
        Me.txtStartDate.TabIndex = 12
        Me.txtStartDate.TabStop = False
        Me.txtStartDate.Text = "Start Date"
        '
        'calReportDates
        '
        Me.calReportDates.Location = New System.Drawing.Point(19, 70)
        Me.calReportDates.MaxSelectionCount = 1
        Me.calReportDates.MinDate = New Date(2006, 12, 1, 0, 0, 0, 0)
        Me.calReportDates.Name = "calReportDates"
        Me.calReportDates.TabIndex = 0
        '
        'comNumOpps
        '
        Me.comNumOpps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comNumOpps.Items.AddRange(New Object() {"# Opps", "9", "8", "7", "6", "5", "4", "3", "2", "1"})
        Me.comNumOpps.Location = New System.Drawing.Point(76, 107)
        Me.comNumOpps.MaxDropDownItems = 6
        Me.comNumOpps.MaxLength = 10
        Me.comNumOpps.Name = "comNumOpps"
        Me.comNumOpps.Size = New System.Drawing.Size(99, 21)
        Me.comNumOpps.TabIndex = 7
        '
        'frmRptCreator
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(516, 562)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picLogo)
        Me.MaximizeBox = False
        Me.Name = "frmRptCreator"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Report Generator"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.panRiver.ResumeLayout(False)
        Me.panTurn.ResumeLayout(False)
        Me.panFlop.ResumeLayout(False)
        Me.panHoldCards.ResumeLayout(False)
        Me.panMode.ResumeLayout(False)
        Me.panDates.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
