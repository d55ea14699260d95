' Runs a DevExpress form that lists records in GridControl1, opens one into GroupBox1 and its
' detail fields, and checks entries against the XN_VanChuyen table before writing to it.
' InitializeForm binds the lookup and search editors through the BindLookUp and Bind...Search
' helpers, which each fill a DataSet through clsFunc and point the editor at its first table, then
' sets the list state. LoadReportData switches to the entry state, fills default values and
' rebuilds the one-row summary grid with BuildSummaryTable, while ClearInputFields and the reset
' helpers return to the list state. The shared intStatus is 1 after LoadReportData, 0 after
' EnterBrowseMode and -1 after ClearInputFields, and ConfirmAndClose reads it to decide whether to
' ask before closing.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query here goes through clsFunc: FillDataSet loads rows into a DataSet,
    ''' ExecuteNonQuery runs a statement, and the result of byob is converted with CInt or CStr and
    ''' used as one value.
    ''' </summary>
    Dim clsFunc As New DataAccess3
    ''' <summary>
    ''' Shared scratch text for queries that every method overwrites, so it only holds the current
    ''' query right after it is assigned.
    ''' </summary>
    Dim stSQL As String
    ''' <summary>
    ''' Form state that ConfirmAndClose reads: -1 after ClearInputFields, 0 after EnterBrowseMode, 1
    ''' after LoadReportData.
    ''' </summary>
    Dim intStatus As Integer
    ''' <summary>
    ''' Declared without New, so LoadPeriodComboBox needs it to reference a DataSet before its first
    ''' call, or Clear fails.
    ''' </summary>
    Dim dsData As DataSet
    Dim intFirstRecordId As Integer
    ''' <summary>
    ''' Set by InitializeForm from GetRecordId and appended to the Label4 number in the first
    ''' duplicate check of ValidateAndSave.
    ''' </summary>
    Dim intSecondRecordId As Integer
    ''' <summary>
    ''' Read by BuildSummaryTable, which takes the default of one summary column from its first
    ''' table.
    ''' </summary>
    Dim dsSummary As DataSet
    ''' <summary>
    ''' LoadReportData copies values from rows 0 and 1 of its first table, so that table needs at
    ''' least two rows.
    ''' </summary>
    Dim dsDefaults As DataSet
    ''' <summary>
    ''' LoadReportData checks this set and the next three for a single row, and when one is found it
    ''' preselects that row in the matching lookup.
    ''' </summary>
    Dim dsLookUpEdit7 As DataSet
    Dim dsCategory As DataSet
    Dim dsCustomer As DataSet
    Dim dsBranch As DataSet
    Dim intThirdRecordId As Integer
    Dim intFourthRecordId As Integer
    ''' <summary>
    ''' Rebuilt by BuildSummaryTable on each call and bound to GridControl2. ClearInputFields
    ''' unbinds it.
    ''' </summary>
    Dim tblCaculation As DataTable

    Friend dtpToDate As System.Windows.Forms.DateTimePicker
    Friend dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend btnFinish As System.Windows.Forms.Button
    Friend btnRefresh As System.Windows.Forms.Button
    Friend btnClose As System.Windows.Forms.Button
    Friend btnExport As System.Windows.Forms.Button
    Friend btnPreview As System.Windows.Forms.Button
    Friend GridControl1 As DevExpress.XtraGrid.GridControl
    Friend GroupBox1 As System.Windows.Forms.GroupBox
    Friend GridControl2 As DevExpress.XtraGrid.GridControl
    Friend RepositoryItemSearchLookUpEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend LookUpEdit12 As DevExpress.XtraEditors.LookUpEdit
    Friend LookUpEdit7 As DevExpress.XtraEditors.LookUpEdit
    Friend LookUpEdit3 As DevExpress.XtraEditors.LookUpEdit
    Friend DateTimePicker36 As System.Windows.Forms.DateTimePicker
    Friend TextBox13 As System.Windows.Forms.TextBox
    Friend TextBox14 As System.Windows.Forms.TextBox
    Friend TextBox17 As System.Windows.Forms.TextBox
    Friend TextBox19 As System.Windows.Forms.TextBox
    Friend TextBox24 As System.Windows.Forms.TextBox
    Friend TextBox26 As System.Windows.Forms.TextBox
    Friend TextBox27 As System.Windows.Forms.TextBox
    Friend TextBox31 As System.Windows.Forms.TextBox
    Friend TextBox32 As System.Windows.Forms.TextBox
    Friend GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend RepositoryItemSearchLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend TabPage2 As System.Windows.Forms.TabPage
    Friend LookUpEdit2 As DevExpress.XtraEditors.LookUpEdit
    Friend LookUpEdit1 As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Runs three existence checks on XN_VanChuyen and stops at the first one that finds a row,
    ''' showing an already-exists message. Only when all three pass does it go on to the updates.
    ''' Label4 and Label3 must hold numeric text, because CDbl raises an InvalidCastException on
    ''' anything else.
    ''' </summary>
    Public Sub ValidateAndSave()
        ' The number and the ID are joined as text, not added: Label4 "125" with intSecondRecordId
        ' 7 gives the compared value "1257".
        stSQL = "select ID from XN_VanChuyen where [Sohieu] = N'" & CDbl(Label4.Text) & "" & intSecondRecordId & "'"
        If CInt(clsFunc.byob(stSQL)) > 0 Then
            MsgBox("Đơn nhập kho đá này đã tồn tại", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Same guard against the Ngay column, compared with the Label4 number as text.
        stSQL = "select ID from XN_VanChuyen where [Ngay] = N'" & CDbl(Label4.Text) & "'"
        If CInt(clsFunc.byob(stSQL)) > 0 Then
            MsgBox("Đơn nhập kho đá này đã tồn tại", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Last guard: a row whose Sohieu equals the bare Label4 number also blocks the save.
        stSQL = "select ID from XN_VanChuyen where [Sohieu] = N'" & CDbl(Label4.Text) & "'"
        If CInt(clsFunc.byob(stSQL)) > 0 Then
            MsgBox("Đơn nhập kho đá này đã tồn tại", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' With Label2 blank, the row's Sohieu is filled from its own ID, so ID 125 gets Sohieu
        ' '125'.
        If Trim(Label2.Text) = "" Then
            stSQL = "Update XN_VanChuyen set Sohieu = N'' + Cast(ID as nvarchar) " _
                   & "where ID = " & CDbl(Label4.Text) & ""
            clsFunc.ExecuteNonQuery(stSQL)
        End If
        ' When both labels are blank, this repeats the same update, and Sohieu still ends as the
        ' ID text.
        If Trim(PhoneCaptionLabel.Text) = "" Then
            stSQL = "Update XN_VanChuyen set Sohieu = N'' + Cast(ID as nvarchar) " _
                   & "where ID = " & CDbl(Label4.Text) & ""
            clsFunc.ExecuteNonQuery(stSQL)
        End If

        stSQL = "" & CDbl(Label3.Text)
        clsFunc.ExecuteNonQuery(stSQL)

        stSQL = "" & CDbl(Label4.Text)
        clsFunc.ExecuteNonQuery(stSQL)

    End Sub

    ''' <summary>
    ''' Fills the lookup from the query and points it at the first table. That table must exist, or
    ''' Tables(0) raises an error. The column captioned with Value is the one the user sees in the
    ''' 300-pixel popup.
    ''' </summary>
    Public Sub BindLookUpBasic(ByVal e As LookUpEdit, ByVal sqlstring As String, ByVal Value As String)
        Dim ds As New DataSet
        stSQL = sqlstring
        clsFunc.FillDataSet(stSQL, ds)
        e.Properties.DataSource = ds.Tables(0)
        e.Properties.DisplayMember = ""
        e.Properties.ValueMember = ""
        ' Columns can only be looked up by name after PopulateColumns has built them from the
        ' bound table, so the visibility and caption lines must follow it.
        e.Properties.PopulateColumns()
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Caption = Value
        e.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Same binding as BindLookUpBasic, but with a 1000-pixel popup and more columns hidden, so the
    ''' wide popup shows only the remaining fields.
    ''' </summary>
    Public Sub BindLookUpWide(ByVal e As LookUpEdit, ByVal sqlstring As String, ByVal Value As String)
        Dim ds As New DataSet
        stSQL = sqlstring
        clsFunc.FillDataSet(stSQL, ds)
        e.Properties.DataSource = ds.Tables(0)
        e.Properties.DisplayMember = ""
        e.Properties.ValueMember = ""
        e.Properties.PopulateColumns()
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Caption = Value
        e.Properties.Columns("").Caption = ""
        e.Properties.PopupWidth = 1000
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Binds like BindLookUpWide, but the display column and some captions and hidden columns
    ''' depend on the AppSettings.bwbm setting and on the Value passed in.
    ''' </summary>
    Public Sub BindLookUpWithFilter(ByVal e As LookUpEdit, ByVal sqlstring As String, ByVal Value As String)
        Dim ds As New DataSet
        stSQL = sqlstring
        clsFunc.FillDataSet(stSQL, ds)
        e.Properties.DataSource = ds.Tables(0)
        ' UCase is applied to the setting before the comparison, so a setting written in lower
        ' case takes the same branch as in upper case.
        If UCase(AppSettings.bwbm) = "" Then
            e.Properties.DisplayMember = ""
        Else
            e.Properties.DisplayMember = ""
        End If
        e.Properties.ValueMember = ""
        e.Properties.PopulateColumns()
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Caption = Value
        e.Properties.PopupWidth = 1000
        e.Properties.Columns("").Visible = False
        e.Properties.Columns("").Visible = False
        ' The extra caption is only applied when the caller passes this particular Value.
        If Value = "" Then
            e.Properties.Columns("").Caption = ""
        End If
        ' Second check of the same setting: it hides one more column and renames another, applied
        ' after the general layout above.
        If UCase(AppSettings.bwbm) = "" Then
            e.Properties.Columns("").Visible = False
            e.Properties.Columns("").Caption = ""
        End If
    End Sub

    ''' <summary>
    ''' Binds with all fields visible, captions one column with Value and opens a 600-pixel popup.
    ''' </summary>
    Public Sub BindLookUpShort(ByVal e As LookUpEdit, ByVal sqlstring As String, ByVal Value As String)
        Dim ds As New DataSet
        stSQL = sqlstring
        clsFunc.FillDataSet(stSQL, ds)
        e.Properties.DataSource = ds.Tables(0)
        e.Properties.DisplayMember = ""
        e.Properties.ValueMember = ""
        e.Properties.PopulateColumns()
        e.Properties.Columns("").Caption = Value
        e.Properties.PopupWidth = 600
    End Sub

    ''' <summary>
    ''' Same steps and 600-pixel width as BindLookUpShort, used by InitializeForm for LookUpEdit1.
    ''' </summary>
    Public Sub BindLookUpMedium(ByVal e As LookUpEdit, ByVal sqlstring As String, ByVal Value As String)
        Dim ds As New DataSet
        stSQL = sqlstring
        clsFunc.FillDataSet(stSQL, ds)
        e.Properties.DataSource = ds.Tables(0)
        e.Properties.DisplayMember = ""
        e.Properties.ValueMember = ""
        e.Properties.PopulateColumns()
        e.Properties.Columns("").Caption = Value
        e.Properties.PopupWidth = 600
    End Sub

    ''' <summary>
    ''' Binds the grid-cell search editor RepositoryItemSearchLookUpEdit3 to its query. Every grid
    ''' cell that uses this repository item shares this one data source.
    ''' </summary>
    Public Sub BindCustomerSearch()
        Dim ds As New DataSet
        stSQL = ""
        clsFunc.FillDataSet(stSQL, ds)
        Me.RepositoryItemSearchLookUpEdit3.DataSource = ds.Tables(0)
        Me.RepositoryItemSearchLookUpEdit3.ValueMember = ""
        Me.RepositoryItemSearchLookUpEdit3.DisplayMember = ""
        ' PopulateViewColumns builds the popup grid's columns from the table, so the width setting
        ' below can find its column.
        Me.RepositoryItemSearchLookUpEdit3.PopulateViewColumns()
        Me.RepositoryItemSearchLookUpEdit3.View.Columns("").Width = 300
    End Sub

    ''' <summary>
    ''' Binds ResultLookUpRepository like BindCustomerSearch, then narrows one popup column to 50
    ''' pixels and hides another.
    ''' </summary>
    Public Sub BindProductSearch()
        Dim ds As New DataSet
        stSQL = ""
        clsFunc.FillDataSet(stSQL, ds)
        Me.ResultLookUpRepository.DataSource = ds.Tables(0)
        Me.ResultLookUpRepository.ValueMember = ""
        Me.ResultLookUpRepository.DisplayMember = ""
        Me.ResultLookUpRepository.PopulateViewColumns()
        Me.ResultLookUpRepository.View.Columns("").Width = 50
        Me.ResultLookUpRepository.View.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Same pattern for RepositoryItemSearchLookUpEdit2: 50-pixel column plus one hidden column.
    ''' </summary>
    Public Sub BindSupplierSearch()
        Dim ds As New DataSet
        stSQL = ""
        clsFunc.FillDataSet(stSQL, ds)
        Me.RepositoryItemSearchLookUpEdit2.DataSource = ds.Tables(0)
        Me.RepositoryItemSearchLookUpEdit2.ValueMember = ""
        Me.RepositoryItemSearchLookUpEdit2.DisplayMember = ""
        Me.RepositoryItemSearchLookUpEdit2.PopulateViewColumns()
        Me.RepositoryItemSearchLookUpEdit2.View.Columns("").Width = 50
        Me.RepositoryItemSearchLookUpEdit2.View.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the ComboBox2 choices from a query built from three AppSettings values.
    ''' </summary>
    Public Sub LoadPeriodComboBox()
        ' Clearing first drops rows from an earlier call, so repeated calls do not stack old rows
        ' under new ones.
        dsData.Clear()
        stSQL = "" & AppSettings.bwim & "" & AppSettings.bwjx & "" & AppSettings.bwjy & ""
        clsFunc.FillDataSet(stSQL, dsData)
        ' Binding to DefaultView lets the combo follow the refilled table without a new binding.
        Me.ComboBox2.DataSource = dsData.Tables(0).DefaultView
        Me.ComboBox2.DisplayMember = ""
        Me.ComboBox2.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Sets up the form once. It loads the period dates, grid layouts and lookup sources, gets the
    ''' four record IDs, runs the default report and leaves the form in the list state.
    ''' </summary>
    Public Sub InitializeForm()
        ' The date pickers start at the configured period, the same range LoadReportData later
        ' uses in its queries.
        Me.dtpFromDate.Value = AppSettings.PeriodStartDate
        Me.dtpToDate.Value = AppSettings.PeriodEndDate
        ConfigureSummaryGridAlt()
        ConfigureDetailGridAlt()
        BindLookupGroup()
        BindCategoryCombo("")
        BindSortCombo()
        BindFilterCombo()
        LoadPeriodComboBox()
        BindCustomerSearch()
        BindProductSearch()
        BindSupplierSearch()
        ' The IDs are fetched before RunReport and any save. ValidateAndSave relies on
        ' intSecondRecordId already being set.
        intFirstRecordId = GetRecordId("")
        intSecondRecordId = GetRecordId("")
        intThirdRecordId = GetRecordId("")
        intFourthRecordId = GetRecordId("")
        RunReport(AppSettings.DefaultFilter, 0)
        ConfigureMainGridColumns()
        ' List state: Preview and Print are on and the record grid is usable, while GroupBox1 and
        ' the detail tabs stay off until LoadReportData.
        Me.btnPreview.Enabled = True
        Me.btnRefresh.Enabled = False
        Me.btnExport.Enabled = False
        Me.btnClose.Enabled = False
        Me.btnFinish.Enabled = False
        Me.btnPrint.Enabled = True
        Me.GridControl1.Enabled = True
        Me.GroupBox1.Enabled = False
        Me.DetailsTab.Enabled = False
        Me.TabPage2.Enabled = False
        Me.AttachmentsTab.Enabled = False
        ' Several lookup queries are built from AppSettings.BranchNo, so their rows depend on the
        ' configured branch.
        BindLookUpBasic(Me.BranchLookup, "" & AppSettings.BranchNo & "", "")
        BindLookUpWide(Me.LookUpEdit3, "", "")
        BindLookUpWithFilter(Me.CustomerLookup, "" & AppSettings.BranchNo & "", "")
        BindLookUpWithFilter(Me.CategoryLookUp, "" & AppSettings.BranchNo & "", "")
        BindLookUpWithFilter(Me.LookUpEdit7, "" & AppSettings.BranchNo & "", "")
        BindLookUpWithFilter(Me._lookupCategory, "", "")
        BindLookUpShort(Me.LookUpEdit12, "", "")
        BindLookUpShort(Me.BranchLookUpEdit, "", "")
        BindLookUpMedium(Me.LookUpEdit1, "", "")
        ' When the bwfz setting matches, the attachments tab is removed from TabControl1 for the
        ' life of the form, along with its refresh menu item.
        If UCase(AppSettings.bwfz) = "" Then
            Me.TabControl1.TabPages.Remove(Me.AttachmentsTab)
            Me.ChannelRefreshMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switches to the entry state: it enables GroupBox1, locks the record grid, sets intStatus to
    ''' 1 and fills the starting values. It needs the five lookup and default DataSets to be loaded
    ''' before it is called.
    ''' </summary>
    Public Sub LoadReportData()
        Me.GroupBox1.Enabled = True
        Me.GridControl1.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnRefresh.Enabled = False
        Me.btnExport.Enabled = True
        Me.btnClose.Enabled = False
        Me.btnFinish.Enabled = True
        Me.btnPrint.Enabled = True
        intStatus = 1
        ' Both dates are formatted with AppSettings.SqlDateFormat, so the query text follows that
        ' setting and not the machine's locale.
        stSQL = "" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "" & AppSettings.BranchNo & ""
        Me.NameTextBox.Text = CStr(clsFunc.byob(stSQL))
        If UCase(AppSettings.bwey) = "" Then
            ' Single quotes in the lookup text are doubled before going into the query, so a'b is
            ' sent as a''b.
            stSQL = "" & Replace(Trim(Me.LookUpEdit1.Text), "'", "''") & "" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "" & AppSettings.BranchNo & ""
            Me.TextBox27.Text = CStr(clsFunc.byob(stSQL))
        End If
        ' AndAlso checks the setting first, so the row count is only read when the setting
        ' matches. Exactly one row preselects it; zero or several rows leave the choice to the
        ' user.
        If UCase(AppSettings.bweo) = "" AndAlso dsLookUpEdit7.Tables(0).Rows.Count = 1 Then
            Me.LookUpEdit7.EditValue = dsLookUpEdit7.Tables(0).Rows(0)("")
        End If
        If UCase(AppSettings.bweq) = "" AndAlso dsCategory.Tables(0).Rows.Count = 1 Then
            Me.CategoryLookUp.EditValue = dsCategory.Tables(0).Rows(0)("")
        End If
        If UCase(AppSettings.bweh) = "" AndAlso dsCustomer.Tables(0).Rows.Count = 1 Then
            Me.CustomerLookup.EditValue = dsCustomer.Tables(0).Rows(0)("")
        End If
        ' A branch preselected this way also loses its tab stop, so keyboard entry skips it.
        If UCase(AppSettings.bwgw) = "" AndAlso dsBranch.Tables(0).Rows.Count = 1 Then
            Me.BranchLookup.EditValue = dsBranch.Tables(0).Rows(0)("")
            Me.BranchLookup.TabStop = False
        End If
        Me.DetailsTab.Enabled = False
        Me.TabPage2.Enabled = False
        Me.AttachmentsTab.Enabled = False
        PrepareDetailView()
        ' BuildSummaryTable must run before the SetRowCellValue calls at the end, because it binds
        ' the new one-row table to GridView2 and focuses row 0.
        BuildSummaryTable()
        Me.ComboBox1.SelectedIndex = 0
        Me.LookUpEdit2.ItemIndex = 0
        ' When the setting matches, the field gets fixed text from AppSettings and is left out of
        ' the tab order. The block below does the same for BranchLookUpEdit.
        If UCase(AppSettings.bwes) = "" Then
            Me.LookUpEdit12.TabStop = False
            Me.LookUpEdit12.Text = AppSettings.bwfa
        End If
        If UCase(AppSettings.bwet) = "" Then
            Me.BranchLookUpEdit.TabStop = False
            Me.BranchLookUpEdit.Text = AppSettings.bweu
        End If
        Me.NameTextBox.Focus()
        ' Writes default values from the first two dsDefaults rows into the focused summary row; a
        ' table with fewer than two rows raises an error here.
        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, "", dsDefaults.Tables(0).Rows(0)(""))
        Me.GridView2.SetRowCellValue(Me.GridView2.FocusedRowHandle, "", dsDefaults.Tables(0).Rows(1)(""))
    End Sub

    ''' <summary>
    ''' Creates a new summary table with typed columns and defaults, adds a single row that takes
    ''' those defaults and binds it to GridControl2.
    ''' </summary>
    Public Sub BuildSummaryTable()
        tblCaculation = New DataTable
        tblCaculation.Columns.Add("", GetType(Integer)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Integer)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        ' Only the value from the last selected row survives the loop: values 3, 5 and 8 leave 8,
        ' and no rows leave 0.
        Dim rows As DataRow() = dsSummary.Tables(0).Select("")
        Dim dblValue As Double = 0
        For i As Integer = 0 To rows.Length - 1
            dblValue = CDbl(rows(i)(""))
        Next
        ' That value becomes the column's DefaultValue, so the row added below starts with it.
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = dblValue
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        ' DateTime columns default to DBNull, so the new row has no date until one is entered.
        tblCaculation.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        tblCaculation.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Boolean)).DefaultValue = False
        tblCaculation.Columns.Add("", GetType(Boolean)).DefaultValue = False
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(String)).DefaultValue = ""
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        tblCaculation.Columns.Add("", GetType(Double)).DefaultValue = 0
        ' Rows.Add with no arguments fills every column from its DefaultValue, giving the single
        ' row the grid edits.
        tblCaculation.Rows.Add()
        Me.GridControl2.DataSource = tblCaculation
        ' With auto width off, columns keep their own widths and the grid scrolls sideways instead
        ' of squeezing all columns into view.
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        Me.GridView2.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        ' Focusing row 0 makes GridView2.FocusedRowHandle point at the single row that
        ' LoadReportData writes to.
        Me.GridView2.FocusedRowHandle = 0
    End Sub

    Public Sub PrepareDetailView()
    End Sub

    ''' <summary>
    ''' Sets the same buttons and panel as LoadReportData, but loads no data and sets intStatus to
    ''' 0, so ConfirmAndClose will still ask before closing.
    ''' </summary>
    Public Sub EnterBrowseMode()
        Me.GroupBox1.Enabled = True
        Me.GridControl1.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnRefresh.Enabled = False
        Me.btnExport.Enabled = True
        Me.btnClose.Enabled = False
        Me.btnFinish.Enabled = True
        Me.btnPrint.Enabled = True
        intStatus = 0
        Me.DetailsTab.Enabled = False
        Me.TabPage2.Enabled = False
        Me.AttachmentsTab.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns to the list state and empties the entry fields. Lookups go back to 0 or blank, and
    ''' GridControl2 is unbound until BuildSummaryTable rebinds it.
    ''' </summary>
    Public Sub ClearInputFields()
        Me.GroupBox1.Enabled = False
        Me.GridControl1.Enabled = True
        Me.btnPreview.Enabled = True
        Me.btnRefresh.Enabled = False
        Me.btnExport.Enabled = False
        Me.btnClose.Enabled = False
        Me.btnFinish.Enabled = True
        Me.btnPrint.Enabled = True
        Me.btnPreview.Focus()
        Me.Label4.Text = ""
        Me.NameTextBox.Clear()
        Me.Label3.Text = ""
        Me.Label5.Text = CStr(0)
        Me.TextBox27.Clear()
        Me.LookUpEdit3.EditValue = 0
        Me.DateTimePicker36.Checked = False
        Me.CategoryLookUp.EditValue = 0
        Me.LookUpEdit7.EditValue = 0
        Me.CustomerLookup.EditValue = 0
        Me.CityTextBox.Clear()
        Me.LookUpEdit12.EditValue = ""
        Me.BranchLookUpEdit.EditValue = ""
        Me.TextBox32.Clear()
        Me._lookupCategory.EditValue = 0
        Me.ProductLookup.EditValue = 0
        Me.ContactTextBox.Clear()
        Me.TextBox26.Clear()
        Me.CreatedTextBox.Clear()
        Me.EmailTextBox.Clear()
        Me.TextBox24.Clear()
        Me.TextBox13.Clear()
        Me.TextBox12.Clear()
        Me.TextBox19.Clear()
        Me.LotTextBox.Clear()
        Me.BatchTextBox.Clear()
        Me.TextBox14.Clear()
        Me.TextBox17.Clear()
        Me.CodeTextBox.Clear()
        Me.ActionTextBox.Clear()
        Me.TextBox31.Clear()
        Me.TextBox15.Clear()
        Me.GridControl2.DataSource = Nothing
        Me.TextBox7.Clear()
        Me.TextBox8.Clear()
        Me.BranchLookup.EditValue = 0
        Me.TextBox3.Clear()
        Me.ChannelNoteTextBox.Clear()
        ' Zeroes two cells in every row of GridView1 and then GridView3; with no rows the loops do
        ' nothing.
        For i As Integer = 0 To Me.GridView1.RowCount - 1
            Me.GridView1.SetRowCellValue(i, "", 0)
            Me.GridView1.SetRowCellValue(i, "", 0)
        Next
        For j As Integer = 0 To Me.GridView3.RowCount - 1
            Me.GridView3.SetRowCellValue(j, "", 0)
            Me.GridView3.SetRowCellValue(j, "", 0)
        Next
        ' -1 marks that nothing is being entered, so ConfirmAndClose closes without asking.
        intStatus = -1
    End Sub

    ''' <summary>
    ''' Reruns the default report and then clears the entry fields, so the list is reloaded before
    ''' the form returns to the list state.
    ''' </summary>
    Public Sub ResetToDefaultState()
        RunReport(AppSettings.DefaultFilter, 0)
        ClearInputFields()
        Me.DetailsTab.Enabled = False
        Me.TabPage2.Enabled = False
        Me.AttachmentsTab.Enabled = False
    End Sub

    ''' <summary>
    ''' Does the same steps in the same order as ResetToDefaultState.
    ''' </summary>
    Public Sub RefreshAllState()
        RunReport(AppSettings.DefaultFilter, 0)
        ClearInputFields()
        Me.DetailsTab.Enabled = False
        Me.TabPage2.Enabled = False
        Me.AttachmentsTab.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the entry fields and disables the detail tabs without rerunning the report, so the
    ''' list keeps its current rows.
    ''' </summary>
    Public Sub ClearAndHideTabs()
        ClearInputFields()
        Me.DetailsTab.Enabled = False
        Me.TabPage2.Enabled = False
        Me.AttachmentsTab.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes at once when intStatus is -1. For any other status it asks a Yes/No question and
    ''' closes only on Yes.
    ''' </summary>
    Public Sub ConfirmAndClose()
        If intStatus = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
End Class
