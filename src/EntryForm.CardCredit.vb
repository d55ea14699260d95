' Saves card entries and credit-history rows, prints or previews the single loaded record,
' refreshes lookup lists on F5, and works out summary totals and discounts on the entry form. Each
' save handler runs its checks in order and stops at the first one that fails. After a successful
' save it calls an insert helper, clears the inputs, reruns RunSearch for the current id and
' reloads the selected record. CalculateTotals fills the class-level totals from the summary grid,
' and the discount handlers and the Delete-key handler reuse those totals, so totals must be
' calculated before discounts mean anything. Several handlers share _sql as a scratch field for
' the query they are about to run.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks

Partial Public Class EntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to ApplyItemLine as the line kind; while it is zero, SaveEntry refuses to save.
    ''' </summary>
    Private _lineType As Integer
    ''' <summary>
    ''' Seeds the search box of the product popup opened by SelectProductFromPopup.
    ''' </summary>
    Private _productSearchText As String
    Private _supplierSearchText As String
    ''' <summary>
    ''' Running totals filled by CalculateTotals from the summary grid's columns. _rateTotal drives
    ''' the quantity-based discount, _amountTotal the percentage discount and _netTotal the
    ''' displayed balance.
    ''' </summary>
    Private _rateTotal As Double
    Private _amountTotal As Double
    Private _netTotal As Double
    Private _quantityTotal As Double
    Private _countTotal As Double
    Private _weightTotal As Double
    Private _volumeTotal As Double
    Private _freightTotal As Double
    Private _expenseTotal As Double
    Private _taxTotal As Double

    ''' <summary>
    ''' Holds the current card id as text and is always read through Val, so empty or non-numeric
    ''' text counts as id 0.
    ''' </summary>
    Friend _idLabel As System.Windows.Forms.Label
    Friend _typeCombo As System.Windows.Forms.ComboBox
    Friend _referenceBox As System.Windows.Forms.TextBox
    Friend _kindCombo As System.Windows.Forms.ComboBox
    Friend _summaryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _accountLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _discountBox As System.Windows.Forms.TextBox
    Friend _discountPercentBox As System.Windows.Forms.TextBox
    Friend _discountQtyBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Validates the card type, the amount and the stored quantity in that order, then saves one
    ''' line through ApplyItemLine and reloads the grid for the same card id.
    ''' </summary>
    Private Sub SaveEntry(sender As Object, e As EventArgs)

        If _typeCombo.SelectedIndex = -1 Then
            MsgBox("اختر نوع البطاقة المطلوبة", MsgBoxStyle.Information)
            _typeCombo.Focus()
            Exit Sub

        End If
        ' Val returns 0 for blank or non-numeric text, so an empty amount box stops the save here.
        If Val(_amountBox.Text) = 0 Then
            MsgBox("ادخل فاتورة التحميل", MsgBoxStyle.Information)
            _amountBox.Focus()
            Exit Sub
        End If

        If _typeCombo.SelectedIndex = -1 And Val(_amountBox.Text) > 0 Then
            MsgBox("أدخل نوع البطاقة", MsgBoxStyle.Information)
            _typeCombo.Focus()
            Exit Sub
        End If

        ' Sums the Number column over every dccard row of this card id; isnull turns the no-rows
        ' case into 0.
        Dim custStore As Double = 0
        _sql = "select isnull(sum(Number),0) from dccard where dccardId=" & Val(_idLabel.Text)
        custStore = _database.ExecuteScalar(_sql)
        ' The quantity check applies only when the stock setting is "0". For example, a stored sum
        ' of 10 with an amount of 12 is refused.
        If AppSettings.StockCheckSetting = "0" Then

            If Val(_amountBox.Text) > Val(custStore) Then
                MsgBox("عدد الحاويات لا تكفي", MsgBoxStyle.Information)
                _amountBox.Focus()
                Exit Sub
            End If

        End If
        Dim aSQL As String = ""
        ' Builds a half-open period filter, so a row dated exactly on CloseDate falls outside it.
        ' The string is handed to ApplyItemLine unchanged.
        aSQL = "operDate>='" & Format(AppSettings.OpenDate, AppSettings.SqlDateFormat) & "' and operdate<'" & Format(AppSettings.CloseDate, AppSettings.SqlDateFormat) & "'"

        ' This check runs after the database sum above, so that query still executes when the line
        ' kind is zero.
        If _lineType = 0 Then
            MsgBox("لا يمكن صرف الفاتورة", MsgBoxStyle.Information)
            Exit Sub
        End If


        Call ApplyItemLine(CInt(Val(_idLabel.Text)), _lineType, _referenceBox.Text, aSQL, _dueDatePicker.Text)

        MsgBox("تم الحفظ بنجاح", MsgBoxStyle.Information)
        _amountBox.Clear()
        _remarksBox.Clear()
        ' Reloads the main grid filtered to this card id before LoadSelectedRecord reads it, so
        ' the refreshed data is loaded.
        RunSearch(AppSettings.DefaultFilter, CInt(Val(_idLabel.Text)))
        _mainGrid.Focus()

        LoadSelectedRecord()
    End Sub

    ''' <summary>
    ''' Acts only when the main grid shows exactly one row whose Column5 equals the current id, and
    ''' then prints it with the configured report name. With zero rows or several rows nothing
    ''' happens and no message appears.
    ''' </summary>
    Private Sub EditSelectedRow(sender As Object, e As EventArgs)

        If _mainGridView.RowCount = 1 Then
            ' Compares a late-bound cell Object with the Double from Val, so a cell holding text
            ' such as "7" still matches id 7.
            If _mainGridView.GetFocusedRowCellValue("Column5") = Val(_idLabel.Text) Then
                PrintReport(CInt(Val(_idLabel.Text)), AppSettings.PrintReportName)
            Else
                MsgBox("لا يمكن تغيير العملية إلا بحذف العملية ثم اختذارها من جديد", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Late-bound: any control whose event is wired here must expose BackColor, or the assignment
    ''' fails at run time.
    ''' </summary>
    Private Sub MarkAquamarine(sender As Object, e As EventArgs)
        sender.BackColor = Color.Aquamarine

    End Sub

    ''' <summary>
    ''' Saves the control's previous colour in _highlightColor before turning it light green. Only
    ''' the last control's colour is kept, and control types other than these three are left
    ''' unchanged.
    ''' </summary>
    Private Sub HighlightActiveControl(sender As Object, e As EventArgs)
        If TypeOf sender Is TextBox Then
            Dim txt As TextBox = CType(sender, TextBox)
            _highlightColor = txt.BackColor
            txt.BackColor = Color.LightGreen
        ElseIf TypeOf sender Is ComboBox Then
            Dim cmb As ComboBox = CType(sender, ComboBox)

            _highlightColor = cmb.BackColor
            cmb.BackColor = Color.LightGreen
            ' Combo boxes open their drop-down list as soon as they take focus.
            cmb.DroppedDown = True

        ElseIf TypeOf sender Is DevExpress.XtraEditors.LookUpEdit Then
            Dim lkCmb As DevExpress.XtraEditors.LookUpEdit = CType(sender, DevExpress.XtraEditors.LookUpEdit)
            _highlightColor = lkCmb.BackColor
            lkCmb.BackColor = Color.LightGreen
            lkCmb.ShowPopup()
        End If

    End Sub

    ''' <summary>
    ''' Same single-row guard as EditSelectedRow. It calls PrintSummaryReport with False as the
    ''' second argument, where EditRecord passes True, and the remaining arguments are identical.
    ''' </summary>
    Private Sub ViewRecord(sender As Object, e As EventArgs)

        If _mainGridView.RowCount = 1 Then
            If _mainGridView.GetFocusedRowCellValue("Column5") = Val(_idLabel.Text) Then
                PrintSummaryReport(CInt(Val(_idLabel.Text)), False, True, "dcsn", False)
            Else
                MsgBox("لا يمكن تغيير العملية إلا بحذف العملية ثم اختيارها من جديد", MsgBoxStyle.Information)
            End If
        End If

    End Sub

    Private Sub EditRecord(sender As Object, e As EventArgs)
        If _mainGridView.RowCount = 1 Then
            If _mainGridView.GetFocusedRowCellValue("Column5") = Val(_idLabel.Text) Then
                PrintSummaryReport(CInt(Val(_idLabel.Text)), True, True, "dcsn", False)
            Else
                MsgBox("لا يمكن تغيير العملية إلا بحذف العملية ثم اختذارها من جديد", MsgBoxStyle.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves a credit-history row after checking, in order, the kind, the source account and a
    ''' non-zero amount in _codeTextBox.
    ''' </summary>
    Private Sub SaveNewRecord(sender As Object, e As EventArgs)
        If _kindCombo.SelectedIndex = -1 Then
            MsgBox("اختر نوع البطاقة المطلوبة", MsgBoxStyle.Information)
            _kindCombo.Focus()
            Exit Sub

        End If
        If _fromCombo.SelectedIndex = -1 Then
            MsgBox("اختر رقم الحساب المطلوب", MsgBoxStyle.Information)
            _fromCombo.Focus()
            Exit Sub

        End If

        If Val(_codeTextBox.Text) = 0 Then
            MsgBox("ادخل قيمة المبلغ", MsgBoxStyle.Information)
            _codeTextBox.Focus()
            Exit Sub
        End If

        Dim aSQL As String = ""
        aSQL = "operDate>='" & Format(AppSettings.OpenDate, AppSettings.SqlDateFormat) & "' and operdate<'" & Format(AppSettings.CloseDate, AppSettings.SqlDateFormat) & "'"
        Dim serialNo As Integer = 0
        ' Next serial is the highest serial plus one, scoped to this id, period and branch.
        ' Existing serials 1 to 4 give 5, and no rows give 1 through isnull.
        _sql = "select isnull(max(serialNo),0)+1 from AddToCredit where dccardId=" & _currentId & " and " & aSQL & " and branchNo=" & AppSettings.BranchNo
        serialNo = CInt(_database.ExecuteScalar(_sql))
        ' Passes _currentId first and the parsed label id separately, with the date already
        ' formatted as text.
        Call InsertHistory(_currentId, CInt(_kindCombo.SelectedValue), CInt(_fromCombo.SelectedValue), serialNo, CInt(Val(_idLabel.Text)), Format(_fromDatePicker.Value, AppSettings.DateTimeFormat))
        MsgBox("تم الحفظ بنجاح", MsgBoxStyle.Information)
        _codeTextBox.Clear()
        _descriptionBox2.Clear()
        RunSearch(AppSettings.DefaultFilter, CInt(Val(_idLabel.Text)))
        ' Forces the view to redraw after RunSearch has replaced its data.
        _mainGridView.RefreshData()

        LoadSelectedRecord()

    End Sub

    ''' <summary>
    ''' Late-bound: enables the sender and, when nothing is selected and the list has items, selects
    ''' index 0. A sender without Enabled, SelectedIndex or Items fails at run time.
    ''' </summary>
    Private Sub UpdateButtonStates(sender As Object, e As EventArgs)
        sender.Enabled = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    Private Sub DeleteRecord(sender As Object, e As EventArgs)
        If _mainGridView.RowCount = 1 Then
            If _mainGridView.GetFocusedRowCellValue("Column5") = Val(_idLabel.Text) Then
                PreviewReport(CInt(Val(_idLabel.Text)), AppSettings.PreviewReportName, False)
            Else
                MsgBox("لا يمكن تغيير العملية إلا بحذف العملية ثم اختيارها من جديد", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads units for the chosen category when its CategoryType is "Unit", and otherwise loads
    ''' every unit of the branch. Either way the first row is selected.
    ''' </summary>
    Private Sub LoadUnitOptions(sender As Object, e As CancelEventArgs)
        If _categoryLookUp.GetColumnValue("CategoryType") = "Unit" Then
            LoadUnitLookup(_unitLookup, "select UnitID, UnitName from Units where CategoryID=" & Val(_categoryLookUp.GetColumnValue("CategoryID")), "UnitName")
            ' ItemIndex is zero-based, so this selects the first row of the list.
            _unitLookup.ItemIndex = 0
            Exit Sub
        End If
        ' The LIKE has no wildcards, so for branch text without % or _ it matches exactly.
        LoadUnitLookup(_unitLookup, "select UnitID, UnitName from Units where branchNo like '" & AppSettings.BranchNo & "'", "UnitName")
        _unitLookup.ItemIndex = 0
    End Sub

    ''' <summary>
    ''' Stores the layout under the key "MainGrid", and layouts are restored by the same key string.
    ''' </summary>
    Private Sub OpenGridLayoutDesigner(sender As Object, e As EventArgs)
        AppSettings.DesignGridLayout(_mainGridView, "MainGrid", Me)
    End Sub

    ''' <summary>
    ''' Saves under "SummaryGrid", the key CalculateTotals restores, so the two strings must stay
    ''' identical.
    ''' </summary>
    Private Sub OpenSummaryGridLayout(sender As Object, e As EventArgs)
        AppSettings.DesignGridLayout(_summaryGridView, "SummaryGrid", Me)
    End Sub

    ''' <summary>
    ''' Only F5 reloads the category list and opens its popup; every other key passes through.
    ''' </summary>
    Private Sub RefreshProductList(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            LoadCategoryLookup(_categoryLookUp, "select CategoryID, CategoryName from Categories", "CategoryName")
            _categoryLookUp.ShowPopup()
        End If
    End Sub

    Private Sub RefreshUnitList(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            LoadUnitLookup(_unitLookup, "select UnitID, UnitName from Units where branchNo like '" & AppSettings.BranchNo & "'", "UnitName")
            _unitLookup.ShowPopup()
        End If
    End Sub

    Private Sub RefreshSupplierList(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            ' Reloads customers of type '5' for the current branch into the branch lookup.
            LoadUnitLookup(_branchLookUp, "select CustID, CustName from Customers where CustType like '5' and branchNo like '" & AppSettings.BranchNo & "'", "CustName")
            _branchLookUp.ShowPopup()
        End If
    End Sub

    ''' <summary>
    ''' Requires a positive account value, then shows the cash dialog modally with CashMode set
    ''' first. Totals are read only after the dialog closes.
    ''' </summary>
    Private Sub CalculateTotals(sender As Object, e As EventArgs)
        If Val(_accountLookUp.EditValue) <= 0 Then
            MsgBox("لم يتم تحديد عدد من الفواتير للحفظ", MsgBoxStyle.Information)
            _accountLookUp.Focus()
            Exit Sub

        End If
        AppSettings.CashMode = "DccardAcash"
        My.Forms.CashForm.ShowDialog()
        Dim dt As DataTable = New DataTable()
        ' Processes pending window messages before the grid's DataSource is read.
        Application.DoEvents()
        ' DataSource must be a DataView, or the cast throws InvalidCastException.
        dt = CType(_summaryGridView.DataSource, DataView).ToTable()
        ' With an empty table, every total keeps its previous value and the balance box is not
        ' touched.
        If dt.Rows.Count > 0 Then
            _rateTotal = Val(dt.Compute("Sum(Rate)", ""))
            _amountTotal = Val(dt.Compute("Sum(Amount)", ""))
            _netTotal = Val(dt.Compute("Sum(Total)", ""))
            _quantityTotal = Val(dt.Compute("Sum(Quantity)", ""))
            _weightTotal = Val(dt.Compute("Sum(Weight)", ""))
            _freightTotal = Val(dt.Compute("Sum(Freight)", ""))
            _taxTotal = Val(dt.Compute("Sum(Tax)", ""))
            _expenseTotal = Val(dt.Compute("Sum(Expense)", ""))
            _volumeTotal = Val(dt.Compute("Sum(Volume)", ""))
            _countTotal = Val(dt.Compute("Sum(Count)", ""))
            ' Balance is net minus discount. For example, net 1500 and discount 200 show
            ' "1,300.00".
            _volumeBox.Text = Format(_netTotal - Val(_discountBox.Text), "#,##0.00")
            ' The saved layout is restored first, so the count summary, the number format and
            ' best-fit applied below override it.
            AppSettings.RestoreGridLayout(_summaryGridView, "SummaryGrid")
            _summaryGridView.Columns("Column1").SummaryItem.SummaryType = SummaryItemType.Count
            _summaryGridView.Columns("Total").SummaryItem.DisplayFormat = "{0:#,##0.00}"
            _summaryGridView.OptionsView.ColumnAutoWidth = False
            _summaryGridView.BestFitColumns()
        End If
    End Sub

    ''' <summary>
    ''' Discount equals rate total times the quantity. For example, a rate total of 12.5 and a
    ''' quantity of 4 give 50. The percent box is zeroed so only one method drives the discount, and
    ''' the balance is recomputed even when the quantity is 0.
    ''' </summary>
    Private Sub ApplyDiscountAmount(sender As Object, e As CancelEventArgs)
        If Val(_discountQtyBox.Text) > 0 Then
            _discountBox.Text = CStr(_rateTotal * Val(_discountQtyBox.Text))
            _discountPercentBox.Text = CStr(0)
        End If
        _volumeBox.Text = Format(_netTotal - Val(_discountBox.Text), "#,##0.00")
    End Sub

    ''' <summary>
    ''' Percentage is taken of _amountTotal, not _netTotal. For example, 2000 at 5 gives "100.00",
    ''' and the quantity box is zeroed.
    ''' </summary>
    Private Sub ApplyDiscountPercent(sender As Object, e As CancelEventArgs)
        If Val(_discountPercentBox.Text) > 0 Then
            _discountBox.Text = Format(_amountTotal * Val(_discountPercentBox.Text) / 100, "0.00")
            _discountQtyBox.Text = CStr(0)
        End If
        _volumeBox.Text = Format(_netTotal - Val(_discountBox.Text), "#,##0.00")
    End Sub

    Private Sub RefreshBalance(sender As Object, e As CancelEventArgs)
        _volumeBox.Text = Format(_netTotal - Val(_discountBox.Text), "#,##0.00")
    End Sub

    ''' <summary>
    ''' A negative focused row handle means no data row is focused, so neither key does anything.
    ''' </summary>
    Private Sub HandleGridKeys(sender As Object, e As KeyEventArgs)
        If _summaryGridView.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        Select Case e.KeyCode
            Case Keys.Delete
                ' Deletion works only in edit mode 1 after confirmation. Total and Quantity are
                ' read from the focused row before DeleteRow removes it, and the other running
                ' totals are not adjusted.
                If _editMode = 1 AndAlso MsgBox("هل تريد حذف السطر المحدد؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _netTotal = _netTotal - _summaryGridView.GetFocusedRowCellValue("Total")
                    _quantityTotal = _quantityTotal - _summaryGridView.GetFocusedRowCellValue("Quantity")
                    _volumeBox.Text = Format(_netTotal - Val(_discountBox.Text), "#,##0.00")
                    _summaryGridView.DeleteRow(_summaryGridView.FocusedRowHandle)
                End If
            Case Keys.F2
                ' InputBox returns empty text on Cancel, so cancelling or clearing the box keeps
                ' the existing caption.
                Dim newCaption As String = InputBox("ادخل البيان الجديد", "", _summaryGridView.FocusedColumn.Caption)
                If newCaption <> "" Then _summaryGridView.FocusedColumn.Caption = newCaption
        End Select
    End Sub

    Private Sub MarkWhite(sender As Object, e As EventArgs)

        sender.BackColor = Color.White
    End Sub

    Private Sub EditGridCell(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("ادخل البيان الجديد", "", _mainGridView.FocusedColumn.Caption)
            If newCaption <> "" Then _mainGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    Private Sub RefreshReportList(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            ' Reloads customers of type '3' into the customer lookup and opens it.
            LoadRegionLookup(_customerLookUp, "select CustID,CustName from Customers where CustType like '3'", "CustName")
            _customerLookUp.ShowPopup()
        End If
    End Sub

    ''' <summary>
    ''' Fills the reference box with the highest fishNo for the typed customer name within the
    ''' period and branch. Quotes in the name are doubled so they stay inside the SQL literal.
    ''' </summary>
    Private Sub LookupReferenceCode(sender As Object, e As CancelEventArgs)
        If _customerLookUp.Text <> "" Then
            _sql = "select max(fishNo) from dccard where CustName like '" & _customerLookUp.Text.Replace("'", "''") & "' and operDate>='" & Format(AppSettings.OpenDate, AppSettings.SqlDateFormat) & "' and operdate<'" & Format(AppSettings.CloseDate, AppSettings.SqlDateFormat) & "' and branchNo like '" & AppSettings.BranchNo & "'"
            _referenceBox.Text = Convert.ToString(_database.ExecuteScalar(_sql))
        End If

    End Sub

    Private Sub RefreshAccountList(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            ' Unlike the other F5 handlers, this one reloads the list without opening the popup.
            LoadSourceLookup(_accountLookUp, "SELECT distinct CashierID, gridid from CashierID where status like '0' and Custtype like '" & AppSettings.CustomerType & "'", "CashierID")
        End If
    End Sub

    ''' <summary>
    ''' Only for a positive current id: sets PopupMode and then shows PasswordForm modally.
    ''' </summary>
    Private Sub OpenPrimaryPopup(sender As Object, e As EventArgs)
        If Val(_idLabel.Text) > 0 Then
            Dim vLoc As New Point(CInt(Me.Location.X / 2 + 400), CInt(Me.Location.Y / 2 + 120))


            AppSettings.PopupMode = "dccardS"
            My.Forms.PasswordForm.ShowDialog()

        End If


    End Sub

    ''' <summary>
    ''' Sets currentMode before showing CancelForm modally, and only when the current id is
    ''' positive.
    ''' </summary>
    Private Sub OpenSecondaryPopup(sender As Object, e As EventArgs)

        If Val(_idLabel.Text) > 0 Then
            Dim vLoc As New Point(CInt(Me.Location.X / 2 + 400), CInt(Me.Location.Y / 2 + 120))


            AppSettings.currentMode = "Fal-o"
            My.Forms.CancelForm.ShowDialog()

        End If
    End Sub


    ''' <summary>
    ''' Reads the highest tableserial number for the period and current shift. It passes that number
    ''' unchanged to the ReplaceSerial stored procedure, together with the current id, timestamps,
    ''' machine name and user.
    ''' </summary>
    Private Sub ExecuteInsertProcedure(sender As Object, e As EventArgs)
        If Val(_idLabel.Text) = 0 Then
            MsgBox("ليس هناك أي فواتير", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' This range includes CloseDate (<=), unlike the half-open filters used when saving.
        _sql = "select isnull(max(number),0) from tableserial where operDate>='" & Format(AppSettings.OpenDate, AppSettings.SqlDateFormat) & "' and operdate<='" & Format(AppSettings.CloseDate, AppSettings.SqlDateFormat) & "' and shiftNo=" & AppSettings.ShiftNo


        Dim maxkBNo As Integer = CInt(_database.ExecuteScalar(_sql))
        _database.PrepareCommand("ReplaceSerial", CommandKind.StoredProcedure)
        _database.AddParameter("@number", SqlDataType.Int, maxkBNo, ParamDirection.Input, True)
        ' @adate gets the date format only, while @entryTime appends hours, minutes and seconds.
        _database.AddParameter("@adate", SqlDataType.DateTime, Format(DateTime.Now, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        _database.AddParameter("@shiftNo", SqlDataType.Int, AppSettings.ShiftNo, ParamDirection.Input, True)
        _database.AddParameter("@fatHe", SqlDataType.Int, Val(_idLabel.Text), ParamDirection.Input, True)
        _database.AddParameter("@computerName", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("@entryTime", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateTimeFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _database.AddParameter("@userName", SqlDataType.VarChar, AppSettings.UserName, ParamDirection.Input, True)
        _database.AddParameter("@notes", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.ExecuteNonQuery()

    End Sub


    ''' <summary>
    ''' Deletes every dccard row for the current id without confirmation, then resets the form and
    ''' reruns the search with id 0.
    ''' </summary>
    Private Sub ExecuteUpdate(sender As Object, e As EventArgs)
        _sql = "delete from dccard where dccardId=" & Val(_idLabel.Text)
        _database.Execute(_sql)
        ResetFormOnLoad()
        RunSearch(AppSettings.DefaultFilter, 0)
    End Sub

    ''' <summary>
    ''' Requires a customer; ReportSource is set before the settings dialog opens so the dialog can
    ''' read it.
    ''' </summary>
    Private Sub OpenReportSettings(sender As Object, e As EventArgs)
        If _customerLookUp.Text = "" Then
            MsgBox("اختر العميل أولاً", MsgBoxStyle.Information)
            Exit Sub
        End If
        AppSettings.ReportSource = "dccard"
        My.Forms.ReportSettingsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reacts only to the editor's second button. It closes any existing default instance so
    ''' ShowDialog opens a fresh one, then reloads categories and selects the highest CategoryID for
    ''' the branch.
    ''' </summary>
    Private Sub SelectProductFromPopup(sender As Object, e As ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetB.Close()
            AppSettings.IsPopupSearch = True
            AppSettings.PopupSource = "Products"
            My.Forms.LabelSetB.SearchTextBox.Text = _productSearchText
            My.Forms.LabelSetB.ShowDialog()
            My.Forms.LabelSetB.ResultsGrid.Focus()
            LoadCategoryLookup(_categoryLookUp, "select CategoryID, CategoryName from Categories order by CategoryID", "CategoryName")
            _sql = "select max(CategoryID) from Categories where branchNo=" & AppSettings.BranchNo
            _categoryLookUp.EditValue = _database.ExecuteScalar(_sql)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the product popup, for supplier customers of type '5'. Afterwards it selects
    ''' the highest CustID for the branch.
    ''' </summary>
    Private Sub SelectSupplierFromPopup(sender As Object, e As ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetD.Close()
            AppSettings.IsPopupSearch = True
            AppSettings.PopupSource = "Suppliers"
            My.Forms.LabelSetD.SearchTextBox.Text = _supplierSearchText
            My.Forms.LabelSetD.ShowDialog()
            My.Forms.LabelSetD.ResultsGrid.Focus()
            LoadUnitLookup(_branchLookUp, "select CustID, CustName from Customers where CustType like '5' and branchNo like '" & AppSettings.BranchNo & "'", "CustName")
            _sql = "select max(CustID) from Customers where CustType like '5' and branchNo=" & AppSettings.BranchNo
            _branchLookUp.EditValue = _database.ExecuteScalar(_sql)
        End If
    End Sub

    ''' <summary>
    ''' Only warns: e.Cancel is never set, so the event continues even when a duplicate is found.
    ''' </summary>
    Private Sub WarnOnClosing(sender As Object, e As CancelEventArgs)
        If IsDuplicateEntry() Then
            MsgBox("يوجد سجل مكرر", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Wraps the main grid in a composite link and exports it with ExportToXlsx to the chosen file
    ''' name, whichever filter was picked. CreateDocument must run before the export, and the link
    ''' is disposed before its printing system.
    ''' </summary>
    Private Sub ExportToExcel(sender As Object, e As EventArgs)
        Using SFD As New SaveFileDialog()

            SFD.Filter = "Excel 97-2003 Workbook|*.xls|Excel Workbook|*.xlsx"

            If SFD.ShowDialog() = DialogResult.OK Then
                Dim ps As PrintingSystemBase = New PrintingSystem()
                Dim compositeLink As CompositeLinkBase = New CompositeLink()
                compositeLink.PrintingSystemBase = ps
                Dim linkCtrl As PrintableComponentLinkBase = New PrintableComponentLink()
                linkCtrl.Component = _mainGrid
                compositeLink.Links.Add(linkCtrl)

                Dim options As New XlsxExportOptions()
                options.ExportMode = XlsxExportMode.SingleFilePageByPage
                compositeLink.CreateDocument()
                compositeLink.ExportToXlsx(SFD.FileName, options)
                compositeLink.Dispose()
                ps.Dispose()
                MsgBox("تم الحفظ بنجاح", MsgBoxStyle.Information)

            End If
        End Using

    End Sub

End Class
