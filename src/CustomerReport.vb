' Wraps the Crystal Reports layout embedded as re.rpt in a typed ReportClass, so callers can load
' it and reach its parts by position instead of by name. Three overridden properties fix the
' resource name, turn parameter prompting on and return a constant Arabic title; their setters
' discard any assignment, so the getters' constants always win. The remaining read-only properties
' are thin positional lookups into ReportDefinition.Sections and DataDefinition.ParameterFields,
' so what each one returns depends entirely on the order of sections and parameters inside re.rpt.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class CustomerReport
    Inherits ReportClass

    ''' <summary>
    ''' The string names the .rpt resource the base class loads; a renamed or re-embedded report
    ''' file must keep this name in step, and the empty setter means it cannot be redirected at run
    ''' time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "re.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Returning True lets the viewer ask the user for any of the six parameters below that have no
    ''' value; assigning False from outside has no effect because the setter ignores it.
    ''' </summary>
    Public Overrides Property EnableParameterPrompting() As Boolean
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Title text, with its leading and trailing spaces, handed out wherever FullResourceName is
    ''' read; as with the other overrides, assignments are dropped.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return " تقرير تسويات الحسابات التفصيلي "
        End Get
        Set
            'Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Sections are addressed by zero-based position, so index 0 is whichever section comes first
    ''' in re.rpt; the two attributes keep this property out of property grids and out of
    ''' designer-written code.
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


    ''' <summary>
    ''' The positions 0 to 8 assume re.rpt keeps at least nine sections in this order; adding or
    ''' reordering sections in the report designer silently changes which Section each property
    ''' returns.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection5() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property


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


    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection8() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property


    ''' <summary>
    ''' Parameter fields are likewise fetched by position in DataDefinition.ParameterFields, so
    ''' ParameterFieldAt0 is the first parameter declared in re.rpt, not one matched by name.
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
    ''' Index 5 is the highest used, so the layout is expected to declare six parameters; removing
    ''' one shifts every later accessor onto a different parameter.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt5() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

End Class
