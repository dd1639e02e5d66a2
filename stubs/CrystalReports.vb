' Stand-in for Crystal Reports, a report renderer that no registry here serves. It holds only the
' members frmRptCreator uses: a report's text objects and record selection formula, and a viewer
' that shows them as plain text instead of rendering the report.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Public ReadOnly ReportDefinition As New ReportDefinition
        Public ReadOnly DataDefinition As New DataDefinition
    End Class

    Public Class ReportDefinition
        Public ReadOnly ReportObjects As New ReportObjects
    End Class

    ''' <summary>
    ''' The objects of a report, looked up by name.
    ''' </summary>
    Public Class ReportObjects
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, ReportObject)

        Protected Overrides Function GetKeyForItem(ByVal Item As ReportObject) As String
            Return Item.Name
        End Function
    End Class

    Public Class ReportObject
        Public Name As String
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Text As String = ""
    End Class

    Public Class DataDefinition
        Public RecordSelectionFormula As String = ""
    End Class

End Namespace

Namespace Global.CrystalDecisions.Shared

    Public Class TableLogOnInfo
        Public ReadOnly ConnectionInfo As New ConnectionInfo
    End Class

    Public Class ConnectionInfo
        Public ServerName As String = ""
    End Class

End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Shows the text objects and the record selection formula of its report source, a line each.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.TextBox

        Public ReadOnly LogOnInfo As New List(Of CrystalDecisions.Shared.TableLogOnInfo)({New CrystalDecisions.Shared.TableLogOnInfo})
        Private mReportSource As Object

        Public Sub New()
            Multiline = True
            Me.ReadOnly = True
            ScrollBars = System.Windows.Forms.ScrollBars.Both
        End Sub

        Public Property ReportSource() As Object
            Get
                Return mReportSource
            End Get
            Set(ByVal Value As Object)
                Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Value
                Dim Lines As New List(Of String)
                mReportSource = Value
                For Each Item As CrystalDecisions.CrystalReports.Engine.ReportObject In Report.ReportDefinition.ReportObjects
                    If TypeOf Item Is CrystalDecisions.CrystalReports.Engine.TextObject Then
                        Lines.Add(Item.Name & ": " & CType(Item, CrystalDecisions.CrystalReports.Engine.TextObject).Text)
                    End If
                Next
                Lines.Add("Record selection: " & Report.DataDefinition.RecordSelectionFormula)
                Text = String.Join(vbCrLf, Lines.ToArray())
            End Set
        End Property

    End Class

End Namespace
