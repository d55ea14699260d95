' Drives a container-invoice entry form: on load it limits the date pickers to the working period,
' and it may load lookup data depending on AppSettings flags. Add, edit and delete requests pass
' role and AppSettings checks before the record state changes. Save runs a fixed chain of field
' and duplicate checks, then calls SaveSale or SaveMainRecord according to _mode. Grid selection
' loads a record and puts the buttons in browse state, key handlers filter input, and the region
' at the end renders reports with Stimulsoft or Crystal Reports. _sqlText is scratch space reused
' by almost every query, so its value matters only right after it is set.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class RecordEntryForm4
    Inherits Form

    ''' <summary>
    ''' Every query in the form goes through this object: FillDataSet for results that become
    ''' tables, and byob for the others, whose results are compared with 0 or passed to CInt or
    ''' CStr.
    ''' </summary>
    Dim _dataAccess As DataAccess3
    ''' <summary>
    ''' Overwritten by every IsDuplicateRecord call with the count from its last query.
    ''' </summary>
    Dim _recordCount As Integer
    ''' <summary>
    ''' A single flag shared by every text box wired to HandleAmountKeyPress; it records that a "."
    ''' has already been accepted.
    ''' </summary>
    Dim _dotEntered As Boolean

    ''' <summary>
    ''' Its text, read through Val, is the key ma in the edit and duplicate queries; empty or
    ''' non-numeric text gives 0.
    ''' </summary>
    Friend KeyLabel As System.Windows.Forms.Label
    Friend EditButton As System.Windows.Forms.Button
    Friend DeleteButton As System.Windows.Forms.Button
    Friend SaveButton As System.Windows.Forms.Button
    Friend UndoButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Row selection here drives LoadRecordDetails, and its layout is restored on load under the
    ''' name "RecordGrid".
    ''' </summary>
    Friend RecordGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend CustomerLookup As DevExpress.XtraEditors.LookUpEdit
    Friend OptionalLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Shown together with OptionalLabel only when bwje is exactly "TR1", a case-sensitive test
    ''' unlike the UCase tests below.
    ''' </summary>
    Friend OptionalDatePicker As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' The period limits are applied before LoadFormDefaults runs, so the pickers are already
    ''' restricted when it sets its defaults.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DatePicker08.MinDate = AppSettings.PeriodStartDate
        DatePicker08.MaxDate = AppSettings.PeriodEndDate
        _orderDatePicker.MinDate = AppSettings.PeriodStartDate
        _orderDatePicker.MaxDate = AppSettings.PeriodEndDate
        If AppSettings.bwje = "TR1" Then
            OptionalLabel.Visible = True
            OptionalDatePicker.Visible = True
        Else
            OptionalLabel.Visible = False
            OptionalDatePicker.Visible = False
        End If
        ' LIKE '%n%' is a substring match, so BranchNo 1 also matches a quyen value of 12 or 31.
        If AppSettings.bwbe = "kh" Then _lookupValue = CStr(_dataAccess.byob("SELECT makho FROM kho WHERE quyen LIKE '%" & AppSettings.BranchNo & "%'"))
        LoadFormDefaults()
        ' Each block that follows compares a flag case-insensitively, takes one lookup out of the
        ' tab order, loads its data and warns when the first table comes back empty.
        If UCase(AppSettings.bweo) = "IMP" Then
            SelectionLookup06.TabStop = False
            _sqlText = "SELECT ajax FROM hanghoa WHERE mahangoc=" & AppSettings.bwep
            _dataAccess.FillDataSet(_sqlText, _firstLookupData)
            ' Tables(0) assumes FillDataSet always adds at least one table to the DataSet.
            If _firstLookupData.Tables(0).Rows.Count = 0 Then
                MsgBox("Chưa có dữ liệu hàng hóa", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.bweq) = "VH" Then
            ColorLookup.TabStop = False
            _sqlText = "SELECT ajax FROM ctiet WHERE macongty=" & AppSettings.bwer
            _dataAccess.FillDataSet(_sqlText, _secondLookupData)
            If _secondLookupData.Tables(0).Rows.Count = 0 Then MsgBox("Chưa có dữ liệu công ty", MsgBoxStyle.Information)
        End If
        If UCase(AppSettings.bweh) = "VH" Then
            CategoryLookUp.TabStop = False
            _sqlText = "SELECT ajax FROM ctiet WHERE macongty=" & AppSettings.bwen
            _dataAccess.FillDataSet(_sqlText, _tempData)
            If _tempData.Tables(0).Rows.Count = 0 Then MsgBox("Chưa có dữ liệu công ty", MsgBoxStyle.Information)
        End If
        If UCase(AppSettings.bwgw) = "VH" Then
            CustomerLookup.TabStop = False
            _sqlText = "SELECT ajax FROM hanghoa WHERE mahangoc=" & AppSettings.bwgx
            _dataAccess.FillDataSet(_sqlText, _fourthLookupData)
            If _fourthLookupData.Tables(0).Rows.Count = 0 Then MsgBox("Chưa có dữ liệu khách hàng", MsgBoxStyle.Information)
        End If
        ' The colon puts both statements inside the single-line If, so the fill runs only for
        ' QUOC, loads at most 30 rows and has no empty-data warning.
        If UCase(AppSettings.bwei) = "QUOC" Then _sqlText = "SELECT top 30 socont FROM galy WHERE khachhang=" & AppSettings.bwej : _dataAccess.FillDataSet(_sqlText, _fifthLookupData)
        ' The saved grid layout is restored last, after all lookup data is loaded.
        AppSettings.LoadGridLayout(RecordGridView, "RecordGrid")
    End Sub

    Private Sub HandleAddClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' "And" does not short-circuit, so HasAccess is called even for role index 0. Role index 0
        ' passes this gate whatever HasAccess returns.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("HOADON") Then
            MsgBox("Không có quyền thêm", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Unlike the role gate, CanAdd applies to every role, including index 0.
        If Not AppSettings.CanAdd("HOADON") Then
            MsgBox("Đã có lệnh điều chuyển không thêm được hóa đơn", MsgBoxStyle.Information)
            Exit Sub
        End If
        LoadNewRecordState()
    End Sub

    ''' <summary>
    ''' The role gate checks the "TIENLUONG" right, while the second gate uses CanEdit for "HOADON";
    ''' role index 0 skips only the first.
    ''' </summary>
    Private Sub HandleEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("TIENLUONG") Then
            MsgBox("Không có quyền sửa", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("HOADON") Then
            MsgBox("Đã tạo hóa đơn không sửa được", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' When byob returns 0, ClearRecordState runs at once; otherwise the user must answer Yes
        ' or the handler exits.
        _sqlText = "SELECT socont FROM galy WHERE ma=" & Val(KeyLabel.Text)
        If _dataAccess.byob(_sqlText) = 0 Then
            ClearRecordState()
        Else
            If MsgBox("Cont đã được xuất cân nếu sửa sẽ bị thay đổi nhà lấy " & vbLf & "Bạn có muốn sửa không", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ClearRecordState()
        End If
        ' The same query runs again. A nonzero result asks a second question and calls
        ' ClearRecordState only on Yes; No ends the handler without a separate exit. When both
        ' results are 0, ClearRecordState runs twice.
        _sqlText = "SELECT socont FROM galy WHERE ma=" & Val(KeyLabel.Text)
        If _dataAccess.byob(_sqlText) = 0 Then
            ClearRecordState()
        Else
            If MsgBox("Cont đã được h/t vỏ nếu sửa sẽ bị thay đổi nhà trả " & vbLf & "Bạn có muốn sửa không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ClearRecordState()
        End If
    End Sub

    ''' <summary>
    ''' Each failed check shows a message, focuses the field at fault and leaves, so the first
    ''' failing field in this order is the one reported.
    ''' </summary>
    Private Sub HandleSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CodePrefixBox.Text = "" Then MsgBox("Bạn chưa nhập số cont", MsgBoxStyle.Information) : CodePrefixBox.Focus() : Exit Sub
        ' Only a zero amount asks for confirmation: No focuses BaseValueBox and exits, Yes goes on
        ' to the size check.
        If Val(BaseValueBox.Text) = 0 Then If MsgBox("Chưa nhập NĐ " & vbLf & "Bạn có chắc không", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then BaseValueBox.Focus() : Exit Sub
        If SelectionLookup06.EditValue = 0 Then MsgBox("Bạn chưa nhập size cont", MsgBoxStyle.Information) : SelectionLookup06.Focus() : Exit Sub
        If ColorLookup.EditValue = 0 Then MsgBox("Bạn chưa nhập Cty HB", MsgBoxStyle.Information) : ColorLookup.Focus() : Exit Sub
        If CategoryLookUp.EditValue = 0 Then MsgBox("Bạn chưa nhập nhà trả", MsgBoxStyle.Information) : CategoryLookUp.Focus() : Exit Sub
        If CustomerLookup.EditValue = 0 Then MsgBox("Bạn chưa nhập khách hàng", MsgBoxStyle.Information) : CustomerLookup.Focus() : Exit Sub
        If Trim(ClassLookup.Text) = "" Then MsgBox("Bạn chưa nhập etd", MsgBoxStyle.Information) : ClassLookup.Focus() : Exit Sub
        If Trim(ProductLookup.Text) = "" Then MsgBox("Bạn chưa nhập eta", MsgBoxStyle.Information) : ProductLookup.Focus() : Exit Sub
        ' IsDuplicateRecord is checked for every save, before the branch on bwhj.
        If IsDuplicateRecord() Then MsgBox("Số cont đã tồn tại " & vbLf & "Yêu cầu kiểm tra lại", MsgBoxStyle.Critical) : InputBox17.Focus() : Exit Sub
        ' In the "Nhập" branch a CodeExists hit shows a message and moves focus but does not exit,
        ' so the save still goes ahead. In the other branch a NameExists hit stops the save.
        If UCase(AppSettings.bwhj) = UCase("Nhập") Then
            If CodeExists() Then MsgBox("Số cont đã tồn tại nếu là tạo mới vui lòng kiểm tra lại", MsgBoxStyle.Information) : CodePrefixBox.Focus()
        Else
            If NameExists() Then MsgBox("Số cont đã tồn tại vui lòng kiểm tra lại", MsgBoxStyle.Information) : CodePrefixBox.Focus() : Exit Sub
        End If
        ' _mode 1 goes to SaveSale and any other value to SaveMainRecord; ResetToDefaults follows
        ' either one.
        If _mode = 1 Then SaveSale() Else SaveMainRecord()
        ResetToDefaults()
    End Sub

    ''' <summary>
    ''' Counts gay rows whose socont equals the number in InputBox17 and whose ngay and ngayday
    ''' equal the period start and end exactly, for this branch. In _mode 1 every row is counted;
    ''' otherwise the row whose key is in KeyLabel is left out. True means the count equals the
    ''' typed number: text "2" with 2 matching rows gives True, and with 1 row gives False. CDbl
    ''' throws on non-numeric text, where Val would give 0.
    ''' </summary>
    Function IsDuplicateRecord() As Boolean
        If _mode = 1 Then
            _recordCount = CInt(_dataAccess.byob("SELECT count(ma) FROM gay WHERE socont=" & Val(InputBox17.Text) & " AND ngay='" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "' AND ngayday='" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "' AND makho=" & AppSettings.BranchNo))
            If CDbl(Trim(InputBox17.Text)) = _recordCount Then Return True
            Return False
        End If
        _recordCount = CInt(_dataAccess.byob("SELECT count(ma) FROM gay WHERE ma<>" & Val(KeyLabel.Text) & " AND socont=" & Val(InputBox17.Text) & " AND ngay='" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "' AND ngayday='" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "' AND makho=" & AppSettings.BranchNo))
        If CDbl(Trim(InputBox17.Text)) = _recordCount Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Counts type-0 hoadon rows with this socont text in the branch and returns True when that
    ''' count equals Val of the same text. Val("12AB") is 12 and Val("AB12") is 0, so for "AB12" the
    ''' result is True when no rows match. _mode 1 filters on ngayte &gt;= start and ngayden &lt;=
    ''' end. Other modes drop the row keyed by _idLabel and filter on ngayden &gt;= start and
    ''' ngayday &gt;= end.
    ''' </summary>
    Function CodeExists() As Boolean
        If _mode = 1 Then
            ' Single quotes are doubled so the typed text stays inside the SQL string literal.
            _existingCount = CInt(_dataAccess.byob("SELECT count(ma) FROM hoadon WHERE socont='" & Replace(Trim(CodePrefixBox.Text), "'", "''") & "' AND ngayte>='" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "' AND ngayden<='" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "' AND makho=" & AppSettings.BranchNo & " AND type=0"))
            If Val(CodePrefixBox.Text) = _existingCount Then Return True
            Return False
        End If
        _sqlText = "SELECT count(ma) FROM hoadon WHERE ma<>" & Val(_idLabel.Text) & " AND socont='" & Replace(Trim(CodePrefixBox.Text), "'", "''") & "' AND ngayden>='" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "' AND ngayday>='" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "' AND makho=" & AppSettings.BranchNo & " AND type=0"
        _existingCount = CInt(_dataAccess.byob(_sqlText))
        If Val(CodePrefixBox.Text) = _existingCount Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Queries galy, with socont compared against the quoted Val number, and keeps the count in
    ''' _pageSize. _mode 1 uses ngay &lt;= start and ngayday &gt;= end. Other modes drop the
    ''' _idLabel row and need ngayday to equal the period end exactly.
    ''' </summary>
    Function NameExists() As Boolean
        If _mode = 1 Then
            _sqlText = "SELECT count(ma) FROM galy WHERE socont='" & Val(CodePrefixBox.Text) & "' AND ngay<='" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "' AND ngayday>='" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "' AND makho=" & AppSettings.BranchNo
            _pageSize = CInt(_dataAccess.byob(_sqlText))
            If Val(CodePrefixBox.Text) = _pageSize Then Return True
            Return False
        End If
        _pageSize = CInt(_dataAccess.byob("SELECT count(ma) FROM galy WHERE ma<>" & Val(_idLabel.Text) & " AND socont='" & Val(CodePrefixBox.Text) & "' AND ngay<='" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "' AND ngayday='" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "' AND makho=" & AppSettings.BranchNo))
        If Val(CodePrefixBox.Text) = _pageSize Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Both permission gates and a Yes answer are needed before ValidateAndSave and
    ''' ResetToDefaultsOnLoad run; CanDelete applies to role index 0 as well.
    ''' </summary>
    Private Sub HandleDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("HOADON") Then
            MsgBox("Không có quyền xóa", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("HOADON") Then
            MsgBox("Đã đóng tiền không thể xóa", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Bạn có chắc muốn xóa không " & vbLf & "Dữ liệu liên quan cũng sẽ bị xóa theo", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ValidateAndSave()
        ResetToDefaultsOnLoad()
    End Sub

    Private Sub HandleCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ResetFields()
    End Sub

    Private Sub HandleRefreshClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ConfirmClose()
    End Sub

    ''' <summary>
    ''' Runs RunReport with an empty filter and 0, while closing the form passes
    ''' AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub HandleReloadClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RunReport("", 0)
    End Sub

    ''' <summary>
    ''' Loads the selected record and sets browse state: Add, Edit and Delete on, Save and Undo off.
    ''' </summary>
    Private Sub HandleGridFocusedRowChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RecordGridView.GetSelectedRows().Length = 0 Then Exit Sub
        LoadRecordDetails()
        AddButton.Enabled = True
        EditButton.Enabled = True
        DeleteButton.Enabled = True
        SaveButton.Enabled = False
        UndoButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets the same browse state as a row change, then repeats HandleEditClick's gates and
    ''' prompts. Its second query selects ma instead of socont, so any existing key gives a nonzero
    ''' result and the prompt appears.
    ''' </summary>
    Private Sub HandleGridDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RecordGridView.GetSelectedRows().Length = 0 Then Exit Sub
        LoadRecordDetails()
        AddButton.Enabled = True
        EditButton.Enabled = True
        DeleteButton.Enabled = True
        SaveButton.Enabled = False
        UndoButton.Enabled = False
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("TIENLUONG") Then
            MsgBox("Không có quyền sửa", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("HOADON") Then
            MsgBox("Tiền đã thu tiền không sửa được", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "SELECT socont FROM galy WHERE ma=" & Val(KeyLabel.Text)
        If _dataAccess.byob(_sqlText) = 0 Then
            ClearRecordState()
        Else
            If MsgBox("Cont này đã xuất cân nếu bạn sửa có thể bị thay đổi nhà lấy " & vbLf & "Bạn có muốn sửa không", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ClearRecordState()
        End If
        _sqlText = "SELECT ma FROM galy WHERE ma=" & Val(KeyLabel.Text)
        If _dataAccess.byob(_sqlText) = 0 Then
            ClearRecordState()
        Else
            If MsgBox("Cont đã được h/t vỏ nếu sửa sẽ bị thay đổi nhà trả " & vbLf & "Bạn có muốn sửa không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ClearRecordState()
        End If
    End Sub

    ''' <summary>
    ''' Any key, not only navigation keys, reloads the selected record and resets the buttons.
    ''' </summary>
    Private Sub HandleGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If RecordGridView.GetSelectedRows().Length = 0 Then Exit Sub
        LoadRecordDetails()
        AddButton.Enabled = True
        EditButton.Enabled = True
        DeleteButton.Enabled = True
        SaveButton.Enabled = False
        UndoButton.Enabled = False
    End Sub

    ''' <summary>
    ''' e is never read, so closing is never cancelled here; only RunReport runs.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RunReport(AppSettings.DefaultFilter, 0)
    End Sub

    Private Sub HandleCodeKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The Double from Val is rounded to an integer for the And, so Enter moves on with "7" in
        ' the box but not with "0.4" or an empty box.
        If e.KeyChar = Chr(13) And Val(InputBox17.Text) Then System.Windows.Forms.SendKeys.Send("{TAB}")
        ' Backspace always passes. Any other key is kept only if IsNumericKey accepts its character code,
        ' and Chr(0) discards the keystroke.
        If e.KeyChar <> Chr(8) Then If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, and the Enter key itself is not suppressed.
    ''' </summary>
    Private Sub HandleBranchEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub HandleAgencyEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub HandleAmountKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' With empty text, Enter shows the reminder but still sends Tab, so focus leaves the box
        ' anyway.
        If e.KeyChar = Chr(13) Then
            If Trim(sender.Text) = "" Then MsgBox("Bạn chưa nhập số cont", MsgBoxStyle.Information)
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = Chr(8) Then Exit Sub
        ' The flag is cleared once the text holds no "." again, so a deleted point can be typed
        ' back. One "." is accepted without the IsNumericKey check. Any later "." must pass IsNumericKey.
        If Not sender.Text.Contains(".") Then _dotEntered = False
        If e.KeyChar = "."c And Not _dotEntered Then _dotEntered = True : Exit Sub
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = Chr(0)
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = Chr(0)
    End Sub

#Region " ReportEditor"
    ''' <summary>
    ''' The report path drops the last 9 characters of StartupPath, then adds "Report\":
    ''' "X\bin\Debug" becomes "X\Report\" plus the name, so the executable is expected nine
    ''' characters below the folder holding Report.
    ''' </summary>
    Sub PrintReport(ByVal recordId As Integer, ByVal reportName As String)
        ' Report names containing "Ralnetro" are rendered with Stimulsoft. All others are filled
        ' from three queries and shown with Crystal Reports.
        If reportName.Contains("Ralnetro") Then
            Dim report As New Stimulsoft.Report.StiReport
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Report\" & reportName)
            report.Compile()
            ' Every SQL database in the compiled report is pointed at ConnectionString.
            For Each db As Stimulsoft.Report.Dictionary.StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.ConnectionString
            Next
            ' The parameters receive filter fragments such as "ma=5" rather than plain values, and
            ' the report applies them to its own queries.
            report("FromDate") = AppSettings.ReportCompName
            report("ToDate") = "makho=" & AppSettings.BranchNo
            report("ma") = "ma=" & recordId
            report("Level") = "type=0 AND ct1=" & CDbl(CategoryLookUp.EditValue) & " AND makho=" & recordId
            report("cty") = "type=1 AND hd1=" & CDbl(CategoryLookUp.EditValue) & " AND makho=" & recordId
            ' The report is rendered before it goes into the viewer, which is shown as a child of
            ' the SessionInfo MDI form.
            report.Render(False)
            report.Dictionary.Synchronize()
            Dim viewer As New ReportViewerForm("", Nothing, "", False)
            viewer.bhad.Report = report
            viewer.bhad.Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            Exit Sub
        End If

        ' Three queries fill the Crystal data: the header rows, then type-0 and type-1 rows of
        ' loaiph_va matched on the CategoryLookUp value.
        Dim ds, dsct, dshd As DataSet
        ds = New DataSet
        dsct = New DataSet
        dshd = New DataSet
        _sqlText = "SELECT * FROM loaiph_ WHERE makho=" & recordId
        _dataAccess.FillDataSet(_sqlText, ds)
        _sqlText = "SELECT * FROM loaiph_va WHERE type=0 AND ct1=" & CDbl(CategoryLookUp.EditValue) & " AND makho=" & recordId
        _dataAccess.FillDataSet(_sqlText, dsct)
        _sqlText = "SELECT * FROM loaiph_va WHERE type=1 AND hd1=" & CDbl(CategoryLookUp.EditValue) & " AND makho=" & recordId
        _dataAccess.FillDataSet(_sqlText, dshd)
        Dim reportData As New TypedDataSet
        ' Cells are copied by column position, so each query's column order must match the typed
        ' table's columns, and a source with more columns than the target throws.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            reportData.Tables("Table").Rows.Add()
            For i2 As Integer = 0 To ds.Tables(0).Columns.Count - 1
                reportData.Tables("Table").Rows(i).Item(i2) = ds.Tables(0).Rows(i).Item(i2)
            Next
        Next
        For i As Integer = 0 To dsct.Tables(0).Rows.Count - 1
            reportData.Tables("ct").Rows.Add()
            For i2 As Integer = 0 To dsct.Tables(0).Columns.Count - 1
                reportData.Tables("ct").Rows(i).Item(i2) = dsct.Tables(0).Rows(i).Item(i2)
            Next
        Next
        For i As Integer = 0 To dshd.Tables(0).Rows.Count - 1
            reportData.Tables("hd").Rows.Add()
            For i2 As Integer = 0 To dshd.Tables(0).Columns.Count - 1
                reportData.Tables("hd").Rows(i).Item(i2) = dshd.Tables(0).Rows(i).Item(i2)
            Next
        Next

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Report\" & reportName)
        rpt.SetDataSource(reportData)
        ' This new ParameterValues is replaced at once by the field's CurrentValues; clearing them
        ' before adding dv leaves ReportCompName as the only value of "Level".
        Dim fv As New CrystalDecisions.Shared.ParameterValues
        Dim dv As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv.Value = AppSettings.ReportCompName
        Dim f_ As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("Level")
        fv = f_.CurrentValues
        fv.Clear()
        fv.Add(dv)
        f_.ApplyCurrentValues(fv)
        ' The shared ReportConfig form shows the report, so a second print replaces the report it
        ' was showing.
        My.Forms.ReportConfig.CrystalViewer.ReportSource = rpt
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Report names containing "Kho" go to Stimulsoft, filtered on the AccountLookup value; all
    ''' others go to Crystal Reports, filled from campkro.
    ''' </summary>
    Sub ExportReport(ByVal recordId As Integer, ByVal reportName As String, ByVal exportPdf As Boolean)
        If reportName.Contains("Kho") Then
            Dim report As New Stimulsoft.Report.StiReport
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Report\" & reportName)
            report.Compile()
            Dim ds As DataSet
            Dim viewer As ReportViewerForm
            For Each db As Stimulsoft.Report.Dictionary.StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.ConnectionString
            Next
            ds = New DataSet

            ' For TR2 the first lenhlay row supplies xe1 and xe2; with no row for _idLabel,
            ' Rows(0) throws before the report renders.
            If AppSettings.ReportCompName.Contains("TR2") Then
                _sqlText = "SELECT xe, HO, TEN FROM lenhlay WHERE ma=" & Val(_idLabel.Text)
                _dataAccess.FillDataSet(_sqlText, ds)
                report("xe1") = ds.Tables(0).Rows(0).Item("HO")
                report("xe2") = ds.Tables(0).Rows(0).Item("TEN")
            End If
            report("Level") = AppSettings.ReportCompName
            report("ten") = AppSettings.bvzt
            report("tenkh") = AppSettings.bvzx
            report("FromDate") = "makho=" & AppSettings.BranchNo
            report("ma") = "ma=" & recordId
            report("nhakho") = "type=0 AND ct1=" & CDbl(AccountLookup.EditValue) & " AND makho=" & recordId
            report("dichvu") = "type=1 AND hd1=" & CDbl(AccountLookup.EditValue) & " AND makho=" & recordId
            report.Render(False)
            report.Dictionary.Synchronize()
            viewer = New ReportViewerForm("", Nothing, "", False)
            viewer.bhad.Report = report
            viewer.bhad.Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            ' Exists checks "tm" relative to the current directory, but CreateDirectory uses
            ' StartupPath\tm and does nothing if that folder already exists. The PDF is named
            ' after the CodePrefixBox text, so a second export for the same code writes to the
            ' same file.
            If exportPdf = True And exportPdf = True Then
                If Not System.IO.Directory.Exists("tm") Then System.IO.Directory.CreateDirectory(Application.StartupPath & "\tm")
                Dim wd As String = Application.StartupPath & "\tm\" & CodePrefixBox.Text & ".pdf"
                viewer.bhad.Report = report
                viewer.bhad.Refresh()
                report.ExportDocument(Stimulsoft.Report.StiExportFormat.Pdf, wd)
            End If
            Exit Sub
        End If

        ' Only type-0 campkro rows for recordId are loaded, and they are copied by column position
        ' into the typed "Table" as in PrintReport.
        Dim dshd As DataSet
        dshd = New DataSet
        _sqlText = "SELECT * FROM campkro WHERE type=0 AND makho=" & recordId
        _dataAccess.FillDataSet(_sqlText, dshd)
        Dim reportData As New TypedDataSet
        For i As Integer = 0 To dshd.Tables(0).Rows.Count - 1
            reportData.Tables("Table").Rows.Add()
            For i2 As Integer = 0 To dshd.Tables(0).Columns.Count - 1
                reportData.Tables("Table").Rows(i).Item(i2) = dshd.Tables(0).Rows(i).Item(i2)
            Next
        Next

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Report\" & reportName)
        rpt.SetDataSource(reportData)
        Dim fv As New CrystalDecisions.Shared.ParameterValues
        Dim dv As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv.Value = AppSettings.ReportCompName
        ' As in PrintReport, "Level" is the only parameter set, and its current values are
        ' replaced by ReportCompName.
        Dim f_ As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("Level")
        fv = f_.CurrentValues
        fv.Clear()
        fv.Add(dv)
        f_.ApplyCurrentValues(fv)

        My.Forms.ReportConfig.CrystalViewer.ReportSource = rpt
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub
#End Region

End Class
