' Loads, checks, saves, deletes and prints account entries for one account on this form.
' LoadSummary2 copies the account's entries into GridTable, binds them to SummaryGrid, and sums
' columns into the _total fields; it then shows a balance from _total3. The grid-selection
' handlers load the picked entry, and OnSaveClick validates the fields and checks IsDuplicate
' before calling SaveDocument or SaveAll, depending on _mode. ExecuteInsertProcedure calls
' ParseTemplate first, so the filled-in _template is what reaches the stored procedure. The print
' methods load a Stimulsoft report, point its databases at the report connection string, pass
' filters as page parameters and show it in a viewer.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Class AccountsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When this is 1, OnSaveClick calls SaveDocument and IsDuplicate searches every row; any other
    ''' value calls SaveAll and leaves the current Id out of the duplicate search.
    ''' </summary>
    Dim _mode As Integer
    ''' <summary>
    ''' IsDuplicate sets this to the Quantity found by its lookup, and compares it with CountBox
    ''' right away.
    ''' </summary>
    Dim _existingId As Integer
    ''' <summary>
    ''' OnDeleteClick leaves the invoice with this Id out when it counts invoices that block a
    ''' delete.
    ''' </summary>
    Dim _recordId As Integer
    Dim _template As String
    ''' <summary>
    ''' LoadSummary2 fills these from column sums; the numbers do not follow column order, so
    ''' _total7 holds Column15 and _total6 holds Column21.
    ''' </summary>
    Dim _total2 As Double
    Dim _total3 As Double
    Dim _total4 As Double
    Dim _total5 As Double
    Dim _total6 As Double
    Dim _total7 As Double
    Dim _total8 As Double
    Dim _total9 As Double
    Dim _total10 As Double
    Dim _total11 As Double
    Friend IdLabel As New System.Windows.Forms.Label
    Friend AddButton As New System.Windows.Forms.Button
    Friend EditButton As New System.Windows.Forms.Button
    Friend UndoButton As New System.Windows.Forms.Button
    Friend NoteBox As New System.Windows.Forms.TextBox
    Friend AmountBox As New System.Windows.Forms.TextBox
    Friend PaidBox As New System.Windows.Forms.TextBox
    Friend SummaryGrid As New DevExpress.XtraGrid.GridControl
    Friend SummaryGridView As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend DepositBox As New System.Windows.Forms.TextBox
    Friend DiscountBox As New System.Windows.Forms.TextBox
    Friend AccountLookUp As New DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Val turns an empty or non-numeric IdLabel into 0, so the query then asks for entries of
    ''' AccountId 0.
    ''' </summary>
    Public Sub LoadSummary2()
        Dim data As New DataSet
        Me._sql = "SELECT * FROM AccountEntries WHERE AccountId = " & Val(Me.IdLabel.Text) & " ORDER BY Id"
        Me._dataAccess.FillDataSet(Me._sql, data)
        ' BuildTableSchema is called before the copy loop so that GridTable has the ColumnNN
        ' columns the loop writes into.
        BuildTableSchema()
        Dim summary As DataTable
        ' Each source row becomes a new last row of GridTable. Most values come from FieldNN
        ' columns, but Column01, 06, 07, 20 and 27 are read by the same name.
        For i As Integer = 0 To data.Tables(0).Rows.Count - 1
            GridTable.Rows.Add()
            GridTable.Rows(GridTable.Rows.Count - 1)("Column01") = data.Tables(0).Rows(i)("Column01")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column02") = data.Tables(0).Rows(i)("Field02")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column03") = data.Tables(0).Rows(i)("Field03")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column04") = data.Tables(0).Rows(i)("Field04")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column05") = data.Tables(0).Rows(i)("Field05")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column06") = data.Tables(0).Rows(i)("Column06")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column07") = data.Tables(0).Rows(i)("Column07")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column08") = data.Tables(0).Rows(i)("Field08")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column09") = data.Tables(0).Rows(i)("Field09")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column10") = data.Tables(0).Rows(i)("Field10")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column11") = data.Tables(0).Rows(i)("Field11")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column12") = data.Tables(0).Rows(i)("Field12")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column13") = data.Tables(0).Rows(i)("Field13")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column14") = data.Tables(0).Rows(i)("Field14")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column15") = data.Tables(0).Rows(i)("Field15")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column16") = data.Tables(0).Rows(i)("Field16")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column17") = data.Tables(0).Rows(i)("Field17")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column18") = data.Tables(0).Rows(i)("Field18")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column19") = data.Tables(0).Rows(i)("Field19")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column20") = data.Tables(0).Rows(i)("Column20")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column21") = data.Tables(0).Rows(i)("Field21")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column22") = data.Tables(0).Rows(i)("Field22")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column23") = data.Tables(0).Rows(i)("Field23")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column24") = data.Tables(0).Rows(i)("Field24")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column25") = data.Tables(0).Rows(i)("Field25")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column26") = data.Tables(0).Rows(i)("Field26")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column27") = data.Tables(0).Rows(i)("Column27")
            GridTable.Rows(GridTable.Rows.Count - 1)("Column28") = data.Tables(0).Rows(i)("Field28")
        Next
        ' The grid is bound first so that the next lines can read the rows back through
        ' SummaryGridView's DataSource as a DataView.
        Me.SummaryGrid.DataSource = GridTable
        summary = New DataTable
        Dim summaryView As New DataView
        summary = CType(Me.SummaryGridView.DataSource, DataView).ToTable()
        ' With no rows the sums are skipped, and every total keeps the value it had before this
        ' call.
        If summary.Rows.Count > 0 Then
            ' Compute returns DBNull when every value in a column is null, and Val turns that into
            ' 0 rather than raising an error.
            _grossAmount = Val(summary.Compute("SUM(Column10)", ""))
            _total2 = Val(summary.Compute("SUM(Column11)", ""))
            _total3 = Val(summary.Compute("SUM(Column12)", ""))
            _total4 = Val(summary.Compute("SUM(Column13)", ""))
            _total5 = Val(summary.Compute("SUM(Column14)", ""))
            _total7 = Val(summary.Compute("SUM(Column15)", ""))
            _total9 = Val(summary.Compute("SUM(Column16)", ""))
            _total11 = Val(summary.Compute("SUM(Column17)", ""))
            _total10 = Val(summary.Compute("SUM(Column18)", ""))
            _total8 = Val(summary.Compute("SUM(Column19)", ""))
            _total6 = Val(summary.Compute("SUM(Column21)", ""))
        End If
        ' Example: _total3 12000, paid 5000, discount 1000, deposit 2000 gives 4000, shown as
        ' "4,000". Empty boxes count as 0, and "#,##0" rounds to whole units with thousands
        ' separators.
        Me.BalanceBox.Text = Format(_total3 - Val(Me.PaidBox.Text) - Val(Me.DiscountBox.Text) - Val(Me.DepositBox.Text), "#,##0")
        ' The saved layout is applied before the summary settings and best fit below, so those
        ' settings take effect after it.
        AppSettings.ApplyGridLayout(Me.SummaryGridView, "AccountsSummary")
        ' The footer under Column01 counts rows; Column02's footer shows whole numbers with group
        ' separators.
        Me.SummaryGridView.Columns("Column01").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me.SummaryGridView.Columns("Column02").SummaryItem.DisplayFormat = "{0:n0}"
        ' With auto width off, BestFitColumns sizes each column to its content instead of
        ' stretching all columns to the grid's width.
        Me.SummaryGridView.OptionsView.ColumnAutoWidth = False
        Me.SummaryGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Doubles each apostrophe so the value can sit inside a single-quoted SQL literal: A'B becomes
    ''' A''B.
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Counts Accounts rows whose Code equals the given text; the code is quoted through QuoteText.
    ''' </summary>
    Public Function CountByCode(ByVal code As String) As Integer
        Me._sql = "SELECT COUNT(*) FROM Accounts WHERE Code = '" & QuoteText(code) & "'"
        Return CInt(Me._dataAccess.ExecuteScalar(Me._sql))
    End Function

    ''' <summary>
    ''' Counts this company's entries for the period within the configured date range, then adds
    ''' one. For example, four matching rows give 5, so an empty period gives 1.
    ''' </summary>
    Public Function CountForPeriod(ByVal periodId As Integer) As Integer
        Me._sql = "SELECT COUNT(*) FROM AccountEntries WHERE PeriodId = " & periodId & " AND EntryDate >= '" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "' AND EntryDate <= '" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "' AND CompanyId = " & AppSettings.CompanyId
        Return CInt(Me._dataAccess.ExecuteScalar(Me._sql) + 1)
    End Function

    ''' <summary>
    ''' Counts only entries written from this computer by the current user, within the period range
    ''' and the company.
    ''' </summary>
    Public Function CountByCategory(ByVal categoryId As Integer) As Integer
        Me._sql = "SELECT COUNT(*) FROM AccountEntries WHERE CategoryId = " & categoryId & " AND Computer = '" & My.Computer.Name & "' AND UserName = '" & QuoteText(AppSettings.UserName) & "' AND EntryDate >= '" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "' AND EntryDate <= '" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "' AND CompanyId = " & AppSettings.CompanyId
        Return CInt(Me._dataAccess.ExecuteScalar(Me._sql))
    End Function

    ''' <summary>
    ''' Looks up Code for the category and type pair, limited to this computer and user; there is no
    ''' date or company filter.
    ''' </summary>
    Public Function GetCodeByIds(ByVal categoryId As Integer, ByVal typeId As Integer) As String
        Me._sql = "SELECT Code FROM AccountEntries WHERE CategoryId = " & categoryId & " AND TypeId = " & typeId & " AND Computer = '" & My.Computer.Name & "' AND UserName = '" & QuoteText(AppSettings.UserName) & "'"
        Return CStr(Me._dataAccess.ExecuteScalar(Me._sql))
    End Function

    ''' <summary>
    ''' Returns the Name of the account whose Code matches.
    ''' </summary>
    Public Function GetValueByCode(ByVal code As String) As String
        Me._sql = "SELECT Name FROM Accounts WHERE Code = '" & QuoteText(code) & "'"
        Return CStr(Me._dataAccess.ExecuteScalar(Me._sql))
    End Function

    ''' <summary>
    ''' Counts entries with Status 0 for the account in the period and company, plus one; three
    ''' matches give 4.
    ''' </summary>
    Public Function CountPending(ByVal accountId As Integer) As Integer
        Me._sql = "SELECT COUNT(*) FROM AccountEntries WHERE Status = 0 AND AccountId = " & accountId & " AND EntryDate >= '" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "' AND EntryDate <= '" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "' AND CompanyId = " & AppSettings.CompanyId
        Return CInt(Me._dataAccess.ExecuteScalar(Me._sql) + 1)
    End Function

    Public Function GetStatusText() As String
        If "1" = "1" Then
            Return "Đã khóa sổ"
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The date picker is held to the configured period before the form is filled.
    ''' </summary>
    Private Sub OnLoadForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.BirthDatePicker.MinDate = AppSettings.PeriodStart
        Me.BirthDatePicker.MaxDate = AppSettings.PeriodEnd
        InitializeForm()
        AppSettings.ApplyGridLayout(Me.MainGridView, "AccountsList")
        Me.MainGridView.OptionsView.ColumnAutoWidth = False
        Me.MainGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Users whose role selector is at index 0 skip the group-right check, but CanAdd("A") still
    ''' applies to everyone.
    ''' </summary>
    Private Sub OnAddClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasGroupRight("U2") Then
            MsgBox("Bạn Chưa được phân quyền Cập nhật (Bổ sung, Tác nghiệp)", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AppSettings.CanAdd("A") Then
            MsgBox("Bạn Chưa được phân quyền này", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' StartNewEntry is reached only after both permission checks pass.
        StartNewEntry()
    End Sub

    Private Sub OnEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Same two-step gate as adding, using group right "E" and CanEdit("E"). EndEntry is the
        ' step this button and a grid double-click both lead to.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasGroupRight("E") Then
            MsgBox("Bạn Chưa được phân quyền Cập nhật (Bổ sung, Tác nghiệp)", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AppSettings.CanEdit("E") Then
            MsgBox("Bạn Chưa được phân quyền này", MsgBoxStyle.Information)
            Exit Sub
        End If

        EndEntry()
    End Sub

    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The checks run in order. The first empty field stops the save and gets focus, so the
        ' user fixes one field at a time.
        If Me.BranchLookup.Text = "" Then
            MsgBox("Bạn Chưa Chọn Học Sinh", MsgBoxStyle.Information)
            Me.BranchLookup.Focus()
            Exit Sub
        End If

        If Me.CountBox.Text = "" Then
            MsgBox("Bạn Chưa Nhập Anh Tuần", MsgBoxStyle.Information)
            Me.CountBox.Focus()
            Exit Sub
        End If

        If Trim(Me.CategoryLookUp2.Text) = "" Then
            MsgBox("Bạn Chưa Nhập Học Lực", MsgBoxStyle.Information)
            Me.CategoryLookUp2.Focus()
            Exit Sub
        End If

        If Trim(Me.CurrencyLookUp.Text) = "" Then
            MsgBox("Bạn Chưa Chọn Lớp", MsgBoxStyle.Information)
            Me.CurrencyLookUp.Focus()
            Exit Sub
        End If

        ' Val reads empty or non-numeric text as 0. A zero here does not block the save; it only
        ' asks for confirmation.
        If Val(Me.PaidBox.Text) = 0 Then
            If MsgBox("Kiểm tra lại RollNo là 0 nhưng vẫn lưu ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Me.PaidBox.Focus()
                Exit Sub
            End If
        End If

        ' This runs after CountBox is known to be non-empty, which IsDuplicate needs because it
        ' converts that text with CDbl.
        If IsDuplicate() Then
            MsgBox("RollNo Đã Tồn Tại, Vui Lòng Chọn Số Khác", MsgBoxStyle.Critical)
            Me.CountBox.Focus()
            Exit Sub
        End If

        If Me._mode = 1 Then
            SaveDocument()
        Else
            SaveAll()
        End If

        ' ReloadDefaults runs after either save path.
        ReloadDefaults()
    End Sub

    ''' <summary>
    ''' A clash means another live entry in the period and company has the same Branch and Quantity.
    ''' For example, CountBox "12" and a stored Quantity of 12 give 12 = 12, so the result is True.
    ''' </summary>
    Public Function IsDuplicate() As Boolean
        ' Mode 1 searches all rows. The other branch adds "Id <> current" so that an edited entry
        ' does not clash with itself.
        If _mode = 1 Then
            _sql = "SELECT Quantity FROM AccountEntries WHERE Branch = '" & QuoteText(Me.BranchLookup.Text) & "' AND Quantity = " & Val(Me.CountBox.Text) & " AND EntryDate >= '" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "' AND EntryDate <= '" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "' AND CompanyId = " & AppSettings.CompanyId & " AND IsDeleted = 0"
            Me._existingId = CInt(Me._dataAccess.ExecuteScalar(Me._sql))
            If CDbl(Trim(Me.CountBox.Text)) = Me._existingId Then
                Return True
            End If
            Return False
        End If
        _sql = "SELECT Quantity FROM AccountEntries WHERE Id <> " & Val(Me.IdLabel.Text) & " AND Branch = '" & QuoteText(Me.BranchLookup.Text) & "' AND Quantity = " & Val(Me.CountBox.Text) & " AND EntryDate >= '" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "' AND EntryDate <= '" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "' AND CompanyId = " & AppSettings.CompanyId & " AND IsDeleted = 0"
        Me._existingId = CInt(Me._dataAccess.ExecuteScalar(Me._sql))
        If CDbl(Trim(Me.CountBox.Text)) = Me._existingId Then
            Return True
        End If
        Return False
    End Function

    Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The delete gate uses group right "U2" with CanDelete("E").
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasGroupRight("U2") Then
            MsgBox("Bạn Chưa được phân quyền Cập nhật (Bổ sung, Tác nghiệp)", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AppSettings.CanDelete("E") Then
            MsgBox("Bạn Chưa được phân quyền này", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Each of the four checks counts linked rows for the account in IdLabel. The first one
        ' that finds any shows its own message and stops the delete.
        Me._sql = "SELECT COUNT(*) FROM Payments WHERE AccountId = " & Val(Me.IdLabel.Text)
        If CInt(Me._dataAccess.ExecuteScalar(Me._sql)) > 0 Then
            MsgBox("Tài khoản đã có phiếu chi, không thể xóa", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The invoice held in _recordId is left out, so only other invoices block the delete.
        Me._sql = "SELECT COUNT(*) FROM Invoices WHERE AccountId = " & Val(Me.IdLabel.Text) & " AND Id <> " & Me._recordId
        If CInt(Me._dataAccess.ExecuteScalar(Me._sql)) > 0 Then
            MsgBox("Tài khoản đã có hóa đơn, không thể xóa", MsgBoxStyle.Information)
            Exit Sub
        End If

        Me._sql = "SELECT COUNT(*) FROM Receipts WHERE AccountId = " & Val(Me.IdLabel.Text)
        If CInt(Me._dataAccess.ExecuteScalar(Me._sql)) > 0 Then
            MsgBox("Tài khoản đã có phiếu thu, không thể xóa", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Only transfers with Status 1 block the delete.
        Me._sql = "SELECT COUNT(*) FROM Transfers WHERE AccountId = " & Val(Me.IdLabel.Text) & " AND Status = 1"
        If CInt(Me._dataAccess.ExecuteScalar(Me._sql)) > 0 Then
            MsgBox("Tài khoản đã có phiếu chuyển, không thể xóa", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Bạn có chắc chắn muốn xóa?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' ExecuteRowScripts runs only after every check has passed and the user has confirmed.
            ' The form is then cleared through ReloadDefaultsAndClear.
            ExecuteRowScripts()
            ReloadDefaultsAndClear()
        End If
    End Sub

    Private Sub OnRefreshClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ResetFormState()
    End Sub

    ''' <summary>
    ''' This handler closes through CloseWithConfirmation.
    ''' </summary>
    Private Sub OnSearchClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CloseWithConfirmation()
    End Sub

    ''' <summary>
    ''' This handler runs RunReport with an empty filter and 0.
    ''' </summary>
    Private Sub OnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RunReport("", 0)
    End Sub

    ''' <summary>
    ''' Selecting a row loads it and puts the buttons in view state: Add, Edit and Print on; Save
    ''' and Undo off.
    ''' </summary>
    Private Sub OnRecordSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.MainGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedEntry()
            Me.AddButton.Enabled = True
            Me.EditButton.Enabled = True
            Me.PrintButton.Enabled = True
            Me.SaveButton.Enabled = False
            Me.UndoButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Does the same loading and button state as a single selection, then moves on to editing. The
    ''' edit step stops if a permission check fails, but the row stays loaded.
    ''' </summary>
    Private Sub OnRecordDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.MainGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedEntry()
            Me.AddButton.Enabled = True
            Me.EditButton.Enabled = True
            Me.PrintButton.Enabled = True
            Me.SaveButton.Enabled = False
            Me.UndoButton.Enabled = False
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasGroupRight("E") Then
                MsgBox("Bạn Chưa được phân quyền Cập nhật (Bổ sung, Tác nghiệp)", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("E") Then
                MsgBox("Bạn Chưa được phân quyền này", MsgBoxStyle.Information)
                Exit Sub
            End If
            EndEntry()
        End If
    End Sub

    ''' <summary>
    ''' Keyboard movement in the grid reloads the entry and sets the same button state as a click.
    ''' </summary>
    Private Sub OnRecordKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Me.MainGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedEntry()
            Me.AddButton.Enabled = True
            Me.EditButton.Enabled = True
            Me.PrintButton.Enabled = True
            Me.SaveButton.Enabled = False
            Me.UndoButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' On closing, RunReport runs with AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RunReport(AppSettings.DefaultFilter, 0)
    End Sub

    ''' <summary>
    ''' Enter moves to the next control only when the value is above zero. Backspace (8) always
    ''' passes; any other key that IsNumericKey rejects is replaced by ChrW(0), so it never reaches
    ''' the box.
    ''' </summary>
    Private Sub OnQuantityKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) And Val(Me.CountBox.Text) > 0 Then
            SendKeys.Send("{TAB}")
        End If
        If AscW(e.KeyChar) <> 8 Then
            If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Enter runs RunReport only when ShipToTextBox holds a positive number; other keys are
    ''' filtered the same way as in the quantity box.
    ''' </summary>
    Private Sub OnSearchKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) And Val(Me.ShipToTextBox.Text) > 0 Then
            RunReport("", 0)
        End If
        If AscW(e.KeyChar) <> 8 Then
            If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub OnNameKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' sender is an Object, so Text is read late-bound here. On Enter a blank box becomes "0"
    ''' before focus moves on.
    ''' </summary>
    Private Sub OnRemarksKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            If Trim(sender.Text) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If
        If AscW(e.KeyChar) = 8 Then Exit Sub
        ' The flag is reset whenever the text has no dot, so after a deleted dot a new one is
        ' accepted again. After "1.5" is typed, a second "." falls through to the IsNumericKey
        ' filter.
        If Not sender.Text.Contains(".") Then
            _decimalEntered = False
        End If
        If e.KeyChar = "."c And Not _decimalEntered Then
            _decimalEntered = True
            Exit Sub
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = ChrW(0)
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' The report path is the startup path with its last nine characters removed, followed by
    ''' "Reports\" and reportName.
    ''' </summary>
    Public Sub PrintReport(ByVal entryId As Integer, ByVal reportName As String)

        Dim report As New StiReport
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & reportName)
        ' Compile runs first, because the connection strings are set on the compiled report's
        ' databases.
        report.Compile()
        For Each item As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
            item.ConnectionString = AppSettings.ReportConnectionString
        Next

        ' Page parameters carry the company name and filter expressions. Entry filters use
        ' entryId, and the category filters use CategoryLookUp2's value, with Val giving 0 if it
        ' is empty.
        report("PageParameter0") = AppSettings.CompanyName
        report("PageParameter1") = "{Company.ID} = " & AppSettings.CompanyId
        report("PageParameter2") = "{Voucher.ID} = " & entryId
        report("PageParameter3") = "{Voucher.Category} = " & Val(Me.CategoryLookUp2.EditValue) & " AND {Voucher.ID} = " & entryId
        report("PageParameter4") = "{VoucherDetail.Category} = " & Val(Me.CategoryLookUp2.EditValue) & " AND {VoucherDetail.VoucherID} = " & entryId

        ' The report is rendered and its dictionary synchronised before the viewer gets it. The
        ' viewer is shown as an MDI child of SessionInfo.
        report.Render(False)
        report.Dictionary.Synchronize()
        Dim viewer As New ReportViewerForm("", Nothing, "", False)
        viewer.Viewer.Report = report
        viewer.Viewer.Refresh()
        viewer.MdiParent = My.Forms.SessionInfo
        viewer.Show()
    End Sub

    ''' <summary>
    ''' Same load, compile and connection steps as PrintReport. Here the filters select one account,
    ''' its vouchers for the configured branch, and the period dates.
    ''' </summary>
    Public Sub PrintPreview(ByVal entryId As Integer, ByVal reportName As String, ByVal printDirect As Boolean)

        Dim report As New StiReport
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & reportName)
        report.Compile()
        For Each item As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
            item.ConnectionString = AppSettings.ReportConnectionString
        Next

        report("PageParameter0") = AppSettings.CompanyName
        report("PageParameter1") = "{Account.ID} = " & entryId
        report("PageParameter3") = "{Voucher.AccountID} = " & entryId & " AND {Voucher.Branch} = '" & AppSettings.BranchCode & "'"
        ' Stimulsoft's Date() takes year, month and day as arguments, so each period bound is
        ' formatted as "yyyy,MM,dd".
        report("PageParameter2") = "{Voucher.Date} >= Date(" & Format(AppSettings.PeriodStart, "yyyy,MM,dd") & ") AND {Voucher.Date} <= Date(" & Format(AppSettings.PeriodEnd, "yyyy,MM,dd") & ")"

        report.Render(False)
        report.Dictionary.Synchronize()
        ' printDirect goes into the viewer's constructor; this method shows the viewer whatever
        ' its value.
        Dim viewer As New ReportViewerForm("", Nothing, "", printDirect)
        viewer.Viewer.Report = report
        viewer.Viewer.Refresh()
        viewer.MdiParent = My.Forms.SessionInfo
        viewer.Show()
    End Sub

    Public Sub ParseTemplate()
        _template = AppSettings.DocumentTemplate
        ' Each pass takes the next "[" and the first "]" after it and fills that token in. Any
        ' other bracketed token, and the text filled in, are passed over.
        Dim searchFrom As Integer = 0
        ' Example: "[Code]-[X]" with BranchLookup "B" and CountBox "7" becomes "B7-[X]". Searching
        ' then resumes after "B7", then moves one place past the unknown "[X]" until no "[" is
        ' left.
        While _template.IndexOf("[", searchFrom) >= 0
            Dim openAt As Integer = _template.IndexOf("[", searchFrom)
            Dim closeAt As Integer = _template.IndexOf("]", openAt)
            ' A "[" with no closing "]" ends the loop and leaves the rest of the text unchanged.
            If closeAt < 0 Then Exit While
            Dim token As String = _template.Substring(openAt, closeAt - openAt + 1)
            Dim value As String = Nothing
            If String.Equals(token, "[Quantity]") Then
                ' Val reduces the quantity text to a number, so "007" is written as "7".
                value = CStr(Val(Me.CountBox.Text))
            ElseIf String.Equals(token, "[Category]") Then
                value = Trim(Me.CategoryLookUp.Text)
            ElseIf String.Equals(token, "[Code]") Then
                value = Me.BranchLookup.Text & Me.CountBox.Text
            ElseIf String.Equals(token, "[Account]") Then
                value = Me.AccountLookUp.Text
            End If
            If value Is Nothing Then
                searchFrom = openAt + 1
            Else
                _template = _template.Remove(openAt, token.Length).Insert(openAt, value)
                searchFrom = openAt + value.Length
            End If
        End While
    End Sub

    Public Sub ExecuteInsertProcedure(ByVal accountId As Integer, ByVal categoryId As Integer, ByVal typeId As Integer, ByVal branchId As Integer, ByVal ownerId As Integer, ByVal entryDate As String)
        ParseTemplate()
        Me._dataAccess.SetCommand("sp_InsertAccountEntry", CommandKind.StoredProcedure)
        ' entryDate goes in as a string for @p01, @p02 and, when posting, for @p24.
        Me._dataAccess.AddParameter("@p01", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p02", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p03", SqlDataType.int, accountId, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p04", SqlDataType.int, branchId, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p05", SqlDataType.int, 0, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p06", SqlDataType.float, Val(Me.AmountBox.Text), ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p07", SqlDataType.int, categoryId, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p08", SqlDataType.float, Val(Me.AmountBox.Text), ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p09", SqlDataType.int, typeId, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p10", SqlDataType.varchar, _template, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p11", SqlDataType.varchar, Trim(Me.NoteBox.Text), ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p12", SqlDataType.varchar, branchId, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p13", SqlDataType.int, 0, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p14", SqlDataType.int, ownerId, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p15", SqlDataType.varchar, "N", ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p16", SqlDataType.float, Val(Me.AmountBox.Text), ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p17", SqlDataType.float, 0, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p18", SqlDataType.float, 0, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p19", SqlDataType.varchar, 0, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p20", SqlDataType.int, 0, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p21", SqlDataType.int, 0, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p22", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' With PostingMode "1", the entry is flagged "Y" and @p24 gets entryDate. Otherwise the
        ' flag is "N" and @p24 is DBNull.
        If AppSettings.PostingMode = "1" Then
            Me._dataAccess.AddParameter("@p23", SqlDataType.varchar, "Y", ParamDirection.Input, True)
            Me._dataAccess.AddParameter("@p24", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        Else
            Me._dataAccess.AddParameter("@p23", SqlDataType.varchar, "N", ParamDirection.Input, True)
            Me._dataAccess.AddParameter("@p24", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        Me._dataAccess.AddParameter("@p26", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The creation time is sent as text in AppSettings.DateTimeFormat, followed by a 24-hour
        ' time.
        Me._dataAccess.AddParameter("@p27", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateTimeFormat & " HH:mm:ss"), ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p28", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p29", SqlDataType.varchar, "", ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p30", SqlDataType.varchar, "", ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p31", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p32", SqlDataType.varchar, "N", ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p33", SqlDataType.float, 0, ParamDirection.Input, True)
        Me._dataAccess.AddParameter("@p34", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The command runs once, after every parameter has been added.
        Me._dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' The same report steps as the other print methods, plus company address, tax code and phone
    ''' passed as page parameters.
    ''' </summary>
    Public Sub PrintLabel(ByVal entryId As Integer, ByVal printDirect As Boolean, ByVal printCopy As Boolean, ByVal reportName As String, ByVal reprint As Boolean)
        Dim labelData As New DataSet
        Me._sql = "SELECT * FROM AccountEntries WHERE Id = " & entryId

        Dim report As New StiReport
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & reportName)
        report.Compile()
        Dim viewer As ReportViewerForm
        For Each item As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
            item.ConnectionString = AppSettings.ReportConnectionString
        Next

        report("PageParameter0") = AppSettings.CompanyName
        report("PageParameter2") = "{Account.ID} = " & entryId
        report("PageParameter5") = "{Voucher.Category} = " & Val(Me.CategoryLookUp2.EditValue) & " AND {Label.VoucherID} = " & entryId
        report("PageParameter6") = "{Label.ID} = " & entryId
        report("PageParameter7") = AppSettings.CompanyAddress
        report("PageParameter8") = AppSettings.CompanyTaxCode
        report("PageParameter9") = AppSettings.CompanyPhone
        report("PageParameter10") = 0

        report.Render(False)
        report.Dictionary.Synchronize()
        viewer = New ReportViewerForm("", Nothing, "", printDirect)
        viewer.Viewer.Report = report
        viewer.Viewer.Refresh()
        viewer.MdiParent = My.Forms.SessionInfo
        ' When printDirect is set, the rendered report is printed at once and the method returns
        ' before the viewer is shown.
        If printDirect Then
            report.Print(True)
            Return
        End If
        viewer.Show()
    End Sub

End Class
