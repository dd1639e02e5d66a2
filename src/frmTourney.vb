' Holds a form's controls, ten cPlayer seats, a cDecisionEngine reference and a set of public
' numeric and flag values. Its constructor builds the designer's controls, then copies numbered
' buttons and panels into arrays so code can reach them by index rather than by name. Seats,
' button arrays and section flags are all filled there, so any member that reads them relies on
' the constructor having run first.
Partial Public Class frmTourney
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnYet2Bet9 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet8 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet7 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet6 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet5 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet4 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet3 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet1 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet0 As System.Windows.Forms.Button
    Friend WithEvents txtWinOdds As System.Windows.Forms.TextBox
    Friend WithEvents txtPotOdds As System.Windows.Forms.TextBox
    Friend WithEvents barTablePlay As System.Windows.Forms.TrackBar
    Friend WithEvents barAggBar As System.Windows.Forms.TrackBar
    Friend WithEvents panTopButtons As System.Windows.Forms.Panel
    Friend WithEvents btnFolded As System.Windows.Forms.Button
    Friend WithEvents btnLost As System.Windows.Forms.Button
    Friend WithEvents btnWon As System.Windows.Forms.Button
    Friend WithEvents panAggBar As System.Windows.Forms.Panel
    Friend WithEvents panActiveBettors As System.Windows.Forms.Panel
    Friend WithEvents btnActiveOpps9 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps8 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps7 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps6 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps5 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps4 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps3 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps2 As System.Windows.Forms.Button
    Friend WithEvents btnActiveOpps1 As System.Windows.Forms.Button

    Public Player(9) As cPlayer
    ''' <summary>
    ''' DecEngine is not assigned in the constructor and stays Nothing until something sets it.
    ''' </summary>
    Public DecEngine As cDecisionEngine

    Public PosAdj As Double = 1
    Public LimperAdj As Double = 1
    Public RaisersAdj As Double = 1
    Public ReRaisersAdj As Double = 1
    Public TablePlayAdj As Double = 1
    Public AggBarAdj As Double = 1
    Public NoYet2Bet As Integer
    Public AdjdWinPercent As Double

    Public InitNoOpponents As Integer = -1
    Public NoOpponentsChanged As Boolean = False
    Public SmallBlind As Integer
    Public KeyNumber As Integer
    Public ReadyToInputCards As Boolean = True

    ''' <summary>
    ''' PanelHidden(6) has seven slots, 0 to 6; the constructor sets only 1 to 5, and the rest keep
    ''' the Boolean default False.
    ''' </summary>
    Private PanelHidden(6) As Boolean

    ''' <summary>
    ''' Each array is declared by upper bound, so btnLimpersButtons(5) has six slots. The
    ''' constructor fills 0 to 4 of the limper and raiser arrays, 0 to 9 of btnYet2BetButtons and 1
    ''' to 9 of btnActiveOppsButtons, leaving the other slots Nothing; btnReRaisersButtons,
    ''' btnPosButtons and btnBetsButtons are not filled here.
    ''' </summary>
    Private btnLimpersButtons(5) As Button
    Private btnRaisersButtons(5) As Button
    Private btnReRaisersButtons(5) As Button
    Private btnYet2BetButtons(10) As Button
    Private btnPosButtons(4) As Button
    Private btnBetsButtons(7) As Button
    Private btnActiveOppsButtons(10) As Button
    Private btnSectionRollups(6) As Button
    Private panSection(5) As Panel

    Public Sub New()
        ' InitializeComponent must run before the array assignments below, because the WithEvents
        ' control fields are Nothing until it creates them; copying them earlier would store
        ' Nothing in every slot.
        MyBase.New()
        InitializeComponent()

        ' Player(9) holds ten slots, 0 to 9, and each starts as Nothing, so every seat needs an
        ' instance here before anything reads Player(i).
        For i As Integer = 0 To 9
            Player(i) = New cPlayer()
        Next

        btnRaisersButtons(1) = btnRaisers1
        btnRaisersButtons(2) = btnRaisers2
        btnRaisersButtons(3) = btnRaisers3
        btnRaisersButtons(4) = btnRaisers4
        btnRaisersButtons(0) = btnRaisers0

        btnLimpersButtons(1) = btnLimpers1
        btnLimpersButtons(2) = btnLimpers2
        btnLimpersButtons(3) = btnLimpers3
        btnLimpersButtons(4) = btnLimpers4
        btnLimpersButtons(0) = btnLimpers0

        btnYet2BetButtons(1) = btnYet2Bet1
        btnYet2BetButtons(2) = btnYet2Bet2
        btnYet2BetButtons(3) = btnYet2Bet3
        btnYet2BetButtons(4) = btnYet2Bet4
        btnYet2BetButtons(5) = btnYet2Bet5
        btnYet2BetButtons(6) = btnYet2Bet6
        btnYet2BetButtons(7) = btnYet2Bet7
        btnYet2BetButtons(8) = btnYet2Bet8
        btnYet2BetButtons(9) = btnYet2Bet9
        btnYet2BetButtons(0) = btnYet2Bet0

        btnActiveOppsButtons(1) = btnActiveOpps1
        btnActiveOppsButtons(2) = btnActiveOpps2
        btnActiveOppsButtons(3) = btnActiveOpps3
        btnActiveOppsButtons(4) = btnActiveOpps4
        btnActiveOppsButtons(5) = btnActiveOpps5
        btnActiveOppsButtons(6) = btnActiveOpps6
        btnActiveOppsButtons(7) = btnActiveOpps7
        btnActiveOppsButtons(8) = btnActiveOpps8
        btnActiveOppsButtons(9) = btnActiveOpps9

        ' Rollup buttons, section panels and PanelHidden flags are filled at the same indices 1 to
        ' 5, so one section number reaches its button, panel and flag together.
        btnSectionRollups(1) = btnRollup1
        btnSectionRollups(2) = btnRollup2
        btnSectionRollups(3) = btnRollup3
        btnSectionRollups(4) = btnRollup4
        btnSectionRollups(5) = btnRollup5

        panSection(1) = pan1
        panSection(2) = pan2
        panSection(3) = pan3
        panSection(4) = pan4
        panSection(5) = pan5

        ' Boolean elements already start False, so these lines make the starting state of sections
        ' 1 to 5 explicit rather than change it.
        PanelHidden(1) = False
        PanelHidden(2) = False
        PanelHidden(3) = False
        PanelHidden(4) = False
        PanelHidden(5) = False
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call; when it is False, other managed
        ' objects may already be finalized, so components is left alone.
        If disposing Then
            ' components stays Nothing when the designer added no non-control components, hence
            ' the check before disposing it.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases and releases the form's window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
