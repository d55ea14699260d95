<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")>
Public Class CacheableReportSourceOne
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.[ReportSource].ICachedReport

    Public Sub New()
    End Sub

    <System.ComponentModel.Browsable(False)>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Overridable Property IsCacheEnabled As Boolean Implements CrystalDecisions.[ReportSource].ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Overridable Property IsCacheShared As Boolean Implements CrystalDecisions.[ReportSource].ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Overridable Property CacheTimeout As System.TimeSpan Implements CrystalDecisions.[ReportSource].ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.[ReportSource].CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.[ReportSource].ICachedReport.CreateReport
        Dim report As ReportAlpha = New ReportAlpha()
        SetSite(report, GetSite(Me))
        Return report
    End Function

    Public Overridable Function BuildCustomCacheKey(ByVal e As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.[ReportSource].ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    Friend Shared Function GetSite(ByVal e As System.ComponentModel.Component) As System.ComponentModel.ISite
        Return e.Site
    End Function

    Friend Shared Sub SetSite(ByVal e As System.ComponentModel.Component, ByVal site As System.ComponentModel.ISite)
        e.Site = site
    End Sub

End Class
