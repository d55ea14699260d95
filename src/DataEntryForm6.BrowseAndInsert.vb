' Browses saved header records in a grid and inserts a new header together with its line items
' through stored procedures. SearchDetails builds a query from the search text, branch, both date
' pickers, a group id and, for one user role, an owner id, then binds the result to DetailGrid and
' lets ConfigureDetailColumns hide or relabel columns. When a row has focus, RefreshEditors copies
' its cells into the editors and calls LoadSummary, which loads that record's lines into
' _gridTable on MainGrid, keyed by the ID held in GroupLabel. SaveRecord sends the editors as one
' header, puts the returned ID in GroupLabel, then calls SaveDetailRow per qualifying MainGridView
' row. All of them share _command and _commandText, and each method overwrites these before use.
Imports System.Data.SqlClient

Partial Public Class DataEntryForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RefreshEditors fills this lookup by Text from the focused row, and SaveRecord reads its
    ''' trimmed Text back as a varchar parameter.
    ''' </summary>
    Friend StoreLookUp As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' RefreshEditors fills this combo's Text from the focused row, and SaveRecord passes that Text
    ''' unchanged, without Trim.
    ''' </summary>
    Friend ServiceCombo As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Binds any combo box to the first table returned by the query; the query must return at least
    ''' two columns, since column 0 becomes the shown text and column 1 the selected value.
    ''' </summary>
    Public Sub FillComboBox(ByVal comboBox As ComboBox, ByVal query As String)
        Dim ds As DataSet = New DataSet()
        ds.Clear()
        ' The query is stored in the shared _commandText before the fill, so later methods see it
        ' overwritten here.
        _commandText = query
        _command.FillDataSet(_commandText, ds)
        ' Binding to DefaultView rather than the table lets the combo follow the view's sort and
        ' filter.
        comboBox.DataSource = ds.Tables(0).DefaultView
        ' Display and value members are chosen by position, not by name, so reordering the query's
        ' select list swaps what the user sees and what SelectedValue returns.
        comboBox.DisplayMember = ds.Tables(0).Columns(0).ColumnName
        comboBox.ValueMember = ds.Tables(0).Columns(1).ColumnName
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Relabels, hides and aligns columns of DetailView by field name, so it must run after
    ''' DetailGrid.DataSource is set; the grid creates its columns from the bound table, and a name
    ''' missing from the result fails at the first property access.
    ''' </summary>
    Public Sub ConfigureDetailColumns()
        ' ID is only hidden, not removed, so RefreshEditors can still read it with
        ' GetFocusedRowCellValue.
        DetailView.Columns("ID").Visible = False
        DetailView.Columns("").Caption = ""
        DetailView.Columns("").Caption = ""
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Caption = ""
        DetailView.Columns("").Caption = ""
        ' This column is looked up by the same field name that RefreshEditors reads into
        ' DatePicker, so renaming it in the query breaks both places.
        DetailView.Columns("วันที่(พ.ศ.)").Caption = ""
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        ' Centres the cell text of this column only; the header alignment is left unchanged.
        DetailView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
        DetailView.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Reloads DetailGrid from a query filtered by the search text, the session's branch, the two
    ''' date pickers and groupId, plus ownerId when the role check matches, then applies the column
    ''' layout and the row-count rules.
    ''' </summary>
    Public Sub SearchDetails(ByVal searchText As String, ByVal groupId As Integer, ByVal ownerId As Integer)
        ' Clearing the shared _dataSet first keeps rows from an earlier search from piling up in
        ' table 0 when FillDataSet adds the new result.
        _dataSet.Clear()
        Dim extraCondition As String = ""
        ' The owner filter is added only for the one role tested here; for every other role,
        ' extraCondition stays as initialised and ownerId has no effect.
        If AppSettings.UserRole = "" Then
            extraCondition = extraCondition & "" & ownerId
        End If
        ' Apostrophes in the search text are doubled before concatenation, so a term such as
        ' O'Neil turns into O''Neil inside the quoted literal. Both dates go through Format with
        ' the pattern given here.
        _commandText = "" & Replace(searchText, "'", "''") & "" & AppSettings.BranchId & "" & Format(FromDatePicker2.Value, "") & "" & Format(FromDatePicker.Value, "") & "" & groupId & extraCondition & ""
        ' FillDataSet runs the assembled text and fills _dataSet, and the next line binds table 0
        ' of it.
        _command.FillDataSet(_commandText, _dataSet)
        DetailGrid.DataSource = _dataSet.Tables(0).DefaultView
        ' The grid is read-only, so editing happens in the form's editors after RefreshEditors has
        ' copied the focused row into them.
        DetailView.OptionsBehavior.Editable = False
        ' Columns are best-fitted before ConfigureDetailColumns hides any of them, so the widths
        ' are worked out with every column still present.
        DetailView.BestFitColumns()
        DetailView.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        DetailView.Columns("").SummaryItem.DisplayFormat = ""
        ' The layout is reapplied after each search because rebinding the data source can
        ' regenerate the grid's columns.
        ConfigureDetailColumns()
        ' With no matching rows, both buttons are disabled; nothing in this method enables them
        ' again when a later search does return rows.
        If DetailView.RowCount = 0 Then
            ClearButton.Enabled = False
            ApplyButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused DetailView row into the editing controls, then loads that record's line
    ''' items through LoadSummary.
    ''' </summary>
    Public Sub RefreshEditors()
        ' Negative handles belong to group rows or the new-item row, which have no data row to
        ' copy, so only handles of zero or more get through.
        If DetailView.FocusedRowHandle >= 0 Then
            If DetailView.DataRowCount > 0 Then
                ' The hidden ID is kept in GroupLabel because LoadSummary and SaveRecord read it
                ' back from there with Val.
                GroupLabel.Text = DetailView.GetFocusedRowCellValue("ID") ' ID
                FilterLookUp.Text = DetailView.GetFocusedRowCellValue("รหัสผู้ติดตาม") ' รหัสผู้ติดตาม
                CodeBox.Text = DetailView.GetFocusedRowCellValue("ใบงาน OR") ' ใบงาน OR
                ' Assigning to DatePicker.Value needs a real date in this cell, since this line
                ' has no null check.
                DatePicker.Value = DetailView.GetFocusedRowCellValue("วันที่(พ.ศ.)") ' วันที่(พ.ศ.)
                TypeCombo.Text = DetailView.GetFocusedRowCellValue("ประเภท/เอกสาร") ' ประเภท/เอกสาร
                ' This lookup is set through EditValue, so it matches on its key value, and
                ' SaveRecord reads EditValue back rather than the displayed text.
                _customerLookUp.EditValue = DetailView.GetFocusedRowCellValue("รหัสอ้างอิง") ' รหัสอ้างอิง
                StoreLookUp.Text = DetailView.GetFocusedRowCellValue("รหัสร้านค้า") ' รหัสร้านค้า
                AmountBox2.Text = DetailView.GetFocusedRowCellValue("ค่าธรรมเนียม") ' ค่าธรรมเนียม
                ServiceCombo.Text = DetailView.GetFocusedRowCellValue("ค่าบริการส่วนกลาง") ' ค่าบริการส่วนกลาง
                CreatedBox.Text = DetailView.GetFocusedRowCellValue("ส่วนลดท้ายบิล") 'ส่วนลดท้ายบิล
                UpdatedBox.Text = DetailView.GetFocusedRowCellValue("ปรับปรุงฐานข้อมูล") 'ปรับปรุงฐานข้อมูล
                OwnerBox.Text = DetailView.GetFocusedRowCellValue("บัญชี vat") ' บัญชี vat
                CategoryBox.Text = DetailView.GetFocusedRowCellValue("vat 7%") ' vat 7%
                FilterBox.Text = DetailView.GetFocusedRowCellValue("FreeTax")
                ReferenceBox.Text = DetailView.GetFocusedRowCellValue("NonTax") 'non tax
                DiscountBox.Text = DetailView.GetFocusedRowCellValue("เลขที่ใบแจ้งหนี้") 'ใบแจ้งหนี้
                AmountBox.Text = DetailView.GetFocusedRowCellValue("เลขที่ใบนำเข้าสินค้า") ' เลขที่ใบนำเข้าสินค้า
                QuantityBox.Text = DetailView.GetFocusedRowCellValue("เลขที่ใบลดหนี้") 'ใบลดหนี้
                FilterCombo.Text = DetailView.GetFocusedRowCellValue("เลขที่ใบขายเชื่อ") 'เลขที่ใบขายเชื่อ
                RemarkBox.Text = DetailView.GetFocusedRowCellValue("ผู้ติดตาม") ' ผู้ติดตาม
                NoteBox.Text = DetailView.GetFocusedRowCellValue("หมายเหตุ") ' หมายเหตุ
                ' This call has to come after GroupLabel is set above, because LoadSummary builds
                ' its query from that label.
                LoadSummary()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds _gridTable with the line items of the record whose ID is in GroupLabel and shows it
    ''' on MainGrid, taking a fallback from the first row of _cacheDataSet where a value is absent.
    ''' </summary>
    Public Sub LoadSummary()
        Dim ds As DataSet = New DataSet()
        ' Val reads the label's leading number: "42" gives 42, "42abc" gives 42, and an empty or
        ' non-numeric label gives 0.
        _commandText = "" & Val(GroupLabel.Text)
        _command.FillDataSet(_commandText, ds)
        ' BuildGridColumns runs before the loop, because the loop writes into the last existing
        ' row of _gridTable and that row must already exist.
        BuildGridColumns()
        ' Each fetched row is copied into the current last row of _gridTable, and then a new blank
        ' row is added. With three fetched rows, the loop fills three rows and leaves one blank
        ' row at the end.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            _gridTable.Rows(_gridTable.Rows.Count - 1)("") = ds.Tables(0).Rows(i)("")
            ' When the copied cell meets this test, the value comes from the first row of
            ' _cacheDataSet instead, so _cacheDataSet must hold at least one row.
            If _gridTable.Rows(_gridTable.Rows.Count - 1)("") = "" Then
                _gridTable.Rows(_gridTable.Rows.Count - 1)("") = _cacheDataSet.Tables(0).Rows(0)("")
            End If
            ' The row added here becomes the target of the next pass, and after the last pass it
            ' stays as the trailing blank row.
            _gridTable.Rows.Add()
        Next i
        ' When the record has no lines, the cached default is written into the focused row of the
        ' grid view that is still bound at that moment, since MainGrid is rebound only below.
        If ds.Tables(0).Rows.Count = 0 Then
            MainGridView.SetRowCellValue(MainGridView.FocusedRowHandle, "", _cacheDataSet.Tables(0).Rows(0)(""))
        End If
        ' The table is bound only after it has been filled, so the grid shows the finished rows in
        ' one step.
        MainGrid.DataSource = _gridTable
        MainGridView.OptionsBehavior.Editable = False
        MainGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Inserts a header through a stored procedure, reads the new ID from its output parameter,
    ''' runs a follow-up statement for that ID, and then saves each qualifying grid row as a line
    ''' item linked to that ID.
    ''' </summary>
    Public Sub SaveRecord()
        ' SetCommand starts a new stored-procedure call, and the AddParameter calls after it add
        ' the parameters in the order they appear.
        _command.SetCommand("", CommandKind.StoredProcedure)
        ' Val turns text into a number up to the first character it cannot read, so "1,200"
        ' becomes 1 and an empty box becomes 0.
        _command.AddParameter("", SqlDataType.int, Val(CodeBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(FilterLookUp.Text), ParamDirection.Input, True)
        ' The date goes in as text formatted with AppSettings.DateFormat, even though the
        ' parameter type is DateTime.
        _command.AddParameter("", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' EditValue is trimmed here, so the lookup must hold a value that Trim can turn into a
        ' string.
        _command.AddParameter("", SqlDataType.varchar, Trim(_customerLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(StoreLookUp.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, FilterCombo.Text, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(RemarkBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(CreatedBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, ServiceCombo.Text, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, TypeCombo.Text, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The company, department, branch and user values come from AppSettings, not from the
        ' form, so every saved header carries the current session's values.
        _command.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(NoteBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(AmountBox2.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(FilterBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(CategoryBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' DBNull.Value sends SQL NULL for this date parameter.
        _command.AddParameter("", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, AppSettings.DepartmentId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(ReferenceBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(DiscountBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(AmountBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(QuantityBox.Text), ParamDirection.Input, True)
        ' Several parameters hold fixed defaults or session values rather than editor input, but
        ' each still fills its place in the sequence.
        _command.AddParameter("", SqlDataType.varchar, "" & AppSettings.UserName, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(UpdatedBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(OwnerBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        ' Records the machine name alongside the user code sent below.
        _command.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The timestamp comes from the client clock, formatted as text with the application's date
        ' pattern.
        _command.AddParameter("", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & ""), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, AppSettings.UserCode, ParamDirection.Input, True)
        ' The selected type decides which of the three parameters added in each branch receives
        ' the CreatedBox amount, while the other two get 0. Select Case takes only the first
        ' matching case, and if none matches, none of these three parameters is added.
        Select Case TypeCombo.Text
            Case ""
                _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _command.AddParameter("", SqlDataType.float, Val(CreatedBox.Text), ParamDirection.Input, True)
                _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                _command.AddParameter("", SqlDataType.float, Val(CreatedBox.Text), ParamDirection.Input, True)
                _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _command.AddParameter("", SqlDataType.float, Val(CreatedBox.Text), ParamDirection.Input, True)
        End Select
        ' The output parameter has to be added last, after every input, and it carries back the
        ' new header ID.
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Output, True)
        ' All of the parameters built above are sent together in this one execution.
        _command.ExecuteCommand()
        ' The new ID replaces whatever RefreshEditors had put in GroupLabel, so the line items
        ' below are linked to the header just inserted.
        GroupLabel.Text = _command.GetParameterValue("")
        ' The follow-up statement is keyed by the new ID and runs before any detail rows are
        ' saved.
        _commandText = "" & Val(GroupLabel.Text)
        _command.ExecuteSql(_commandText)
        ' Each grid row is checked, including the trailing blank row that LoadSummary adds, and
        ' the test in the next line decides whether it is saved.
        For i As Integer = 0 To MainGridView.RowCount - 1
            ' Only rows that pass this cell test are saved; the others are skipped.
            If MainGridView.GetRowCellValue(i, "") <> "" Then
                SaveDetailRow(i, CInt(Val(GroupLabel.Text)))
            End If
        Next i
        ' The label is built from the lookup text and the code box after everything has been
        ' saved.
        NoteEditLabel.Text = FilterLookUp.Text & "" & CodeBox.Text & ""
    End Sub

    ''' <summary>
    ''' Saves one MainGridView row as a line item under headerId through a stored procedure, using a
    ''' fresh parameter list, because SetCommand starts a new call on the shared _command.
    ''' </summary>
    Public Sub SaveDetailRow(ByVal rowHandle As Integer, ByVal headerId As Integer)
        _command.SetCommand("", CommandKind.StoredProcedure)
        ' headerId is already an Integer, so Val only converts it to a Double here.
        _command.AddParameter("", SqlDataType.int, Val(headerId), ParamDirection.Input, True)
        ' Text cells are trimmed and numeric cells go through Val, so a cell such as "3.5kg" is
        ' saved as 3.5.
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        ' IIf evaluates both branches whatever the condition is; a DBNull cell is replaced with
        ' the literal here, and any other value is passed as it is.
        _command.AddParameter("", SqlDataType.varchar, IIf(MainGridView.GetRowCellValue(rowHandle, "") Is System.DBNull.Value, "", MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        ' For this date cell, Nothing becomes SQL NULL, but a DBNull already in the cell is passed
        ' unchanged, unlike the varchar check above.
        _command.AddParameter("", SqlDataType.DateTime, IIf(MainGridView.GetRowCellValue(rowHandle, "") Is Nothing, System.DBNull.Value, MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.DateTime, IIf(MainGridView.GetRowCellValue(rowHandle, "") Is Nothing, System.DBNull.Value, MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.DateTime, IIf(MainGridView.GetRowCellValue(rowHandle, "") Is Nothing, System.DBNull.Value, MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        ' This integer parameter receives Val's Double result, so a value such as 2.7 is handed
        ' over unrounded.
        _command.AddParameter("", SqlDataType.int, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(MainGridView.GetRowCellValue(rowHandle, "")), ParamDirection.Input, True)
        ' The line is saved at once, so each qualifying row in SaveRecord's loop makes its own
        ' stored-procedure call.
        _command.ExecuteCommand()
    End Sub
End Class
