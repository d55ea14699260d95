' Binds the Crystal Reports layout embedded as rf.rpt to a ReportClass subtype with a fixed
' resource name, prompting switched on and a constant Arabic title, none of which can be changed
' by assignment. The rest of the class is positional plumbing: nine accessors return
' ReportDefinition.Sections(0) through (8) and six return DataDefinition.ParameterFields(0)
' through (5). It matches CustomerReport member for member, differing only in resource name and
' title, so code written against one can be mirrored on the other.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class SalesReport2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' The base report class locates its layout through this name, so rf.rpt must be
            ' embedded under exactly this string.
            Return "rf.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property


    Public Overrides Property EnableParameterPrompting() As Boolean
        Get
            ' Because the setter is empty, turning prompting off has to be done some other way
            ' than assigning this property.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property


    Public Overrides Property FullResourceName() As String
        Get
            ' The literal has two consecutive spaces after its first word; any code comparing
            ' titles must match it exactly.
            Return "تقرير  مستويات وسعر العملات بمراكز الصرافة"
        End Get
        Set
            'Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Each section property is a direct index with no caching, so every read goes back to
    ''' ReportDefinition.Sections.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection0() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection4() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection5() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property


    ''' <summary>
    ''' Section numbering follows rf.rpt's own order; inserting a section in the designer moves
    ''' every later index along by one.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection6() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection7() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property


    ''' <summary>
    ''' ReportSection8 is the last one exposed; sections beyond index 8, if any, are reachable only
    ''' through ReportDefinition.Sections directly.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection8() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property


    ''' <summary>
    ''' Parameter 0 is the first entry of DataDefinition.ParameterFields, matched by order rather
    ''' than by parameter name.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt0() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property


    ''' <summary>
    ''' Index 5 is the last accessor, so rf.rpt is expected to declare at least six parameters in
    ''' this order.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

End Class
