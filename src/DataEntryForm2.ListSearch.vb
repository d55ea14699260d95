Partial Public Class DataEntryForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the result of RunSearch. It is cleared at the start of each search and bound through
    ''' its first table's default view to DetailGrid.
    ''' </summary>
    Dim DTFRA As New DataSet
    ''' <summary>
    ''' The one data-access object shared by every load in this class. Each method builds a query
    ''' string in _sqlText and passes it with a target DataSet to FillDataSet.
    ''' </summary>
    Dim SDA As New DataAccess3
    ''' <summary>
    ''' dss5 through dss8 each back exactly one combo (status, sort, priority, category). Each fill
    ''' method clears only its own set, so rebinding one combo leaves the rows behind the others
    ''' untouched.
    ''' </summary>
    Dim dss5 As New DataSet
    Dim dss6 As New DataSet
    Dim dss7 As New DataSet
    Dim dss8 As New DataSet
    ''' <summary>
    ''' Grid table of entries. InitializeGrid creates it, and LoadEntries appends to it. Calling
    ''' LoadEntries before InitializeGrid meets a Nothing reference and throws
    ''' NullReferenceException.
    ''' </summary>
    Public ds_itm_rpr As DataTable

    ''' <summary>
    ''' Search inputs read by RunSearch. DateTimePicker1 and DateTimePicker2 supply the two ends of
    ''' the date range, and the text boxes and lookups add optional filters.
    ''' </summary>
    Friend DateTimePicker2 As New System.Windows.Forms.DateTimePicker
    Friend DateTimePicker1 As New System.Windows.Forms.DateTimePicker
    Friend btn_fra As New System.Windows.Forms.Button
    Friend CMB_Vehicles As New System.Windows.Forms.ComboBox
    Friend GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend cmb_destination_loc As New System.Windows.Forms.ComboBox
    Friend ltr_des_rev As New DevExpress.XtraEditors.LookUpEdit
    Friend TextBox1 As New System.Windows.Forms.TextBox
    Friend TextBox3 As New System.Windows.Forms.TextBox
    Friend LookUpEdit2 As New DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Runs a query keyed on the numeric value of AmountTextBox and appends one new row to
    ''' ds_itm_rpr for each returned row. Existing rows are not cleared, so calling it twice adds
    ''' the same results twice.
    ''' </summary>
    Public Sub LoadEntries()
        Dim ds_fra_rpr As DataSet = New DataSet()
        ' Val keeps only the leading number, so "12.5kg" becomes "12.5" and non-numeric text such
        ' as "abc" becomes "0". Only digits and a decimal point reach the query text.
        _sqlText = "" & CStr(Val(AmountTextBox.Text)) & ""
        SDA.FillDataSet(_sqlText, ds_fra_rpr)
        ' ToTable copies the rows in the default view's current order and filter into a new table,
        ' and the loop walks that copy.
        For Each row As DataRow In ds_fra_rpr.Tables(0).DefaultView.ToTable().Rows
            ' Rows.Add with no values creates a row filled with each column's DefaultValue. The
            ' lines below address it as the last row, index Count - 1, and overwrite individual
            ' fields. Any field they do not set keeps the 0, empty string or DBNull default from
            ' InitializeGrid.
            ds_itm_rpr.Rows.Add()
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ' The one target field addressed by a readable name: the row identifier, which
            ' InitializeGrid declares as an Integer column.
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("fra_rpr_id") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
            ds_itm_rpr.Rows(ds_itm_rpr.Rows.Count - 1)("") = row("")
        Next
    End Sub

    ''' <summary>
    ''' Builds the schema of ds_itm_rpr in a fixed column order, binds it to DetailsGridControl,
    ''' then centers selected columns. The grid creates its columns from the bound table, so the
    ''' lookups by field name below only work after the DataSource assignment.
    ''' </summary>
    Public Sub InitializeGrid()
        ds_itm_rpr = New DataTable()
        ' DefaultValue 0 on numeric columns makes rows created by Rows.Add show 0 instead of
        ' DBNull until a value is copied in.
        ds_itm_rpr.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("fra_rpr_id", GetType(Integer)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ' Date columns default to DBNull, so a row without a copied date shows an empty cell
        ' rather than a made-up date.
        ds_itm_rpr.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("fra_rpr_pic_num", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = ""
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(Double)).DefaultValue = 0
        ds_itm_rpr.Columns.Add("", GetType(String)).DefaultValue = 0
        DetailsGridControl.DataSource = ds_itm_rpr
        ' With auto width off, columns keep their own widths and the view scrolls horizontally
        ' instead of squeezing every column into the visible width.
        DetailsGridView.OptionsView.ColumnAutoWidth = False
        DetailsGridView.Columns("vhcl_num").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailsGridView.Columns("fra_rpr_id").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailsGridView.Columns("driver_code").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailsGridView.Columns("drive_incom_code").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailsGridView.Columns("fra_rpr_pic_num").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailsGridView.Columns("fra_rpr_all_sum").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ' Row handles are zero-based, so handle 1 focuses the second data row.
        DetailsGridView.FocusedRowHandle = 1
    End Sub

    ''' <summary>
    ''' Fills a combo with plain item objects rather than binding it. A fixed first item is added
    ''' before the data, so data items start at index 1. Only column 1 of each result row is copied,
    ''' so the combo carries display values with no separate key.
    ''' </summary>
    Public Sub FillValueCombo(ByVal CMB As ComboBox, ByVal min As String)
        Dim dt_drv As DataSet = New DataSet()
        dt_drv.Clear()
        _sqlText = min
        SDA.FillDataSet(_sqlText, dt_drv)
        CMB.Items.Clear()
        CMB.Items.Add("System.String")
        For i As Integer = 0 To dt_drv.Tables(0).Rows.Count - 1
            CMB.Items.Add(dt_drv.Tables(0).Rows(i)(1))
        Next
        ' The items are copied object references, so disposing the local DataSet does not empty
        ' the combo.
        dt_drv.Dispose()
    End Sub

    ''' <summary>
    ''' Binds a combo to the first result table through its DefaultView. Column 0 is the value and
    ''' column 1 is the display text, taken by position, so the query must return the key first and
    ''' the label second.
    ''' </summary>
    Public Sub FillMinMaxCombo(ByVal CMB As ComboBox, ByVal min As String)
        ' Clearing first makes each call start from an empty _cacheDataSet, so the new result
        ' replaces the previous rows instead of merging with them.
        _cacheDataSet.Clear()
        _sqlText = min
        SDA.FillDataSet(_sqlText, _cacheDataSet)
        CMB.DataSource = _cacheDataSet.Tables(0).DefaultView
        CMB.ValueMember = _cacheDataSet.Tables(0).Columns(0).ToString()
        CMB.DisplayMember = _cacheDataSet.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Same binding pattern as FillMinMaxCombo but on the dedicated dss5, so the status combo's
    ''' source is not shared with other combos.
    ''' </summary>
    Public Sub FillStatusCombo(ByVal CMB As ComboBox, ByVal min As String)
        dss5.Clear()
        _sqlText = min
        SDA.FillDataSet(_sqlText, dss5)
        CMB.DataSource = dss5.Tables(0).DefaultView
        CMB.ValueMember = dss5.Tables(0).Columns(0).ToString()
        CMB.DisplayMember = dss5.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Query text is assembled from AppSettings pieces (source plus primary and secondary filters).
    ''' The result is bound to CMB_Vehicles, and its display and value members are set after the
    ''' DataSource.
    ''' </summary>
    Public Sub FillSortCombo()
        dss6.Clear()
        _sqlText = "" & AppSettings.SortSource & "" & AppSettings.PrimaryFilter & "" & AppSettings.SecondaryFilter & ""
        SDA.FillDataSet(_sqlText, dss6)
        CMB_Vehicles.DataSource = dss6.Tables(0).DefaultView
        CMB_Vehicles.DisplayMember = ""
        CMB_Vehicles.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Same assembly as FillSortCombo with the priority source, bound to cmb_destination_loc
    ''' through dss7.
    ''' </summary>
    Public Sub FillPriorityCombo()
        dss7.Clear()
        _sqlText = "" & AppSettings.PrioritySource & "" & AppSettings.PrimaryFilter & "" & AppSettings.SecondaryFilter & ""
        SDA.FillDataSet(_sqlText, dss7)
        cmb_destination_loc.DataSource = dss7.Tables(0).DefaultView
        cmb_destination_loc.DisplayMember = ""
        cmb_destination_loc.ValueMember = ""
    End Sub

    ''' <summary>
    ''' The caller's condition is appended verbatim right after the secondary filter. It must
    ''' therefore be a ready SQL fragment, and it is not quoted or escaped here.
    ''' </summary>
    Public Sub FillCategoryCombo(ByVal condition As String)
        dss8.Clear()
        _sqlText = "" & AppSettings.CategorySource & "" & AppSettings.PrimaryFilter & "" & AppSettings.SecondaryFilter & condition & ""
        SDA.FillDataSet(_sqlText, dss8)
        TypeComboBox.DataSource = dss8.Tables(0).DefaultView
        TypeComboBox.DisplayMember = ""
        TypeComboBox.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Hides, captions and aligns GridView4 columns. It relies on GridView4 already having columns,
    ''' which exist once RunSearch has bound DTFRA to DetailGrid.
    ''' </summary>
    Public Sub ConfigureResultColumns()
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Caption = ""
        GridView4.Columns("").Caption = ""
        GridView4.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView4.Columns("").Caption = ""
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Caption = ""
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Caption = ""
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Caption = ""
        ' Far alignment puts the cell text against the right edge in a left-to-right layout.
        GridView4.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView4.Columns("").Caption = ""
        GridView4.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Caption = ""
        GridView4.Columns("").Caption = ""
        GridView4.Columns("").Visible = False
        GridView4.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Builds optional filter fragments from the lookups and text boxes, then fills DTFRA with the
    ''' query for the date range and condition. It binds the result, fits column widths and adds a
    ''' row-count summary.
    ''' </summary>
    Public Sub RunSearch(ByVal condition As String, ByVal mode As Integer)
        DTFRA.Clear()
        ' Starts as Nothing. In Visual Basic, & treats Nothing as an empty string, so the first
        ' fragment needs no special case, and with no filters set value adds nothing.
        Dim value As String = Nothing
        If ltr_des_rev.Text <> "" Then
            ' Each fragment begins with " and " so it can follow an existing condition. Doubling
            ' single quotes keeps a value such as O'Neil inside the literal as O''Neil.
            value = value & " and  fra_rpr_des_rcpt = '" & Convert.ToString(ltr_des_rev.GetColumnValue("")).Replace("'", "''") & "' "
        End If
        If WarehouseLookUp.Text <> "" Then
            value = value & " and   fra_rpr_loc = '" & Convert.ToString(WarehouseLookUp.GetColumnValue("")).Replace("'", "''") & "'"
        End If
        ' The filter is added only for a positive number. "0", "-3" or "abc" skip it, while "15"
        ' adds " and fra_rpr_recet_num = 15".
        If Val(TextBox1.Text) > 0 Then
            value = value & " and fra_rpr_recet_num = " & CStr(Val(TextBox1.Text))
        End If
        ' Both dates are formatted with AppSettings.DateFormat, so the text matches whatever that
        ' setting specifies. LookUpEdit2 and the trimmed TextBox3 text have their quotes doubled
        ' like the fragments above.
        _sqlText = "" & condition & "" & Format(DateTimePicker1.Value, AppSettings.DateFormat) & "" & Format(DateTimePicker2.Value, AppSettings.DateFormat) & "" & LookUpEdit2.Text.Replace("'", "''") & "" & value & "" & Trim(TextBox3.Text).Replace("'", "''") & ""
        SDA.FillDataSet(_sqlText, DTFRA)
        DetailGrid.DataSource = DTFRA.Tables(0).DefaultView
        GridView4.OptionsView.ColumnAutoWidth = False
        ' BestFitColumns runs after auto width is turned off, so each column is sized to its
        ' content and not stretched to fill the view.
        GridView4.BestFitColumns()
        GridView4.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridView4.Columns("").SummaryItem.DisplayFormat = ""
        ' Buttons are only disabled here. A search that returns rows leaves DeleteButton and
        ' btn_fra in whatever state they already had.
        If GridView4.RowCount = 0 Then
            DeleteButton.Enabled = False
            btn_fra.Enabled = False
        End If
    End Sub
End Class
