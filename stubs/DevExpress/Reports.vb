' Stand-in for DevExpress.XtraReports and DevExpress.DataAccess.Sql: the report's bands, labels,
' tables, styles and its SQL data source are kept as the Designer sets them. Nothing in the
' program previews or prints such a report, so no renderer is written here.

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports

    Public Enum ScriptLanguage
        VisualBasic
    End Enum

End Namespace

Namespace DevExpress.XtraReports.UI

    Public Enum PageBreak
        AfterBandExceptLastEntry
    End Enum

    Public Class XRBinding
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property DataSource As Object
        Public ReadOnly Property DataMember As String
        Public ReadOnly Property FormatString As String

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, Optional formatString As String = "")
            Me.PropertyName = propertyName
            Me.DataSource = dataSource
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub
    End Class

    Public Class StylePriority
        Public Property UseFont As Boolean = True
    End Class

    Public Class XRControl
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property LocationFloat As DevExpress.Utils.PointFloat
        Public Property SizeF As SizeF
        Public Property Padding As PaddingInfo
        Public Property TextAlignment As TextAlignment
        Public Property StyleName As String = ""
        ''' <summary>
        ''' An unset Font stays Nothing here; in DevExpress a control whose font is not set takes it
        ''' from its parent band or report.
        ''' </summary>
        Public Property Font As Font
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property DataBindings As New List(Of XRBinding)
        Public ReadOnly Property Controls As New List(Of XRControl)
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    Public Class XRLine
        Inherits XRControl
    End Class

    Public Class XRPageInfo
        Inherits XRControl
        Public Property PageInfo As PageInfo
        Public Property Format As String = ""
    End Class

    Public Class XRTableCell
        Inherits XRControl
        Public Property Weight As Double
    End Class

    Public Class XRTableRow
        Inherits XRControl
        Public Property Weight As Double
        Public ReadOnly Property Cells As New List(Of XRTableCell)
    End Class

    Public Class XRTable
        Inherits XRControl
        Implements ISupportInitialize

        Public Property OddStyleName As String = ""
        Public ReadOnly Property Rows As New List(Of XRTableRow)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Band
        Inherits XRControl
        Public Property HeightF As Single
    End Class

    Public Class DetailBand
        Inherits Band
        Public Property KeepTogether As Boolean
        Public Property KeepTogetherWithDetailReports As Boolean
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class

    Public Class BottomMarginBand
        Inherits Band
    End Class

    Public Class ReportHeaderBand
        Inherits Band
    End Class

    Public Class GroupHeaderBand
        Inherits Band
    End Class

    Public Class GroupFooterBand
        Inherits Band
    End Class

    Public Class DetailReportBand
        Inherits Band
        Public ReadOnly Property Bands As New List(Of Band)
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property Level As Integer
        Public Property PageBreak As PageBreak
    End Class

    Public Class XRControlStyle
        Public Property Name As String = ""
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property Borders As BorderSide
        Public Property BorderWidth As Single
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Padding As PaddingInfo
        Public Property TextAlignment As TextAlignment
    End Class

    Public Class CalculatedField
        Public Property Name As String = ""
        Public Property DataMember As String = ""
        Public Property Expression As String = ""
    End Class

    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Bands As New List(Of Band)
        Public ReadOnly Property CalculatedFields As New List(Of CalculatedField)
        Public ReadOnly Property ComponentStorage As New List(Of IComponent)
        Public ReadOnly Property StyleSheet As New List(Of XRControlStyle)
        Public Property DataSource As Object
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property ScriptLanguage As DevExpress.XtraReports.ScriptLanguage
        Public Property Version As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.DataAccess.Sql

    Public Class Table
        Public Property Name As String = ""
    End Class

    Public Class ColumnExpression
        Public Property ColumnName As String = ""
        Public Property Table As Table
    End Class

    Public Class Column
        Public Property Expression As ColumnExpression
    End Class

    Public MustInherit Class SqlQuery
        Public Property Name As String = ""
    End Class

    Public Class SelectQuery
        Inherits SqlQuery
        Public ReadOnly Property Columns As New List(Of Column)
        Public ReadOnly Property Tables As New List(Of Table)
    End Class

    Public Class SqlDataSource
        Inherits Component

        Public Property Name As String = ""
        Public Property ConnectionName As String = ""
        Public Property ResultSchemaSerializable As String
        Public ReadOnly Property Queries As New List(Of SqlQuery)

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
