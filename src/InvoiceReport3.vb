' Typed Crystal Reports wrapper for the layout embedded as rd.rpt, whose title differs from
' SummaryReport3's only in reading A4 instead of A3. Fixed overrides supply the resource name,
' enable parameter prompting and give the title, each ignoring assignment. Nine positional section
' accessors and a single parameter accessor expose the loaded layout's parts by index.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class InvoiceReport3
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Renaming the embedded file requires changing this literal too; within this class
            ' nothing else ties it to rd.rpt.
            Return "rd.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property


    Public Overrides Property EnableParameterPrompting() As Boolean
        Get
            ' With prompting on, the one parameter reachable through ParameterFieldAt0 is
            ' requested from the user if the caller has not supplied it.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property


    Public Overrides Property FullResourceName() As String
        Get
            ' Fixed title; the empty setter keeps callers from replacing it.
            Return "تقرير قيود بمراكز الصرافة التفصيلي حجم A4 "
        End Get
        Set
            'Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Same positional scheme as the other report classes: Sections(0) is the first section in
    ''' rd.rpt's order.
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
    ''' Index 8 assumes rd.rpt has at least nine sections.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection8() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property


    ''' <summary>
    ''' Only index 0 is exposed, matching a layout with a single parameter; any further parameters
    ''' added to rd.rpt would need their own accessor or a direct lookup on ParameterFields.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt0() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class
