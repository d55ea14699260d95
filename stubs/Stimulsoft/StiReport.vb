' Stand-in for Stimulsoft Reports (Stimulsoft.Report and its Dictionary and Viewer namespaces): a
' report is the data registered with it and its variables; no layout file is read. The viewer
' control shows them in plain grids, export and print write them as plain text
' (see stubs/CrystalReports/ReportStandIn.vb).
Imports Stimulsoft.Report.Dictionary

Namespace Stimulsoft.Report

    Public Enum StiExportFormat
        Pdf
    End Enum

    Public Class StiReport
        Private ReadOnly _data As New ReportStandIn.ReportContent
        Public ReadOnly Property Dictionary As New StiDictionary
        Private _reportFile As String = ""

        ''' <summary>Nothing until Compile has run; then the report itself.</summary>
        Public Property CompiledReport As StiReport

        ''' <summary>Takes the layout's name; the layout file itself is not needed.</summary>
        Public Sub Load(ByVal path As String)
            _reportFile = path
        End Sub

        Public Sub Compile()
            CompiledReport = Me
        End Sub

        ''' <summary>The report's variables, by name.</summary>
        Default Public Property Item(ByVal name As String) As Object
            Get
                Dim value As Object = Nothing
                _data.Values.TryGetValue(name, value)
                Return value
            End Get
            Set(ByVal value As Object)
                _data.Values(name) = value
            End Set
        End Property

        Public Sub RegData(ByVal name As String, ByVal data As Object)
            _data.Bind(name, data)
        End Sub

        Public Sub Render(ByVal showProgress As Boolean)
        End Sub

        ''' <summary>Prints on the default printer; the dialog, when asked for, lets the user choose another.</summary>
        Public Sub Print(ByVal showPrintDialog As Boolean)
            Dim printer As String = ""
            If showPrintDialog Then
                Using dialog As New PrintDialog
                    If dialog.ShowDialog() <> DialogResult.OK Then Return
                    printer = dialog.PrinterSettings.PrinterName
                End Using
            End If
            Render().Print(printer, 1)
        End Sub

        Public Sub ExportDocument(ByVal format As StiExportFormat, ByVal fileName As String)
            Render().WriteText(fileName)
        End Sub

        Friend Function Render() As ReportStandIn.ReportContent
            _data.Title = IO.Path.GetFileNameWithoutExtension(_reportFile)
            Return _data
        End Function
    End Class
End Namespace

Namespace Stimulsoft.Report.Dictionary

    Public Class StiDictionary
        Public ReadOnly Property Databases As New StiDatabaseCollection

        Public Sub Synchronize()
        End Sub
    End Class

    ''' <summary>The layout's databases; without a layout file there are none.</summary>
    Public Class StiDatabaseCollection
        Inherits System.Collections.CollectionBase
    End Class

    Public Class StiSqlDatabase
        Public Property ConnectionString As String = ""
    End Class
End Namespace

Namespace Stimulsoft.Report.Viewer

    Public Class StiViewerControl
        Inherits ReportStandIn.ContentView

        Private _report As StiReport

        Public Property Report As StiReport
            Get
                Return _report
            End Get
            Set(ByVal value As StiReport)
                _report = value
                Refresh()
            End Set
        End Property

        Public Property IgnoreApplyStyle As Boolean
        Public Property ShowCloseButton As Boolean
        Public Property ShowZoom As Boolean

        Public Overrides Sub Refresh()
            Display(If(_report Is Nothing, Nothing, _report.Render()))
            MyBase.Refresh()
        End Sub
    End Class
End Namespace
