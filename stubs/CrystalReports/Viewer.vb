' Stand-in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms): it shows the
' report's bound rows and parameter values in plain grids.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits ReportStandIn.ContentView

        Private _source As Object

        ''' <summary>A ReportDocument, a source that creates one, or the name of a layout.</summary>
        Public Property ReportSource As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                Refresh()
            End Set
        End Property

        ''' <summary>Kept as given; the values shown are the report's own.</summary>
        Public Property ParameterFieldInfo As New ParameterFields

        Public Overrides Sub Refresh()
            Dim report As ReportDocument = TryCast(_source, ReportDocument)
            If TypeOf _source Is ICachedReport Then report = CType(_source, ICachedReport).CreateReport()
            If TypeOf _source Is String Then
                report = New ReportDocument
                report.Load(CStr(_source))
            End If
            Display(If(report Is Nothing, Nothing, report.Render()))
            MyBase.Refresh()
        End Sub

        Public Sub RefreshReport()
            Refresh()
        End Sub
    End Class
End Namespace
