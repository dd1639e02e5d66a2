''' <summary>
''' The Standard hand history report, read from tblHistory, with the headings frmRptCreator fills
''' in.
''' </summary>
Public Class rptHolecardResultsByDateRange
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument

    Public Sub New()
        MyBase.New()
        For Each Name As String In New String() {"txtsubHeading1", "txtStartDate", "txtEndDate", _
                "txtHC1", "txtHC2", "txtFlop1", "txtFlop2", "txtFlop3", "txtTurn", "txtRiver"}
            ReportDefinition.ReportObjects.Add(New CrystalDecisions.CrystalReports.Engine.TextObject With {.Name = Name})
        Next
    End Sub

End Class
