' The report windows, which are not in this repository: ReportConfig shows a Crystal report and
' LocalReportForm a local report. Their callers reach each window's viewer under several names.
Public Class ReportConfig
    Inherits Form

    ''' <summary>
    ''' The window's only Crystal viewer, docked to fill it. Every property below returns this same
    ''' instance.
    ''' </summary>
    Friend ReadOnly CrystalViewer As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "ReportConfig"
        Controls.Add(CrystalViewer)
    End Sub

    ''' <summary>
    ''' Whichever name a caller uses, it reaches the same viewer object, so a report set through one
    ''' name is the one shown under all of them.
    ''' </summary>
    Friend ReadOnly Property CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
        Get
            Return CrystalViewer
        End Get
    End Property

    Friend ReadOnly Property ReportViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
        Get
            Return CrystalViewer
        End Get
    End Property

    Friend ReadOnly Property CrViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
        Get
            Return CrystalViewer
        End Get
    End Property

    Friend ReadOnly Property crv As CrystalDecisions.Windows.Forms.CrystalReportViewer
        Get
            Return CrystalViewer
        End Get
    End Property
End Class

Public Class LocalReportForm
    Inherits Form

    ''' <summary>
    ''' The window's only local-report viewer, docked to fill it. ReportViewer1, MainReportViewer
    ''' and ViewerControl all return it.
    ''' </summary>
    Friend ReadOnly LocalViewer As New Microsoft.Reporting.WinForms.ReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "LocalReportForm"
        Controls.Add(LocalViewer)
    End Sub

    Friend ReadOnly Property ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
        Get
            Return LocalViewer
        End Get
    End Property

    Friend ReadOnly Property MainReportViewer As Microsoft.Reporting.WinForms.ReportViewer
        Get
            Return LocalViewer
        End Get
    End Property

    ''' <summary>
    ''' ViewerControl here returns a ReportViewer, while ReportViewerForm's property of the same
    ''' name returns a Stimulsoft viewer, so the form's type decides what a caller gets.
    ''' </summary>
    Friend ReadOnly Property ViewerControl As Microsoft.Reporting.WinForms.ReportViewer
        Get
            Return LocalViewer
        End Get
    End Property
End Class
