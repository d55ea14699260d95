' Defines five report classes, each a ReportClass subclass that names an embedded report resource
' and exposes that report's sections and parameter fields through typed, designer-hidden
' properties. The two resource-name properties return the result of a call into [Module] with a
' fixed numeric argument, and their empty setters discard any assignment. Every section or
' parameter property resolves its object on each read by chaining three Friend Shared helpers: the
' document's definition, then its collection, then the item at a fixed zero-based index. Nothing
' is cached, so each read reflects whatever report is currently loaded into the instance.
' DetailReport2 exposes section indexes 0 through 9, the other four classes 0 through 7, and all
' five expose parameter fields 0 and 1.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Report wrapper with ten section accessors (indexes 0 to 9) and two parameter accessors (indexes
''' 0 and 1), all reached through the Friend Shared helpers at the end of the class.
''' </summary>
Public Class DetailReport2
    Inherits ReportClass

    ''' <summary>
    ''' The getter always returns the [Module].ur result for one fixed number, and the empty Set
    ''' lets an assignment compile while leaving the returned name unchanged.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return [Module].ur(Of String)(3860042078UI)
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True; the empty setter means no caller can change what this property reports.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Built the same way as ResourceName but from a separate call with a different constant, so
    ''' the two names are fixed independently of each other.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return [Module].up(Of String)(3573906761UI)
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) keeps the property out of the property grid, and the Hidden visibility
    ''' stops the designer from writing its value into generated code; every section and parameter
    ''' accessor below carries the same pair.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FirstSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Walks Me.ReportDefinition, then its Sections, then Item(0) on every read, so the
            ' result follows whatever report the instance currently holds.
            Return GetSection(GetSections(GetReportDefinition(Me)), 0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SecondSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Same chain as FirstSection with index 1; each accessor differs only in the
            ' zero-based position it asks for.
            Return GetSection(GetSections(GetReportDefinition(Me)), 1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ThirdSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FourthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 3)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FifthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 4)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SixthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5 is the sixth entry because positions count from zero.
            Return GetSection(GetSections(GetReportDefinition(Me)), 5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SeventhSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property EighthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 7)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property NinthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 8)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property TenthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 9 is the highest position any class here requests; it is reached only if the
            ' loaded report has at least ten sections, since the helper adds no range check of its
            ' own.
            Return GetSection(GetSections(GetReportDefinition(Me)), 9)
        End Get
    End Property

    ''' <summary>
    ''' Parameter fields come from the DataDefinition branch of the document, not the
    ''' ReportDefinition branch used by the section accessors.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FirstParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            ' Walks Me.DataDefinition, then its ParameterFields, then Item(0); the declared
            ' IParameterField type is satisfied by the ParameterFieldDefinition the helper
            ' returns.
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SecondParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 1 makes this the second parameter field; a report with only one parameter has
            ' no item at this position.
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 1)
        End Get
    End Property

    ''' <summary>
    ''' Adds nothing to the base ReportClass constructor; everything specific to this report comes
    ''' from the overridden properties above.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Takes any ReportDocument rather than this class, and the accessors pass Me, which works
    ''' because ReportClass derives from ReportDocument.
    ''' </summary>
    Friend Shared Function GetReportDefinition(e As ReportDocument) As ReportDefinition
        Return e.ReportDefinition
    End Function

    ''' <summary>
    ''' Second link of the section chain: turns a definition into its Sections collection.
    ''' </summary>
    Friend Shared Function GetSections(e As ReportDefinition) As Sections
        Return e.Sections
    End Function

    ''' <summary>
    ''' Final link of the section chain; the index passes straight to Sections.Item with no bounds
    ''' or null check here.
    ''' </summary>
    Friend Shared Function GetSection(e As Sections, index As Integer) As Section
        Return e.Item(index)
    End Function

    ''' <summary>
    ''' First link of the parameter chain, reading the data side of the same document.
    ''' </summary>
    Friend Shared Function GetDataDefinition(e As ReportDocument) As DataDefinition
        Return e.DataDefinition
    End Function

    ''' <summary>
    ''' Turns the data definition into its parameter field collection for GetParameterField.
    ''' </summary>
    Friend Shared Function GetParameterFields(e As DataDefinition) As ParameterFieldDefinitions
        Return e.ParameterFields
    End Function

    ''' <summary>
    ''' Returns the definition at a zero-based position; lookups by position depend on the order of
    ''' parameters in the loaded report.
    ''' </summary>
    Friend Shared Function GetParameterField(e As ParameterFieldDefinitions, index As Integer) As ParameterFieldDefinition
        Return e.Item(index)
    End Function
End Class

''' <summary>
''' Same shape as DetailReport2 but with eight section accessors (indexes 0 to 7) and its own pair
''' of resource names.
''' </summary>
Public Class SummaryReport2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Unlike DetailReport2, both names here come from [Module].up, each with its own fixed
            ' number; assignments through the empty setter are ignored.
            Return [Module].up(Of String)(3180041672UI)
        End Get
        Set
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Always True, matching every other class in the file.
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Fixed independently of ResourceName; changing one getter leaves the other unchanged.
            Return [Module].up(Of String)(398512960UI)
        End Get
        Set
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FirstSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Re-resolved through the three helpers on every read rather than stored in a field.
            Return GetSection(GetSections(GetReportDefinition(Me)), 0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SecondSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ThirdSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 2)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FourthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3 picks the fourth section of whichever report the instance holds.
            Return GetSection(GetSections(GetReportDefinition(Me)), 3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FifthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 4)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SixthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 5)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SeventhSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property EighthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 is the last section this class exposes; a report with more sections still
            ' loads, but the extra ones have no typed accessor here.
            Return GetSection(GetSections(GetReportDefinition(Me)), 7)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FirstParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            ' Reads the first parameter field from the data definition; the attributes keep this
            ' read-only value out of designer serialization.
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SecondParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            ' Second and final parameter accessor; a report needing more parameters would need
            ' another accessor at index 2.
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 1)
        End Get
    End Property

    ''' <summary>
    ''' Only forwards to the base constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Shared and Friend, so other code in the same assembly can reach a document's definition
    ''' without an instance of this class.
    ''' </summary>
    Friend Shared Function GetReportDefinition(e As ReportDocument) As ReportDefinition
        Return e.ReportDefinition
    End Function

    Friend Shared Function GetSections(e As ReportDefinition) As Sections
        Return e.Sections
    End Function

    Friend Shared Function GetSection(e As Sections, index As Integer) As Section
        ' Same unchecked lookup as in DetailReport2; the index from each accessor goes straight to
        ' Sections.Item.
        Return e.Item(index)
    End Function

    Friend Shared Function GetDataDefinition(e As ReportDocument) As DataDefinition
        Return e.DataDefinition
    End Function

    Friend Shared Function GetParameterFields(e As DataDefinition) As ParameterFieldDefinitions
        ' Supplies the collection that GetParameterField indexes into.
        Return e.ParameterFields
    End Function

    Friend Shared Function GetParameterField(e As ParameterFieldDefinitions, index As Integer) As ParameterFieldDefinition
        ' Returns the parameter definition at the given position; accessors only ever pass 0 or 1.
        Return e.Item(index)
    End Function
End Class

''' <summary>
''' Eight section accessors and two parameter accessors, resolved through this class's own copies of
''' the same six helpers.
''' </summary>
Public Class ItemListReport
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Returns the [Module].us result for one fixed number; the setter is a no-op.
            Return [Module].us(Of String)(3674462074UI)
        End Get
        Set
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Comes from [Module].uq rather than the us call used by ResourceName, each with its
            ' own constant.
            Return [Module].uq(Of String)(446568185UI)
        End Get
        Set
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FirstSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Starts the section chain at index 0, re-evaluated on each get.
            Return GetSection(GetSections(GetReportDefinition(Me)), 0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SecondSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 1)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property ThirdSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FourthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 3)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FifthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 selects the fifth section.
            Return GetSection(GetSections(GetReportDefinition(Me)), 4)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SixthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SeventhSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property EighthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Highest section position exposed by this class.
            Return GetSection(GetSections(GetReportDefinition(Me)), 7)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FirstParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter index 0, taken from the data side of the document.
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SecondParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 1)
        End Get
    End Property

    Public Sub New()
        ' No extra initialisation beyond the base constructor.
        MyBase.New()
    End Sub

    Friend Shared Function GetReportDefinition(e As ReportDocument) As ReportDefinition
        Return e.ReportDefinition
    End Function

    Friend Shared Function GetSections(e As ReportDefinition) As Sections
        Return e.Sections
    End Function

    Friend Shared Function GetSection(e As Sections, index As Integer) As Section
        ' Passes the index through unchanged; this class keeps the same zero-based convention as
        ' the others.
        Return e.Item(index)
    End Function

    Friend Shared Function GetDataDefinition(e As ReportDocument) As DataDefinition
        Return e.DataDefinition
    End Function

    Friend Shared Function GetParameterFields(e As DataDefinition) As ParameterFieldDefinitions
        Return e.ParameterFields
    End Function

    Friend Shared Function GetParameterField(e As ParameterFieldDefinitions, index As Integer) As ParameterFieldDefinition
        ' Last link of the parameter chain; the result is what FirstParameterField and
        ' SecondParameterField return.
        Return e.Item(index)
    End Function
End Class

''' <summary>
''' Eight section accessors and two parameter accessors, laid out exactly like ItemListReport.
''' </summary>
Public Class CustomerListReport
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Fixed name from a [Module].us call; assigning to the property has no effect.
            Return [Module].us(Of String)(2239003899UI)
        End Get
        Set
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Also from [Module].us but with a different constant, so the two names stay
            ' independent.
            Return [Module].us(Of String)(4185239107UI)
        End Get
        Set
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FirstSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 through the same three-step chain as the other classes.
            Return GetSection(GetSections(GetReportDefinition(Me)), 0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SecondSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ThirdSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FourthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 3)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FifthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SixthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SeventhSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 6)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property EighthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 is the final section accessor in this class.
            Return GetSection(GetSections(GetReportDefinition(Me)), 7)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FirstParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SecondParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter index 1; the report must define at least two parameters for this position
            ' to exist.
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 1)
        End Get
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Friend Shared Function GetReportDefinition(e As ReportDocument) As ReportDefinition
        Return e.ReportDefinition
    End Function

    Friend Shared Function GetSections(e As ReportDefinition) As Sections
        Return e.Sections
    End Function

    Friend Shared Function GetSection(e As Sections, index As Integer) As Section
        ' No bounds check here, matching the other classes' copies of this helper.
        Return e.Item(index)
    End Function

    Friend Shared Function GetDataDefinition(e As ReportDocument) As DataDefinition
        Return e.DataDefinition
    End Function

    Friend Shared Function GetParameterFields(e As DataDefinition) As ParameterFieldDefinitions
        Return e.ParameterFields
    End Function

    Friend Shared Function GetParameterField(e As ParameterFieldDefinitions, index As Integer) As ParameterFieldDefinition
        Return e.Item(index)
    End Function
End Class

''' <summary>
''' Last of the five wrappers, with eight section accessors and two parameter accessors.
''' </summary>
Public Class InvoiceReport2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Returns the [Module].ut result for a fixed number; the empty setter discards
            ' assignments.
            Return [Module].ut(Of String)(3169691506UI)
        End Get
        Set
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' From a [Module].uq call, so this class draws its two names from different calls, as
            ' ItemListReport does.
            Return [Module].uq(Of String)(3671711277UI)
        End Get
        Set
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property FirstSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Fetched afresh on each read through the definition and section helpers below.
            Return GetSection(GetSections(GetReportDefinition(Me)), 0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SecondSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 1)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property ThirdSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FourthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FifthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 4)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SixthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SeventhSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return GetSection(GetSections(GetReportDefinition(Me)), 6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property EighthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Highest section index this class asks for.
            Return GetSection(GetSections(GetReportDefinition(Me)), 7)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FirstParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            ' First parameter field, resolved through the data definition on every get.
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property SecondParameterField() As CrystalDecisions.Shared.IParameterField
        Get
            ' Second parameter field, index 1.
            Return GetParameterField(GetParameterFields(GetDataDefinition(Me)), 1)
        End Get
    End Property

    Public Sub New()
        ' Only the base constructor runs.
        MyBase.New()
    End Sub

    Friend Shared Function GetReportDefinition(e As ReportDocument) As ReportDefinition
        Return e.ReportDefinition
    End Function

    Friend Shared Function GetSections(e As ReportDefinition) As Sections
        Return e.Sections
    End Function

    Friend Shared Function GetSection(e As Sections, index As Integer) As Section
        ' The index goes straight to Sections.Item with nothing checked here.
        Return e.Item(index)
    End Function

    Friend Shared Function GetDataDefinition(e As ReportDocument) As DataDefinition
        Return e.DataDefinition
    End Function

    Friend Shared Function GetParameterFields(e As DataDefinition) As ParameterFieldDefinitions
        Return e.ParameterFields
    End Function

    Friend Shared Function GetParameterField(e As ParameterFieldDefinitions, index As Integer) As ParameterFieldDefinition
        ' Returns the parameter definition at the requested position for the two parameter
        ' accessors above.
        Return e.Item(index)
    End Function
End Class
