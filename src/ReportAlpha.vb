''' <summary>
''' Wraps a Crystal Reports ReportClass so callers get fixed values for three inherited properties
''' and named, typed access to the first nine sections of the report definition and its first two
''' parameter fields. Every named getter reads the base class's collection by a fixed zero-based
''' index on each call, and nothing is cached in this class. Results therefore follow whatever
''' report definition the base class holds at that moment. The attributes on those getters keep them
''' out of the property grid and out of designer-generated code.
''' </summary>
Public Class ReportAlpha
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' ResourceName always reads as an empty string, and the setter discards any assignment, so a
    ''' value written here is never read back.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return ""
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' NewGenerator is pinned to True: reading always gives True, and assigning False has no
    ''' effect.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' FullResourceName behaves like ResourceName: it returns an empty string on every read and
    ''' ignores assignments.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return ""
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) hides the property from the designer's property grid, and Hidden visibility
    ''' stops the designer from writing it into serialized code; the same pair is on every section
    ''' and parameter accessor below.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionOne() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Ordinals map to zero-based indexes, so SectionOne reads index 0; each index is only
            ' valid while the loaded definition has that many sections.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionTwo() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionThree() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionFour() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionFive() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionSix() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionSeven() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionEight() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionNine() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' SectionNine reads index 8, so this accessor needs a definition with at least nine
            ' sections (indexes 0 through 8).
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ParameterOne() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are looked up by position in DataDefinition.ParameterFields, not by name,
            ' so reordering the report's parameters changes which field ParameterOne returns.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ParameterTwo() As CrystalDecisions.Shared.IParameterField
        Get
            ' ParameterTwo reads index 1, so it needs at least two parameter fields in the
            ' definition.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class
