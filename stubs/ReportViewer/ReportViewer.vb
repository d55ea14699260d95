' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): a local report is its data
' sources and parameters; no .rdlc layout is read. The viewer shows them in plain grids
' (see stubs/CrystalReports/ReportStandIn.vb).
Namespace Microsoft.Reporting.WinForms

    ''' <summary>
    ''' The real ProcessingMode also has Remote, for reports run on a report server; this stub
    ''' offers only Local, and nothing here reads the property.
    ''' </summary>
    Public Enum ProcessingMode
        Local
    End Enum

    Public Class ReportViewer
        Inherits ReportStandIn.ContentView

        Public Property ProcessingMode As ProcessingMode
        Public ReadOnly Property LocalReport As New LocalReport

        Public Sub RefreshReport()
            Display(LocalReport.Render())
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportPath As String = ""
        Public ReadOnly Property DataSources As New System.Collections.ObjectModel.Collection(Of ReportDataSource)
        Private ReadOnly _parameters As New Dictionary(Of String, String)

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            For Each p As ReportParameter In parameters
                _parameters(p.Name) = p.Value
            Next
        End Sub

        Public Sub Refresh()
        End Sub

        Friend Function Render() As ReportStandIn.ReportContent
            Dim content As New ReportStandIn.ReportContent With {.Title = IO.Path.GetFileNameWithoutExtension(ReportPath)}
            For Each source As ReportDataSource In DataSources
                content.Bind(source.Name, source.Value)
            Next
            For Each pair In _parameters
                content.Values(pair.Key) = pair.Value
            Next
            Return content
        End Function
    End Class

    Public Class ReportDataSource
        Public Property Name As String = ""
        Public Property Value As Object
    End Class

    Public Class ReportParameter
        Friend ReadOnly Name As String
        Friend ReadOnly Value As String

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class
End Namespace
