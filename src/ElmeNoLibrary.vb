''' <summary>
''' Loads per-installation settings and exposes two embedded Crystal Reports layouts as typed
''' classes. LoadConfiguration reads values from tbl_Security through a shared DataAccess3 instance.
''' It turns a stored text into a DateTime by swapping eleven codes for characters, then reformats
''' that date with a pattern read from the same table. It then matches pn.bvxy against a fixed list
''' of identifiers and writes a set name to pn.bvya plus module-level mode and display fields, so
''' code reading those fields must run after LoadConfiguration. SummaryReport and DetailReport only
''' name their layout resource and map fixed section and parameter positions.
''' </summary>
Module ConfigurationLoader
    ''' <summary>
    ''' Set only by LoadConfiguration from the substituted text, then reformatted into pn.bwki.
    ''' </summary>
    Private _decodedDate As DateTime
    ''' <summary>
    ''' Reused for each SQL text LoadConfiguration sends, so after the call it holds the last query
    ''' issued.
    ''' </summary>
    Private _query As String
    ''' <summary>
    ''' These three have no initializer and LoadConfiguration never assigns them, so they stay
    ''' Nothing unless other code sets them.
    ''' </summary>
    Public _cacheKey As String
    Public _reportTitle As String
    Public _reportFooter As String
    ''' <summary>
    ''' Defaults survive only when pn.bvxy matches no case and lacks CLIENT_GROUP; every matched
    ''' case sets _mode to 1 and _offset to 0.
    ''' </summary>
    Public _mode As Integer = 1
    Public _offset As Integer = 1
    ''' <summary>
    ''' Initial prefix and suffix; every matched case overwrites both with its own TEXT_ pair.
    ''' </summary>
    Public _prefix As String = "TEXT_1"
    Public _suffix As String = "TEXT_2"
    ''' <summary>
    ''' False until a matched case sets it True; LoadConfiguration never sets it back to False, so a
    ''' later unmatched call keeps an earlier True.
    ''' </summary>
    Public _isEnabled As Boolean = False
    ''' <summary>
    ''' One DataAccess3 instance, shared by every query LoadConfiguration issues.
    ''' </summary>
    Dim _dataAccess As New DataAccess3
    Public _isLocked As Boolean = False
    ''' <summary>
    ''' Only the CLIENT_17, CLIENT_18 and CLIENT_19 case reassigns these display texts and counters;
    ''' for every other identifier they keep these initial values.
    ''' </summary>
    Public _headerText As String = "TEXT_3"
    Public _footerText As String = "TEXT_4"
    Public _titleText As String = "TEXT_5"
    Public _subtitleText As String = "TEXT_3"
    Public _noteText As String = "TEXT_5"
    Public _retryCount As Integer = 0
    ''' <summary>
    ''' LoadConfiguration never assigns _prefixText, _separatorText, _suffixText or _emptyText, so
    ''' they keep these initial values through it.
    ''' </summary>
    Public _prefixText As String = "TEXT_5"
    Public _separatorText As String = "TEXT_2"
    Public _suffixText As String = "TEXT_5"
    Public _emptyText As String = "TEXT_6"
    Public _rowCount As Integer = 0
    Public _columnCount As Integer = 0

    ''' <summary>
    ''' Needs pn.bvxy set beforehand, and on the non-SB branch also pn.bvze. Any failing query, CStr
    ''' or CDate conversion throws out of the method, and fields already written keep their new
    ''' values.
    ''' </summary>
    Sub LoadConfiguration()
        ' Row U_Code=1 supplies the text used further down as the Format pattern for the decoded
        ' date.
        _query = "select * from tbl_Security where U_Code=1"
        ' Stored before any date handling, so pn.bwji is already set even if a later step throws.
        pn.bwji = CStr(_dataAccess.byob(_query))
        Dim d As String = ""
        ' String.Contains is case-sensitive and matches SB anywhere in the identifier, so any
        ' identifier holding that substring takes the database branch.
        If pn.bvxy.Contains("SB") Then
            ' For this branch the encoded date text comes from row U_Code=10 rather than from
            ' pn.bvze.
            _query = "select * from tbl_Security where U_Code=10"
            d = CStr(_dataAccess.byob(_query))
        Else
            ' First row of the first table; an empty table throws here, and a DBNull value makes
            ' CStr throw.
            d = CStr(pn.bvze.Tables(0).Rows(0)("COLUMN_1"))
        End If
        ' The eleven Replace calls run in sequence over the whole string, each replacing every
        ' occurrence, so text produced by one step can be matched by a later one and reordering
        ' them can change the result.
        d = d.Replace("CODE_01", "CHAR_01")
        d = d.Replace("CODE_02", "CHAR_02")
        d = d.Replace("CODE_03", "CHAR_03")
        d = d.Replace("CODE_04", "CHAR_04")
        d = d.Replace("CODE_05", "CHAR_05")
        d = d.Replace("CODE_06", "CHAR_06")
        d = d.Replace("CODE_07", "CHAR_07")
        d = d.Replace("CODE_08", "CHAR_08")
        d = d.Replace("CODE_09", "CHAR_09")
        d = d.Replace("CODE_10", "CHAR_10")
        d = d.Replace("CODE_11", "CHAR_11")
        ' CDate parses with the current culture's date rules, so the substituted text must form a
        ' date that culture accepts; an empty or unparsable string throws InvalidCastException.
        _decodedDate = CDate(d)

        ' Formats the date to text with the pattern from pn.bwji and parses that text back, so
        ' parts the pattern omits are lost: with pattern yyyy-MM, the day and time drop out and
        ' the result falls on day 1 at midnight. A pattern whose output the culture cannot parse
        ' throws.
        pn.bwki = CDate(Format(_decodedDate, pn.bwji))
        ' Identifiers are matched exactly. An identifier that matches no case and lacks
        ' CLIENT_GROUP leaves pn.bvya and all module fields as they were, whether defaults or
        ' values from an earlier call.
        Select Case pn.bvxy
            ' Every named case sets pn.bvya to one of SET_A to SET_F plus a _prefix and _suffix
            ' pair, with _mode 1, _offset 0 and _isEnabled True; for example, CLIENT_01 gives
            ' SET_A, TEXT_7, TEXT_2.
            Case "CLIENT_01"
                pn.bvya = "SET_A"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_7" : _suffix = "TEXT_2" : _isEnabled = True
            Case "CLIENT_02"
                pn.bvya = "SET_B"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_1" : _suffix = "TEXT_6" : _isEnabled = True
            Case "CLIENT_03"
                pn.bvya = "SET_C"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_8" : _suffix = "TEXT_6" : _isEnabled = True
            ' CLIENT_02 and CLIENT_04 share SET_B and suffix TEXT_6 but differ in prefix, TEXT_1
            ' against TEXT_7, so sharing a set does not imply sharing prefix and suffix.
            Case "CLIENT_04"
                pn.bvya = "SET_B"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_7" : _suffix = "TEXT_6" : _isEnabled = True
            Case "CLIENT_05"
                pn.bvya = "SET_C"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_9" : _suffix = "TEXT_6" : _isEnabled = True
            Case "CLIENT_06"
                pn.bvya = "SET_D"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_7" : _suffix = "TEXT_2" : _isEnabled = True
            Case "CLIENT_07"
                pn.bvya = "SET_D"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_10" : _suffix = "TEXT_6" : _isEnabled = True
            Case "CLIENT_08"
                pn.bvya = "SET_E"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_8" : _suffix = "TEXT_2" : _isEnabled = True
            Case "CLIENT_09"
                pn.bvya = "SET_B"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_1" : _suffix = "TEXT_2" : _isEnabled = True
            ' CLIENT_10 repeats CLIENT_05 exactly (SET_C, TEXT_9, TEXT_6), so editing one entry
            ' without the other makes them diverge.
            Case "CLIENT_10"
                pn.bvya = "SET_C"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_9" : _suffix = "TEXT_6" : _isEnabled = True
            Case "CLIENT_11"
                pn.bvya = "SET_B"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_9" : _suffix = "TEXT_6" : _isEnabled = True
            Case "CLIENT_12"
                pn.bvya = "SET_B"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_8" : _suffix = "TEXT_4" : _isEnabled = True
            Case "CLIENT_13"
                pn.bvya = "SET_A"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_8" : _suffix = "TEXT_6" : _isEnabled = True
            Case "CLIENT_14"
                pn.bvya = "SET_D"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_8" : _suffix = "TEXT_5" : _isEnabled = True
            Case "CLIENT_15"
                pn.bvya = "SET_D"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_7" : _suffix = "TEXT_5" : _isEnabled = True
            Case "CLIENT_16"
                pn.bvya = "SET_A"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_9" : _suffix = "TEXT_6" : _isEnabled = True
            ' The only multi-identifier case and the only one that also sets display texts.
            ' Header, footer, title, subtitle and note move off their defaults, while the three
            ' counters are set to 0, equal to their initial values. A later call with another
            ' identifier does not restore these texts.
            Case "CLIENT_17", "CLIENT_18", "CLIENT_19"
                _headerText = "TEXT_9"
                _footerText = "TEXT_10"
                _titleText = "TEXT_1"
                _subtitleText = "TEXT_1"
                _noteText = "TEXT_1"
                _retryCount = 0
                _rowCount = 0
                _columnCount = 0
                pn.bvya = "SET_B"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_8" : _suffix = "TEXT_5" : _isEnabled = True
            Case "CLIENT_20"
                pn.bvya = "SET_F"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_10" : _suffix = "TEXT_4" : _isEnabled = True
            Case "CLIENT_21"
                pn.bvya = "SET_D"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_1" : _suffix = "TEXT_3" : _isEnabled = True
            Case "CLIENT_22"
                pn.bvya = "SET_E"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_10" : _suffix = "TEXT_4" : _isEnabled = True
            Case "CLIENT_23"
                pn.bvya = "SET_E"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_10" : _suffix = "TEXT_5" : _isEnabled = True
            ' CLIENT_24 assigns the same set, prefix and suffix as the CLIENT_GROUP fallback
            ' below.
            Case "CLIENT_24"
                pn.bvya = "SET_E"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_10" : _suffix = "TEXT_2" : _isEnabled = True
            Case "CLIENT_25"
                pn.bvya = "SET_B"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_1" : _suffix = "TEXT_5" : _isEnabled = True
            Case "CLIENT_26"
                pn.bvya = "SET_C"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_10" : _suffix = "TEXT_5" : _isEnabled = True
            Case "CLIENT_27"
                pn.bvya = "SET_A"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_7" : _suffix = "TEXT_3" : _isEnabled = True
            Case "CLIENT_28"
                pn.bvya = "SET_D"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_9" : _suffix = "TEXT_5" : _isEnabled = True
            Case "CLIENT_29"
                pn.bvya = "SET_E"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_7" : _suffix = "TEXT_6" : _isEnabled = True
            Case "CLIENT_30"
                pn.bvya = "SET_E"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_8" : _suffix = "TEXT_3" : _isEnabled = True
            Case "CLIENT_31"
                pn.bvya = "SET_B"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_9" : _suffix = "TEXT_3" : _isEnabled = True
            Case "CLIENT_32"
                pn.bvya = "SET_C"
                _mode = 1 : _offset = 0 : _prefix = "TEXT_1" : _suffix = "TEXT_3" : _isEnabled = True
            ' Reached only when no literal matched, so an exactly listed identifier always wins.
            ' Contains is case-sensitive and matches CLIENT_GROUP anywhere in the identifier; a
            ' match gives SET_E with TEXT_10 and TEXT_2.
            Case Else
                If pn.bvxy.Contains("CLIENT_GROUP") Then
                    pn.bvya = "SET_E"
                    _mode = 1 : _offset = 0 : _prefix = "TEXT_10" : _suffix = "TEXT_2" : _isEnabled = True
                End If
        End Select
    End Sub

End Module
''' <summary>
''' Summary report bound to the embedded layout ElmeNoAutoRpt.rpt. The typed section and parameter
''' properties only index into that layout.
''' </summary>
Public Class SummaryReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Names the embedded layout the ReportClass base loads; the empty setter discards assignments,
    ''' so the layout cannot be switched through this property.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ElmeNoAutoRpt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' Always True; the empty setter discards any assignment.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Returns the same bare name as ResourceName, and likewise ignores assignments.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ElmeNoAutoRpt.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' In this layout, PageHeaderSection is index 0 and ReportHeaderSection is 1, followed by
    ''' detail, group header, group footer, report footer and page footer at 2 to 6. The attributes
    ''' hide these properties from the property grid and the designer serializer.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property PageHeaderSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections is indexed by position, so adding or reordering sections in the layout
            ' points these properties at different sections without any error.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property ReportHeaderSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property DetailSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property GroupHeaderSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property GroupFooterSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property ReportFooterSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property PageFooterSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property FirstParameterField() As CrystalDecisions.[Shared].IParameterField
        Get
            ' Positional index 0 follows the parameter order stored in the layout, not a parameter
            ' name.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class
''' <summary>
''' Detail report bound to the embedded layout ElmeNoAutoRptGrand.rpt. It has nine sections and
''' six parameters.
''' </summary>
Public Class DetailReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Uses ElmeNoAutoRptGrand.rpt; ResourceName and FullResourceName return the same name, and
    ''' both setters discard assignments.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ElmeNoAutoRptGrand.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "ElmeNoAutoRptGrand.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    ''' <summary>
    ''' Here ReportHeaderSection is index 0 and PageHeaderSection is 1, the reverse of
    ''' SummaryReport, so the same property name maps to different positions in the two classes.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property ReportHeaderSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property PageHeaderSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property GroupHeaderSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property DetailSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property GroupFooterSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property PageFooterSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property ReportFooterSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 7 and 8 go beyond anything SummaryReport exposes, so these two properties depend on
    ''' the longer section list of this layout.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property SubreportSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property TrailerSection() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' The six parameter properties map ParameterFields 0 to 5 in order; if the layout holds fewer
    ''' parameters, the higher-numbered properties fail when read.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property FirstParameterField() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property SecondParameterField() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property ThirdParameterField() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property FourthParameterField() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)>
    Public ReadOnly Property FifthParameterField() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property SixthParameterField() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

End Class
