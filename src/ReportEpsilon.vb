''' <summary>
''' Wraps a Crystal Reports ReportClass with named, read-only views of seven sections of its report
''' definition and two of its parameter fields. Three inherited properties are overridden to return
''' fixed values and ignore writes. Each view resolves its target by a hard-coded zero-based index
''' at the moment it is read. Its member set matches ReportDelta.
''' </summary>
Public Class ReportEpsilon
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' ResourceName is fixed at an empty string, and whatever is assigned is dropped by the empty
    ''' setter.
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
    ''' Every read of NewGenerator yields True, and because the setter is empty, an assignment of
    ''' False is lost.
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
    ''' FullResourceName mirrors ResourceName: reads give an empty string and writes have no effect.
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
    ''' The two attributes hide this accessor from the property grid and stop the designer from
    ''' serializing it; the section and parameter accessors that follow carry the same pair.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SectionOne() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' With zero-based indexing, SectionOne through SectionSeven read Sections(0) through
            ' Sections(6), so a definition with fewer than seven sections leaves the upper
            ' accessors without a valid index.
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
    Public ReadOnly Property ParameterOne() As CrystalDecisions.Shared.IParameterField
        Get
            ' Fields are chosen by position rather than name, so ParameterOne is whichever
            ' parameter the definition lists first.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ParameterTwo() As CrystalDecisions.Shared.IParameterField
        Get
            ' ParameterTwo reads index 1, which assumes the definition has two or more parameter
            ' fields.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class
