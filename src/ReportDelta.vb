''' <summary>
''' Gives typed access to a Crystal Reports ReportClass through seven section accessors and two
''' parameter-field accessors over the report definition, plus three inherited properties held at
''' constant values. Each accessor indexes the base class's collections every time it is read, and
''' nothing is stored in this class. It stops at seven sections, fewer than ReportAlpha, ReportBeta
''' and ReportGamma.
''' </summary>
Public Class ReportDelta
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Reads always return an empty string and writes are discarded, so ResourceName stays empty
    ''' for the life of the object.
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
    ''' NewGenerator always reports True, and the setter does nothing, so False can never be stored.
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
    ''' FullResourceName follows the same pattern as ResourceName: it is always empty and ignores
    ''' assignments.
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
    ''' Browsable(False) keeps the accessor off the property grid, and
    ''' DesignerSerializationVisibility.Hidden keeps it out of generated designer code; each section
    ''' and parameter accessor here repeats this pair.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionOne() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section accessors subtract one from their ordinal name to get the zero-based index,
            ' so SectionOne is index 0.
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
            ' SectionSeven, at index 6, is the last section accessor and requires a report
            ' definition with at least seven sections.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ParameterOne() As CrystalDecisions.Shared.IParameterField
        Get
            ' ParameterOne and ParameterTwo select fields by position in ParameterFields (indexes
            ' 0 and 1), so the definition must declare at least two parameters, and their order
            ' decides what each accessor returns.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ParameterTwo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class
