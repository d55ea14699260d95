' Its callers reach ReportViewerForm's Stimulsoft viewer under these names as well.
Partial Class ReportViewerForm
    ''' <summary>
    ''' Each of the nine properties reads Viewer2 when called and returns it unchanged. All the
    ''' names give the same control, and none of them creates one.
    ''' </summary>
    Friend ReadOnly Property Viewer As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property

    Friend ReadOnly Property StiViewer As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property

    Friend ReadOnly Property StiViewerControl1 As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property

    Friend ReadOnly Property ViewerControl As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property

    ''' <summary>
    ''' ReportViewer here is a Stimulsoft viewer, while ReportConfig.ReportViewer is a Crystal
    ''' viewer, so the same name gives a different type on each form.
    ''' </summary>
    Friend ReadOnly Property ReportViewer As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property

    Friend ReadOnly Property StimulusSatu As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property

    Friend ReadOnly Property fsdesiner As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property

    Friend ReadOnly Property cr As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property

    Friend ReadOnly Property bhad As Stimulsoft.Report.Viewer.StiViewerControl
        Get
            Return Viewer2
        End Get
    End Property
End Class
