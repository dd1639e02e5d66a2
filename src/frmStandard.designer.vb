Partial Class frmStandard
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnYet2Bet4 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet3 As System.Windows.Forms.Button
    Friend WithEvents btnYet2Bet2 As System.Windows.Forms.Button
    Friend WithEvents txtBetOther As System.Windows.Forms.TextBox
    Friend WithEvents btnBet6 As System.Windows.Forms.Button
    Friend WithEvents btnBet5 As System.Windows.Forms.Button
    Friend WithEvents btnBet4 As System.Windows.Forms.Button
    Friend WithEvents btnBet3 As System.Windows.Forms.Button
    Friend WithEvents btnBet2 As System.Windows.Forms.Button
    Friend WithEvents btnBet1 As System.Windows.Forms.Button
    Friend WithEvents cmbTableLimit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPotSize As System.Windows.Forms.ComboBox
    Friend WithEvents btnRaisers1 As System.Windows.Forms.Button
    Friend WithEvents btnRaisers0 As System.Windows.Forms.Button
    Friend WithEvents btnRaisers4 As System.Windows.Forms.Button
    Friend WithEvents btnRaisers3 As System.Windows.Forms.Button
    Friend WithEvents btnRaisers2 As System.Windows.Forms.Button
    Friend WithEvents btnLimpers1 As System.Windows.Forms.Button
    Friend WithEvents btnLimpers0 As System.Windows.Forms.Button
    Friend WithEvents btnLimpers4 As System.Windows.Forms.Button
    Friend WithEvents btnLimpers3 As System.Windows.Forms.Button
    Friend WithEvents btnLimpers2 As System.Windows.Forms.Button
    Friend WithEvents pan4 As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents pan5 As System.Windows.Forms.Panel
    Friend WithEvents btnRollup4 As System.Windows.Forms.Button
    Friend WithEvents btnRollup1 As System.Windows.Forms.Button
    Friend WithEvents btnRollup2 As System.Windows.Forms.Button
    Friend WithEvents btnRollup3 As System.Windows.Forms.Button
    Friend WithEvents btnRollup5 As System.Windows.Forms.Button
    Friend WithEvents lblAggDown As System.Windows.Forms.Label
    Friend WithEvents lblAggUp As System.Windows.Forms.Label
    Friend WithEvents lblTPDown As System.Windows.Forms.Label
    Friend WithEvents lblTPUp As System.Windows.Forms.Label
    Friend WithEvents panTablePlay As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picStd As System.Windows.Forms.PictureBox
    Friend WithEvents panYet2Bet As System.Windows.Forms.Panel
End Class
