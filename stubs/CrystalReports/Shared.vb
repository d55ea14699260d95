' Stand-in for Crystal Reports' shared types (CrystalDecisions.Shared, CrystalDecisions.ReportSource):
' parameter values, export formats and log-on details are kept as given; nothing connects or caches.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Shared

    Public Interface IParameterField
    End Interface

    Public MustInherit Class ParameterValue
        Friend MustOverride Function Clone() As ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue

        Public Property Value As Object

        Friend Overrides Function Clone() As ParameterValue
            Return New ParameterDiscreteValue With {.Value = Value}
        End Function

        Public Overrides Function ToString() As String
            Return Convert.ToString(Value)
        End Function
    End Class

    ''' <summary>
    ''' This stub's range value holds no start or end value, unlike Crystal Reports'
    ''' ParameterRangeValue, which has StartValue and EndValue, so Clone gives an empty range.
    ''' </summary>
    Public Class ParameterRangeValue
        Inherits ParameterValue

        Friend Overrides Function Clone() As ParameterValue
            Return New ParameterRangeValue
        End Function
    End Class

    Public Class ParameterValues
        Inherits System.Collections.CollectionBase

        Public Function Add(ByVal value As ParameterValue) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>A copy holding copies of the values, so that a value changed later is not changed here.</summary>
        Friend Function Copy() As ParameterValues
            Dim result As New ParameterValues
            For Each v As ParameterValue In List
                result.Add(v.Clone())
            Next
            Return result
        End Function
    End Class

    Public Class ParameterField
        Implements IParameterField
    End Class

    Public Class ParameterFields
        Inherits List(Of ParameterField)
    End Class

    ''' <summary>
    ''' Only PDF export exists in this stub, while Crystal Reports' ExportFormatType also has Word,
    ''' Excel and other formats.
    ''' </summary>
    Public Enum ExportFormatType
        PortableDocFormat
    End Enum

    Public Class ExportOptions
    End Class

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    Public Class TableLogOnInfos
        Inherits List(Of TableLogOnInfo)
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource

    ''' <summary>A source that creates its report on request; the viewer takes the report it creates.</summary>
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class
End Namespace
