Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Partial Public Class RecordEntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the rows of the last report query. RunReport clears it before each load and binds the
    ''' grid to the DefaultView of its first table, so the grid shows only the latest run.
    ''' </summary>
    Private _reportDataSet As DataSet
    ''' <summary>
    ''' Data access object for the lookup, list, update, report and header-save methods in this
    ''' part. Load_Data fills a DataSet from SQL text, CreateCommand, AddParameter and
    ''' ExecuteCommand run a stored procedure, and GetValue returns a single value.
    ''' </summary>
    Private DbHelper As DataAccess3
    ''' <summary>
    ''' RunReport formats StartDatePicker and then EndDatePicker with AppSettings.SqlDateFormat and
    ''' splices both into the report SQL in that order, so swapping the pickers swaps their
    ''' positions in the query.
    ''' </summary>
    Friend EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend StartDatePicker As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' RunReport disables SearchButton and AddButton when a run returns no rows, and no method here
    ''' enables them again.
    ''' </summary>
    Friend SearchButton As System.Windows.Forms.Button
    Friend AddButton As System.Windows.Forms.Button
    ''' <summary>
    ''' RunReport binds ReportGrid to _reportDataSet. ConfigureGridView looks columns up by field
    ''' name on ReportGridView, so it needs the columns that binding creates. A name with no column
    ''' yields Nothing, and setting a property on it throws.
    ''' </summary>
    Friend ReportGrid As DevExpress.XtraGrid.GridControl
    Friend ReportGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A non-blank FilterBox adds one more condition to the report SQL; RunReport treats numeric
    ''' and text input differently.
    ''' </summary>
    Friend FilterBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SaveSale passes CodeLookup.EditValue and IndustryLookup.EditValue through CDbl. An EditValue
    ''' of Nothing becomes 0, while non-numeric values throw InvalidCastException.
    ''' </summary>
    Friend CodeLookup As DevExpress.XtraEditors.LookUpEdit
    Friend IndustryLookup As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' LoadCities fills this combo from the query built for the region text it is given.
    ''' </summary>
    Friend CityCombo As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Runs the query into the shared _importData set and binds its first table to the lookup.
    ''' PopulateColumns then builds one popup column per field so that one of them can be captioned,
    ''' and the popup is made 300 pixels wide.
    ''' </summary>
    Public Sub BindLookup(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal query As String, ByVal caption As String)
        ' Clearing _importData empties every table it holds, including a table that a lookup bound
        ' by an earlier call is still showing.
        _importData.Clear()
        _sqlText = query
        DbHelper.Load_Data(_sqlText, _importData)
        ' Load_Data must leave at least one table in _importData, otherwise Tables(0) throws
        ' IndexOutOfRangeException.
        lookup.Properties.DataSource = _importData.Tables(0)
        ' ValueMember decides what the lookup's EditValue returns, and that value is what SaveSale
        ' later converts with CDbl.
        lookup.Properties.DisplayMember = ""
        lookup.Properties.ValueMember = ""
        ' PopulateColumns has to run after DataSource is set and before the Columns lookup below;
        ' without it the popup has no column to caption.
        lookup.Properties.PopulateColumns()
        lookup.Properties.Columns("").Caption = caption
        lookup.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Clears _cityDataSet, builds the SQL from AppSettings.bwim, bwjx and bwjy plus the region,
    ''' and binds CityCombo to the first table's DefaultView so the combo follows that table's rows.
    ''' </summary>
    Public Sub LoadCities(ByVal region As String)
        _cityDataSet.Clear()
        ' Each single quote in region is doubled before concatenation, so O'Hara is sent as
        ' O''Hara. The AppSettings pieces go in unchanged.
        _sqlText = "" & AppSettings.bwim & "" & AppSettings.bwjx & "" & AppSettings.bwjy & Replace(region, "'", "''") & ""
        DbHelper.Load_Data(_sqlText, _cityDataSet)
        CityCombo.DataSource = _cityDataSet.Tables(0).DefaultView
        CityCombo.DisplayMember = ""
        CityCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Follows the LoadCities pattern with AppSettings.bwip in front and no parameter.
    ''' SaveItemLines later reads the _regionDataSet row at ChoiceBox02's selected index, which
    ''' matches the selected combo item only while the DefaultView keeps table order, that is, while
    ''' no sort or filter is set on it.
    ''' </summary>
    Public Sub LoadRegions()
        _regionDataSet.Clear()
        _sqlText = "" & AppSettings.bwip & "" & AppSettings.bwjx & "" & AppSettings.bwjy & ""
        DbHelper.Load_Data(_sqlText, _regionDataSet)
        ChoiceBox02.DataSource = _regionDataSet.Tables(0).DefaultView
        ChoiceBox02.DisplayMember = ""
        ChoiceBox02.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Follows the same pattern with AppSettings.bwii, filling _districtDataSet and binding
    ''' ChoiceBox03.
    ''' </summary>
    Public Sub LoadDistricts()
        _districtDataSet.Clear()
        _sqlText = "" & AppSettings.bwii & "" & AppSettings.bwjx & "" & AppSettings.bwjy & ""
        DbHelper.Load_Data(_sqlText, _districtDataSet)
        ChoiceBox03.DataSource = _districtDataSet.Tables(0).DefaultView
        ChoiceBox03.DisplayMember = ""
        ChoiceBox03.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Doubles the single quotes in both arguments and joins them with fixed text into one SQL
    ''' string passed to ThucThi_StoredProcedures. Nothing is returned or checked here.
    ''' </summary>
    Public Sub ExecuteUpdate(ByVal value As String, ByVal id As String)
        _sqlText = "" & Replace(value, "'", "''") & "" & Replace(id, "'", "''") & ""
        DbHelper.ThucThi_StoredProcedures(_sqlText)
    End Sub

    ''' <summary>
    ''' Replaces _gridTable with a fresh three-column table (text, integer, integer) holding four
    ''' rows whose text cells come from AppSettings.bwfg, bwfh, bwfi and bwfj. It binds the table to
    ''' SecondGrid, then sets widths, captions and one locked column on _detailGridView.
    ''' </summary>
    Public Sub SetupGrids()
        ' A new table on each call drops any numbers typed into the previous one.
        _gridTable = New DataTable()
        ' DefaultValue only fills cells of rows made later by NewRow; the four rows below also set
        ' each cell explicitly.
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        ' Row order matters. SaveSale reads cells of rows 0, 1 and 3 by row handle, and SaveRecord
        ' reads rows 0 to 4. Row handles follow this insertion order while the view is not sorted
        ' or grouped.
        Dim Newr As DataRow = _gridTable.NewRow()
        Newr("") = AppSettings.bwfg
        Newr("") = 0
        Newr("") = 0
        _gridTable.Rows.Add(Newr)
        Dim Newr1 As DataRow = _gridTable.NewRow()
        Newr1("") = AppSettings.bwfh
        Newr1("") = 0
        Newr1("") = 0
        _gridTable.Rows.Add(Newr1)
        Dim tem As DataRow = _gridTable.NewRow()
        tem("") = AppSettings.bwfi
        tem("") = 0
        tem("") = 0
        _gridTable.Rows.Add(tem)
        Dim tem1 As DataRow = _gridTable.NewRow()
        tem1("") = AppSettings.bwfj
        tem1("") = 0
        tem1("") = 0
        _gridTable.Rows.Add(tem1)
        ' The column settings below come after this binding because a grid view takes its columns
        ' from the bound table.
        SecondGrid.DataSource = _gridTable
        ' With ColumnAutoWidth off, the view keeps the fixed widths set below (110, 60 and 60
        ' pixels) instead of stretching the columns to fill the grid.
        _detailGridView.OptionsView.ColumnAutoWidth = False
        ' Setting ReadOnly together with AllowEdit False keeps an editor from opening on this
        ' column.
        _detailGridView.Columns("").OptionsColumn.ReadOnly = True
        _detailGridView.Columns("").OptionsColumn.AllowEdit = False
        _detailGridView.Columns("").Width = 110
        _detailGridView.Columns("").Width = 60
        _detailGridView.Columns("").Width = 60
        _detailGridView.Columns("").Caption = ""
        _detailGridView.Columns("").Caption = ""
        _detailGridView.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Hides most report columns, renames and aligns the ones left visible, and finally shows or
    ''' hides one column depending on AppSettings.bwje. ReportGridView must already have its
    ''' columns, for example after RunReport has bound data.
    ''' </summary>
    Public Sub ConfigureGridView()
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ' Center alignment applies only to the cell text; the header keeps its own alignment.
        ReportGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ' Far alignment puts cell text against the right edge in a left-to-right layout.
        ReportGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Caption = ""
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ReportGridView.Columns("").Visible = False
        ' This last setting decides the column's visibility: it is shown only when
        ' AppSettings.bwje equals the literal and hidden otherwise, overriding any earlier Visible
        ' setting for that column in this method.
        If AppSettings.bwje = "" Then
            ReportGridView.Columns("").Visible = True
        Else
            ReportGridView.Columns("").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a filter from StatusCombo and FilterBox, clears _reportDataSet and picks one of two
    ''' SQL shapes based on AppSettings.CashPaymentType. It then loads and binds the result, fits
    ''' the columns, adds a row count, and disables the two buttons when nothing comes back.
    ''' </summary>
    Public Sub RunReport(ByVal source As String, ByVal mode As Integer)
        Dim filter As String = ""
        ' Select Case takes the first Case whose text matches StatusCombo.Text. Text matching no
        ' Case leaves filter at its initial value.
        Select Case StatusCombo.Text
            Case ""
                filter = ""
            Case ""
                filter = ""
            Case ""
                filter = ""
        End Select
        ' Blank or whitespace-only FilterBox text adds nothing to the filter.
        If Not String.IsNullOrWhiteSpace(FilterBox.Text) Then
            Dim number As Integer
            ' Integer.TryParse with default settings accepts a sign and surrounding spaces, so
            ' "-7" and " 42 " take this branch and are inserted exactly as typed. Input such as
            ' "4.5" or "A12" goes to the quoted branch below.
            If Integer.TryParse(FilterBox.Text, number) Then
                filter = filter & String.Format("", FilterBox.Text)
            Else
                ' Non-numeric text has each single quote doubled, so O'Neil is sent as O''Neil.
                filter = filter & String.Format("", Replace(FilterBox.Text, "'", "''"))
            End If
        End If
        ' Rows from the previous run are removed before the new query fills the set.
        _reportDataSet.Clear()
        If AppSettings.CashPaymentType = "" Then
            ' This shape adds the focused row's cell value from My.Forms.civx.busy, converted with
            ' CDbl and then CStr: 12 becomes "12", and a Nothing cell becomes "0". My.Forms
            ' creates civx's default instance if none exists, and CStr uses the current culture's
            ' decimal separator.
            _sqlText = "" & source & "" & Format(StartDatePicker.Value, AppSettings.SqlDateFormat) & "" & Format(EndDatePicker.Value, AppSettings.SqlDateFormat) & "" & CStr(CDbl(My.Forms.civx.busy.GetFocusedRowCellValue(""))) & filter & ""
            ' AppSettings.CashPaymentType is overwritten right after being tested, and the next
            ' call tests the new value.
            AppSettings.CashPaymentType = ""
        Else
            _sqlText = "" & source & "" & Format(StartDatePicker.Value, AppSettings.SqlDateFormat) & "" & Format(EndDatePicker.Value, AppSettings.SqlDateFormat) & "" & filter & ""
        End If
        DbHelper.Load_Data(_sqlText, _reportDataSet)
        ReportGrid.DataSource = _reportDataSet.Tables(0).DefaultView
        ' ColumnAutoWidth must be off for BestFitColumns to size each column to its content; with
        ' it on, widths are fitted to the grid's width.
        ReportGridView.OptionsView.ColumnAutoWidth = False
        ReportGridView.BestFitColumns()
        ' The Count summary counts the rows in the view, and DisplayFormat sets how that number is
        ' shown.
        ReportGridView.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        ReportGridView.Columns("").SummaryItem.DisplayFormat = ""
        ' Only the empty case is handled, so buttons disabled by one run stay disabled after a
        ' later run returns rows.
        If ReportGridView.RowCount = 0 Then
            AddButton.Enabled = False
            SearchButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When _idLabel holds 0, a header row is inserted through DbHelper and its new id is read back
    ''' into _idLabel. SaveRecord then always runs with that id. Two lookups, keyed on the account
    ''' and the category, decide whether SaveSummary and SaveTransfer follow; both of those read the
    ''' ResultLabel that SaveRecord sets.
    ''' </summary>
    Public Sub SaveSale()
        ' CDbl treats "0" and "0.00" alike as a new entry, but throws InvalidCastException on
        ' empty or non-numeric label text.
        If CDbl(_idLabel.Text) = 0 Then
            DbHelper.CreateCommand("", CommandKind.StoredProcedure)
            ' CodePrefixBox is sent twice: once through CDbl into an int parameter and once
            ' trimmed as text. A prefix such as "A1" therefore throws here before anything is
            ' written.
            DbHelper.AddParameter("", SqlDataType.int, CDbl(CodePrefixBox.Text), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, Trim(CodePrefixBox.Text), ParamDirection.Input, True)
            ' The date goes as text formatted with AppSettings.DbDateFormat, not as a DateTime
            ' value.
            DbHelper.AddParameter("", SqlDataType.DateTime, Format(_orderDatePicker.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.int, CDbl(CodeLookup.EditValue), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.int, CDbl(SelectionLookup06.EditValue), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.int, CDbl(ColorLookup.EditValue), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.int, CDbl(CategoryLookUp.EditValue), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.int, CDbl(AccountLookup.EditValue), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, Trim(ClassLookup.Text), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, Trim(ProductLookup.Text), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, SelectionLookup11.Text, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, Trim(InputBox13.Text), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, CDbl(InputBox19.Text), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, CDbl(BaseAmountBox.Text), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, ChoiceBox01.Text, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, SelectionLookup10.Text, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, CDbl(BaseValueBox.Text), ParamDirection.Input, True)
            ' Cells from the SetupGrids rows are sent in the order row 1, row 0, row 3; row 2 is
            ' not passed.
            DbHelper.AddParameter("", SqlDataType.float, CDbl(_detailGridView.GetRowCellValue(1, "")), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, CDbl(_detailGridView.GetRowCellValue(0, "")), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.float, CDbl(_detailGridView.GetRowCellValue(3, "")), ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.int, CDbl(IndustryLookup.EditValue), ParamDirection.Input, True)
            ' DBNull.Value sends SQL NULL for this DateTime parameter.
            DbHelper.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.int, AppSettings.bvyf, ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.ExecuteCommand()
            ' Once the label holds a nonzero id, a later SaveSale on the same form skips the
            ' insert and goes straight to SaveRecord.
            _idLabel.Text = CStr(DbHelper.GetValue(""))
        End If
        ' CInt rounds half to even, so 2.5 would become 2; a whole-number id passes through
        ' unchanged.
        SaveRecord(CInt(CDbl(_idLabel.Text)))
        ' GetValue runs SQL built from a fixed prefix and the account id. Its result is shown in
        ' Caption10, and SaveSummary runs only when the trimmed result equals the literal tested
        ' below.
        _sqlText = "" & CStr(CDbl(AccountLookup.EditValue))
        Caption10.Text = CStr(DbHelper.GetValue(_sqlText))
        If Trim(Caption10.Text) = "" Then
            SaveSummary()
        End If
        ' The same check, keyed on CategoryLookUp and shown in Caption11, decides whether
        ' SaveTransfer runs.
        _sqlText = "" & CStr(CDbl(CategoryLookUp.EditValue))
        Caption11.Text = CStr(DbHelper.GetValue(_sqlText))
        If Trim(Caption11.Text) = "" Then
            SaveTransfer()
        End If
    End Sub

End Class
