Option Explicit On

Partial Public Class frmStandard
    Inherits System.Windows.Forms.Form

#Region "Global Declarations"

    ' Set up player objects
    Public Player(9) As cPlayer

    ' Game objects
    Public DecEngine As cDecisionEngine     'Decision engine object (advisor)
    ' Adjustments for different positions/play of opponents' hands
    Public PosAdj As Double = 1
    Public LimperAdj As Double = 1
    Public RaisersAdj As Double = 1
    Public ReRaisersAdj As Double = 1
    Public TablePlayAdj As Double = 1
    Public AggBarAdj As Double = 1
    ' Variables that track opponent controls/values on user input screen
    Public NoYet2Bet As Integer = -1    ' Indicates the number of players who haven't yet bet and are yet to act
    ''' <summary>
    ''' Has no initializer, so it reads 0.0 until a value is computed.
    ''' </summary>
    Public AdjdWinPercent As Double     ' Adjusted win percentage to account for number of opponents/active bettors
    ' Variables that track the number of opponents in/out as the game progresses
    Public InitNoOpponents As Integer = -1
    Public NoOpponentsChanged As Boolean = False
    ' Variable that controls when a card can be entered on the user input screen
    Public ReadyToInputCards As Boolean = True

    ' Arrays containing controls (only limpers has an array for position, as the standard
    ' sequence of button creation does not match up with the desired limper control array index value
    ' for the position.  Thus, position values must be set explicitly.
    Private PanelHidden(6) As Boolean               ' Indicates whether sections of user input screen are displayed
    Private btnLimpersButtons(5) As Button          ' Subscript (Index) value = position value = number of active bettors
    Private btnRaisersButtons(5) As Button          ' Subscript (Index) value = position value = number of active bettors
    Private btnReRaisersButtons(5) As Button        ' Subscript (Index) value = position value = number of active bettors
    Private btnYet2BetButtons(10) As Button         ' Subscript (Index) value = position - 5 value = number of active bettors
    Private btnPosButtons(4) As Button              ' Subscript (Index) value = POSITION_XXX constant value
    Private btnBetsButtons(7) As Button             ' Subscript (Index) value = BET_XXX constant value
    Private btnActiveOppsButtons(10) As Button      ' Subscript (Index) value = number of active opponents
    Private btnSectionRollups(6) As Button          ' Subscript (Index) value = SECTION_XXX constant value
    Private panSection(5) As Panel                  ' Subscript (Index) value = SECTION_XXX constant value

#End Region


    Public Sub New()

        ' Base construction and InitializeComponent must run before the array fills below, because
        ' the Me.btn..., Me.pan... fields stay Nothing until InitializeComponent creates them, and
        ' the arrays would then hold Nothing.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Initialize player objects
        Dim i As Integer
        ' Upper bound 9 matches Player(9), so all ten elements (0 to 9) get an object and none is
        ' left Nothing.
        For i = 0 To 9
            Player(i) = New cPlayer
        Next i

        ' Initialize Limper objects and button arrays.  NOTE: the value of the index 
        ' (subscript) must be set explicitly to the position value due to the way 
        ' the buttons were added to the form!
        btnRaisersButtons(1) = Me.btnRaisers1
        btnRaisersButtons(2) = Me.btnRaisers2
        btnRaisersButtons(3) = Me.btnRaisers3
        btnRaisersButtons(4) = Me.btnRaisers4
        ' Each assignment names its index, so the order of these lines does not matter.
        ' btnRaisersButtons(5) is declared but never assigned and stays Nothing.
        btnRaisersButtons(0) = Me.btnRaisers0

        btnLimpersButtons(1) = Me.btnLimpers1
        btnLimpersButtons(2) = Me.btnLimpers2
        btnLimpersButtons(3) = Me.btnLimpers3
        btnLimpersButtons(4) = Me.btnLimpers4
        ' Only indexes 0 to 4 are filled, and btnLimpersButtons(5) stays Nothing. A loop over the
        ' full array bound must skip it.
        btnLimpersButtons(0) = Me.btnLimpers0

        ' Add Yet to bet button array elements
        btnYet2BetButtons(1) = Me.btnYet2Bet1
        btnYet2BetButtons(2) = Me.btnYet2Bet2
        btnYet2BetButtons(3) = Me.btnYet2Bet3
        btnYet2BetButtons(4) = Me.btnYet2Bet4
        btnYet2BetButtons(5) = Me.btnYet2Bet5
        btnYet2BetButtons(6) = Me.btnYet2Bet6
        btnYet2BetButtons(7) = Me.btnYet2Bet7
        btnYet2BetButtons(8) = Me.btnYet2Bet8
        btnYet2BetButtons(9) = Me.btnYet2Bet9
        ' Indexes 0 to 9 are filled, and btnYet2BetButtons(10) stays Nothing.
        btnYet2BetButtons(0) = Me.btnYet2Bet0

        ' Add Bets button array elements
        btnBetsButtons(1) = Me.btnBet1
        btnBetsButtons(2) = Me.btnBet2
        btnBetsButtons(3) = Me.btnBet3
        btnBetsButtons(4) = Me.btnBet4
        btnBetsButtons(5) = Me.btnBet5
        ' Only indexes 1 to 6 are filled, so btnBetsButtons(0) and btnBetsButtons(7) stay Nothing.
        btnBetsButtons(6) = Me.btnBet6

        ' Adds active opponents array elements/buttons
        btnActiveOppsButtons(1) = Me.btnActiveOpps1
        btnActiveOppsButtons(2) = Me.btnActiveOpps2
        btnActiveOppsButtons(3) = Me.btnActiveOpps3
        btnActiveOppsButtons(4) = Me.btnActiveOpps4
        btnActiveOppsButtons(5) = Me.btnActiveOpps5
        btnActiveOppsButtons(6) = Me.btnActiveOpps6
        btnActiveOppsButtons(7) = Me.btnActiveOpps7
        btnActiveOppsButtons(8) = Me.btnActiveOpps8
        ' Indexes 1 to 9 are filled, so btnActiveOppsButtons(0) and btnActiveOppsButtons(10) stay
        ' Nothing. A count of zero has no button here.
        btnActiveOppsButtons(9) = Me.btnActiveOpps9

        ' Sets up array that contains section rollup buttons
        btnSectionRollups(1) = Me.btnRollup1
        btnSectionRollups(2) = Me.btnRollup2
        btnSectionRollups(3) = Me.btnRollup3
        btnSectionRollups(4) = Me.btnRollup4
        ' Sections are numbered from 1, so indexes 0 and 6 stay Nothing.
        btnSectionRollups(5) = Me.btnRollup5

        ' Sets up array that contains the collapsible sections on the strategy input screen
        panSection(1) = Me.pan1
        panSection(2) = Me.pan2
        panSection(3) = Me.pan3
        panSection(4) = Me.pan4
        ' panSection(0) stays Nothing, and section numbers 1 to 5 index this array directly.
        panSection(5) = Me.pan5

        ' Initialize section visibility
        PanelHidden(1) = False
        ' Boolean array elements already start False. These lines make plain that all five
        ' sections start displayed. Indexes 0 and 6 are left at that default.
        PanelHidden(2) = False
        PanelHidden(3) = False
        PanelHidden(4) = False
        PanelHidden(5) = False

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit Dispose call, not on the finalizer
        ' path, where they may already have been finalized.
        If disposing Then
            ' components stays Nothing when the designer created nothing that needs container
            ' disposal, so the check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base Form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ' Declare user input control components (textboxes, command buttons, comboboxes, radiobuttons, etc.) 
    ' "WithEvents" keyword allows code to receive events raised by these components.
    Friend WithEvents btnYet2Bet0 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet1 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet5 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet6 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet7 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet8 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet9 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps1 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps2 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps3 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps4 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps5 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps6 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps7 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps8 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps9 As System.Windows.Forms.Button
    Friend WithEvents panActiveBettors As System.Windows.Forms.Panel
    Friend WithEvents panAggBar As System.Windows.Forms.Panel
    Friend WithEvents btnWon As System.Windows.Forms.Button
    Friend WithEvents btnLost As System.Windows.Forms.Button
    Friend WithEvents btnFolded As System.Windows.Forms.Button
    Friend WithEvents panTopButtons As System.Windows.Forms.Panel
    Friend WithEvents barAggBar As System.Windows.Forms.TrackBar
    Friend WithEvents barTablePlay As System.Windows.Forms.TrackBar
    Friend WithEvents txtPotOdds As System.Windows.Forms.TextBox
    Friend WithEvents txtWinOdds As System.Windows.Forms.TextBox
End Class
