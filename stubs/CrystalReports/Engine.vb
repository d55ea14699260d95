' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine): a report is the
' data bound to it and its parameter values; no layout file is read. The viewer shows them in plain
' grids, export and print write them as plain text (see ReportStandIn.vb).
Imports System.ComponentModel
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _data As New ReportStandIn.ReportContent
        Private _fileName As String = ""
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property Database As New Database
        Public Property RecordSelectionFormula As String = ""

        ''' <summary>Takes the layout's name; the layout file itself is not needed.</summary>
        Public Sub Load(ByVal fileName As String)
            _fileName = fileName
        End Sub

        Public Sub SetDataSource(ByVal dataSource As Object)
            _data.Tables.Clear()
            _data.Bind("Table", dataSource)
        End Sub

        Public Sub Refresh()
        End Sub

        ''' <summary>Unloads the report: its layout name and bound data go.</summary>
        Public Sub Close()
            _fileName = ""
            _data.Tables.Clear()
        End Sub

        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            Render().WriteText(fileName)
        End Sub

        ''' <summary>Prints on the default printer; every page is printed.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Render().Print("", nCopies)
        End Sub

        ''' <summary>The bound tables and the current parameter values, as the viewer, export and print show them.</summary>
        Friend Function Render() As ReportStandIn.ReportContent
            _data.Title = IO.Path.GetFileNameWithoutExtension(_fileName)
            _data.Values.Clear()
            For Each field As ParameterFieldDefinition In DataDefinition.ParameterFields
                _data.Values(field.Name) = field.ValueText()
            Next
            Return _data
        End Function
    End Class

    ''' <summary>The base of the typed report classes; their layout names are kept but not read.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String = ""
        Public Overridable Property FullResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property EnableParameterPrompting As Boolean
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class Sections
        Inherits List(Of Section)
    End Class

    Public Class Section
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>Without a layout the report's parameters are those the code names: a name is added when first asked for.</summary>
    Public Class ParameterFieldDefinitions
        Inherits List(Of ParameterFieldDefinition)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                Dim field As ParameterFieldDefinition = Find(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
                If field Is Nothing Then
                    field = New ParameterFieldDefinition With {.Name = name}
                    Add(field)
                End If
                Return field
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Friend Name As String = ""
        Private _values As New ParameterValues

        ''' <summary>A copy: changes count once they are passed to ApplyCurrentValues.</summary>
        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Return _values.Copy()
            End Get
        End Property

        Public Sub ApplyCurrentValues(ByVal values As ParameterValues)
            _values = values.Copy()
        End Sub

        Friend Function ValueText() As String
            Return String.Join(", ", _values.Cast(Of ParameterValue).Select(Function(v) v.ToString()))
        End Function
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    ''' <summary>The layout's tables; without a layout file there are none.</summary>
    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Table
        Public Property LogOnInfo As New TableLogOnInfo

        Public Sub ApplyLogOnInfo(ByVal logOnInfo As TableLogOnInfo)
            Me.LogOnInfo = logOnInfo
        End Sub
    End Class
End Namespace
