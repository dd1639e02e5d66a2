''' <summary>
''' The Tourney hand history report, read from tblTourneyHistory. It has the same headings as the
''' Standard report, which frmRptCreator fills in the same way.
''' </summary>
Public Class rptTourneyReport
    Inherits rptHolecardResultsByDateRange
End Class
