Partial Class frmTourney
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnYet2Bet2 As System.Windows.Forms.Button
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
    Friend WithEvents picStd As System.Windows.Forms.PictureBox
    Friend WithEvents panYet2Bet As System.Windows.Forms.Panel
    Friend WithEvents cmbBlinds As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMyChips As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMaxOppChips As System.Windows.Forms.ComboBox
End Class
