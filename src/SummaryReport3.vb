' Typed Crystal Reports wrapper for the layout embedded as rc.rpt; its title matches
' InvoiceReport3's except for reading A3 in place of A4, and its members mirror that class one for
' one. The overrides fix resource name, prompting and title, ignoring any assignment. Nine section
' accessors and one parameter accessor return parts of the loaded layout by zero-based position.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class SummaryReport3
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' rc.rpt is the only link between this class and its layout file; InvoiceReport3 uses
            ' rd.rpt, so swapping the two literals would swap the layouts the two classes load.
            Return "rc.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property


    Public Overrides Property EnableParameterPrompting() As Boolean
        Get
            ' Constant True; the setter drops assignments, so every instance prompts for unset
            ' parameter values.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property


    Public Overrides Property FullResourceName() As String
        Get
            ' Title string, trailing space included, returned unchanged on every read.
            Return "تقرير قيود بمراكز الصرافة التفصيلي حجم A3 "
        End Get
        Set
            'Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Sections(0) through Sections(8) are read at the same positions as in InvoiceReport3, so code
    ''' that treats both classes alike relies on the two layouts keeping nine sections in matching
    ''' order.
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
    ''' Highest section index exposed; rc.rpt needs at least nine sections for this read to resolve.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportSection8() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property


    ''' <summary>
    ''' A single positional parameter accessor, as in InvoiceReport3, so the same parameter-setting
    ''' code can target either class provided the first parameter means the same in both layouts.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ParameterFieldAt0() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class
