''' <summary>
''' Exposes a Crystal Reports ReportClass through named accessors for the first eight sections of
''' its report definition and its first two parameter fields, with three inherited properties fixed
''' to constant values. Each accessor indexes straight into the base class's collections on every
''' read, so the results track the currently loaded definition rather than a copy held here. Unlike
''' ReportAlpha and ReportGamma, no accessor here reaches a ninth section.
''' </summary>
Public Class ReportBeta
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' An empty string comes back on every read, and the setter drops the incoming value, so
    ''' ResourceName cannot be changed through this class.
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
    ''' NewGenerator reports True unconditionally, and because the setter is empty, assignments
    ''' leave it True.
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
    ''' FullResourceName is empty on every read and ignores writes, matching ResourceName above.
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
    ''' Both attributes keep this accessor out of design-time tooling: it is not listed in the
    ''' property grid and not serialized into designer code. Every accessor below carries the same
    ''' pair.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionOne() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Named ordinals are one ahead of the zero-based index, so SectionOne is Sections(0)
            ' and SectionEight is Sections(7).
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
            ' The highest index used is 7, so the loaded definition needs at least eight sections
            ' for every accessor to resolve.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ParameterOne() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter accessors pick fields by position: ParameterOne is the first entry of
            ' ParameterFields, whatever its name.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ParameterTwo() As CrystalDecisions.Shared.IParameterField
        Get
            ' ParameterTwo uses index 1, so it depends on the definition declaring at least two
            ' parameter fields.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class
