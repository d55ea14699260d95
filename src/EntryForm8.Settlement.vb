Partial Public Class EntryForm8
    Inherits Form

    Friend HeaderTextBox As TextBox
    ''' <summary>
    ''' DocumentNumberLabel's text is read through Val as the document number by SaveItems and
    ''' PostDocument, so blank or non-numeric text becomes 0 there.
    ''' </summary>
    Friend DocumentNumberLabel As Label
    Friend DetailsLabel As Label
    Friend FilterComboBox As ComboBox

    ''' <summary>
    ''' Walks every grid row and picks one of three paths by the row's amount. A Val of zero hands
    ''' the row to SaveItemRow with the document number. An amount above 1 runs the stored procedure
    ''' and, for rows with a positive account, a follow-up text update. Any other value, such as 0.5
    ''' or a negative amount, writes nothing for that row.
    ''' </summary>
    Public Sub SaveItems()
        For i As Integer = 0 To ResultsGrid.Rows.Count - 1
            Dim dbThanhTien As Double
            ' Val returns 0 for empty or non-numeric text, so such rows take the SaveItemRow path
            ' instead of the procedure.
            dbThanhTien = Val(ResultsGrid.Rows(i).Cells("ddtThanhTien").Value)
            If (dbThanhTien = 0) Then
                SaveItemRow(CInt(Val(DocumentNumberLabel.Text)), i)
            Else
                ' The test is greater than 1, not greater than 0, so an amount of exactly 1 or a
                ' fraction such as 0.75 is skipped.
                If (dbThanhTien > 1) Then
                    ' The command must be set before any parameter is added. The parameters are
                    ' collected in this fixed sequence and sent together by execute below, so
                    ' their order must be kept.
                    _dataAccess.setSqlCommand("sp_QuyetToan_BangKe", CommandKind.StoredProcedure)
                    ' Val turns the label text into a number, so a blank label sends 0 as the
                    ' document key.
                    _dataAccess.setParameter("@MaThongKeDonHang", SqlDataType.int, Val(DocumentNumberLabel.Text), ParamDirection.Input, True)
                    ' Most values pass straight from grid cells without conversion, so each cell
                    ' must hold something convertible to the declared parameter type.
                    _dataAccess.setParameter("@Stt", SqlDataType.int, ResultsGrid.Rows(i).Cells("ddtStt").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("@SoTien", SqlDataType.float, ResultsGrid.Rows(i).Cells("ddtThanhTien").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("@DienGiai", SqlDataType.varchar, ResultsGrid.Rows(i).Cells("ddtDienGiai").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("@MaQuanLy", SqlDataType.float, ResultsGrid.Rows(i).Cells("ddtMaQuanLy").Value, ParamDirection.Input, True)
                    ' Fixed zeros and empty strings fill the parameters that this form does not
                    ' take from the grid row.
                    _dataAccess.setParameter("@PhatSinh", SqlDataType.float, 0, ParamDirection.Input, True)
                    _dataAccess.setParameter("@MaTK", SqlDataType.float, ResultsGrid.Rows(i).Cells("ddtMaTK").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("@NhanTu", SqlDataType.float, ResultsGrid.Rows(i).Cells("ddtPheDuyet").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("@MaNhanVien", SqlDataType.float, ResultsGrid.Rows(i).Cells("MaNhanVien").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("", SqlDataType.varchar, Trim(CStr(ResultsGrid.Rows(i).Cells("").Value)), ParamDirection.Input, True)
                    _dataAccess.setParameter("", SqlDataType.int, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("@PhuPhi", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _dataAccess.setParameter("@VanDonID", SqlDataType.float, 0, ParamDirection.Input, True)
                    _dataAccess.setParameter("@VanDon_ChiTiet", SqlDataType.float, 0, ParamDirection.Input, True)
                    _dataAccess.setParameter("@NhanVanChuyen", SqlDataType.float, 0, ParamDirection.Input, True)
                    _dataAccess.setParameter("@Stt_Goc", SqlDataType.float, ResultsGrid.Rows(i).Cells("ddtThanhTien").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("@MaTaiXe_1Mat", SqlDataType.varchar, ResultsGrid.Rows(i).Cells("ddtThuTaiXe1Mat").Value, ParamDirection.Input, True)

                    ' AppSettings.ItemMode decides whether the next nine values come from the
                    ' row's cells, or from the combo's SelectedValue followed by eight fixed
                    ' zeros.
                    Select Case AppSettings.ItemMode
                        Case ""
                            _dataAccess.setParameter("", SqlDataType.int, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                        Case ""
                            ' SelectedValue is passed as it stands, so the category combo's value
                            ' member must hold an integer.
                            _dataAccess.setParameter("", SqlDataType.int, CategoryComboBox.SelectedValue, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                            _dataAccess.setParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                    End Select

                    _dataAccess.setParameter("@HoaDonGTGT", SqlDataType.float, 0, ParamDirection.Input, True)
                    ' The account cell ddtMaTK is sent a second time here, under @MaTK_QuyetToan.
                    _dataAccess.setParameter("@MaTK_QuyetToan", SqlDataType.float, ResultsGrid.Rows(i).Cells("ddtMaTK").Value, ParamDirection.Input, True)
                    _dataAccess.setParameter("@MaTK_DonVi", SqlDataType.float, 0, ParamDirection.Input, True)
                    _dataAccess.setParameter("", SqlDataType.float, ResultsGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                    ' Runs the procedure with every parameter collected since setSqlCommand for
                    ' this row.
                    _dataAccess.execute()
                    ' Only rows whose account cell is above 0 get the extra text update after the
                    ' procedure.
                    If (ResultsGrid.Rows(i).Cells("ddtMaTK").Value > 0) Then
                        ' Both joined values pass through Val, so only numbers enter the SQL text,
                        ' and an empty cell contributes 0.
                        _sqlText = "" & Val(ResultsGrid.Rows(i).Cells("ddtThanhTien").Value) & "" & Val(ResultsGrid.Rows(i).Cells("").Value)
                        _dataAccess.updateData(_sqlText)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs one update for each grid row with a positive account value. It then fetches a new
    ''' number and writes it against the current document number, and runs two further updates keyed
    ''' on that document number. Under one PostMode it also writes the three _affectedRows counters.
    ''' OnDeleteClick calls it after the user confirms.
    ''' </summary>
    Public Sub PostDocument()
        Dim nextNumber As Integer
        For i As Integer = 0 To ResultsGrid.Rows.Count - 1
            If ResultsGrid.Rows(i).Cells("ddtMaTK").Value > 0 Then
                _sqlText = "" & Val(ResultsGrid.Rows(i).Cells("").Value) & "" & Val(ResultsGrid.Rows(i).Cells("ddtMaTK").Value)
                _dataAccess.updateData(_sqlText)
            End If
        Next
        ' GetNextNumber reuses _sqlText for its own query, so each statement here is built only
        ' after that call has returned.
        nextNumber = GetNextNumber("")
        _sqlText = "" & nextNumber & "" & Val(DocumentNumberLabel.Text)
        _dataAccess.updateData(_sqlText)
        ' _ageFrom is the number fetched by InitializeForm, not the one fetched just above.
        _sqlText = "" & Val(DocumentNumberLabel.Text) & "" & _ageFrom & ""
        _dataAccess.updateData(_sqlText)
        _sqlText = "" & Val(DocumentNumberLabel.Text)
        _dataAccess.updateData(_sqlText)
        ' Only under this PostMode does the update run. It joins _affectedRows, _affectedRowsFirst
        ' and _affectedRowsSecond, the same counters that SaveDocument's category postings use.
        If AppSettings.PostMode = "" Then
            _sqlText = "" & _affectedRows & "" & _affectedRowsFirst & "" & _affectedRowsSecond & ""
            _dataAccess.updateData(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Builds two date filters from the AppSettings period, loads the categories and bounds the
    ''' pickers to that period. It then fetches _ageFrom, locks the inputs into the browse state and
    ''' reloads with the default filter through SaveRecord.
    ''' </summary>
    Public Sub InitializeForm()
        ' Both filters are built from the same period formatted with AppSettings.DateFormat.
        ' HasDuplicateRecord appends _nameFilter, and SaveDocument passes _codeFilter as the code.
        _nameFilter = "" & Format(AppSettings.csDateBegin, AppSettings.DateFormat) & "" & Format(AppSettings.csDateEnd, AppSettings.DateFormat) & ""
        _codeFilter = "" & Format(AppSettings.csDateBegin, AppSettings.DateFormat) & "" & Format(AppSettings.csDateEnd, AppSettings.DateFormat) & ""
        LoadCategories()
        ' Setting index 0 throws when FilterComboBox has no items, so OnDateValueChanged fills it
        ' before calling this method.
        FilterComboBox.SelectedIndex = 0
        ' MinDate is set before MaxDate, and a DateTimePicker throws when a new MinDate lies above
        ' its current MaxDate.
        DateToPicker.MinDate = AppSettings.csDateBegin
        DateToPicker.MaxDate = AppSettings.csDateEnd
        ToDatePicker.Value = AppSettings.csDateBegin
        FromDatePicker.Value = AppSettings.csDateEnd
        ' _ageFrom is fetched once here and then reused by PostDocument and the detail-line saves,
        ' so it stays fixed until the form is initialized again.
        _ageFrom = GetNextNumber("")
        ' Browse state: the input groups and ResultsGrid are disabled and GridControl is enabled.
        ' Of the six action buttons, only 6 and 1 are usable. ShowBrowseMode, CancelEdit and
        ' ResetForm set the same state.
        HeaderGroup.Enabled = False
        FilterGroup.Enabled = False
        DetailsGroupBox.Enabled = False
        GridControl.Enabled = True
        FilterCodeBox.Enabled = False
        FilterRefBox.Enabled = False
        FilterComboBox.Enabled = False
        FilterNotesBox.Enabled = False
        FilterNameBox.Enabled = False
        ResultsTextBox5.Enabled = False
        ResultsTextBox6.Enabled = False
        ResultsTextBox7.Enabled = False
        ResultsGrid.Enabled = False
        ActionButton6.Enabled = True
        ActionButton5.Enabled = False
        ActionButton4.Enabled = False
        ActionButton3.Enabled = False
        ActionButton2.Enabled = False
        ActionButton1.Enabled = True
        ActionButton6.Focus()
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Opens the inputs and the grid for a new entry and sets _formMode to 1, which makes
    ''' OnSaveClick run the duplicate check and then SaveEntry.
    ''' </summary>
    Public Sub EnableEditing()
        HeaderGroup.Enabled = True
        FilterGroup.Enabled = True
        DetailsGroupBox.Enabled = True
        FilterCodeBox.Enabled = True
        FilterRefBox.Enabled = True
        FilterComboBox.Enabled = True
        FilterNotesBox.Enabled = True
        FilterNameBox.Enabled = True
        ResultsTextBox5.Enabled = True
        ResultsTextBox6.Enabled = True
        ResultsTextBox7.Enabled = True
        ' While editing, GridControl is disabled and ResultsGrid enabled, the reverse of the
        ' browse state.
        GridControl.Enabled = False
        ResultsGrid.Enabled = True
        ActionButton6.Enabled = False
        ActionButton5.Enabled = False
        ActionButton4.Enabled = True
        ActionButton3.Enabled = False
        ActionButton2.Enabled = True
        ActionButton1.Enabled = True
        _formMode = 1
    End Sub

    ''' <summary>
    ''' Opens the same controls as EnableEditing but sets _formMode to 0, so OnSaveClick calls
    ''' SaveDocument. First, when the focused row's key is positive, it copies two values into
    ''' AppSettings.
    ''' </summary>
    Public Sub EnableBrowsing()
        If Val(DetailGrid.GetFocusedRowCellValue("")) > 0 Then
            ' Both values come from the first row of TempDataSet's first table, not from the
            ' focused row. A missing row or a DBNull value makes CDbl throw.
            AppSettings.CurrentFirstValue = CDbl(TempDataSet.Tables(0).Rows(0)(""))
            AppSettings.CurrentSecondValue = CDbl(TempDataSet.Tables(0).Rows(0)(""))
        End If
        HeaderGroup.Enabled = True
        FilterGroup.Enabled = True
        DetailsGroupBox.Enabled = True
        FilterCodeBox.Enabled = True
        FilterRefBox.Enabled = True
        FilterComboBox.Enabled = True
        FilterNotesBox.Enabled = True
        FilterNameBox.Enabled = True
        ResultsTextBox5.Enabled = True
        ResultsTextBox6.Enabled = True
        ResultsTextBox7.Enabled = True
        ResultsGrid.Enabled = True
        GridControl.Enabled = False
        ActionButton6.Enabled = False
        ActionButton5.Enabled = False
        ActionButton4.Enabled = True
        ActionButton3.Enabled = False
        ActionButton2.Enabled = True
        ActionButton1.Enabled = True
        _formMode = 0
    End Sub

    ''' <summary>
    ''' Returns to the browse state, clears every input and reloads with the default filter.
    ''' OnSaveClick calls it after a save finishes.
    ''' </summary>
    Public Sub ShowBrowseMode()
        HeaderGroup.Enabled = False
        FilterGroup.Enabled = False
        DetailsGroupBox.Enabled = False
        GridControl.Enabled = True
        FilterCodeBox.Enabled = False
        FilterRefBox.Enabled = False
        FilterComboBox.Enabled = False
        FilterNotesBox.Enabled = False
        FilterNameBox.Enabled = False
        ResultsTextBox5.Enabled = False
        ResultsTextBox6.Enabled = False
        ResultsTextBox7.Enabled = False
        ResultsGrid.Enabled = False
        ActionButton6.Enabled = True
        ActionButton5.Enabled = False
        ActionButton4.Enabled = False
        ActionButton3.Enabled = False
        ActionButton2.Enabled = False
        ActionButton1.Enabled = True
        ActionButton6.Focus()
        ' ClearInputs sets _formMode to -1, so after this call CloseForm no longer asks for
        ' confirmation.
        ClearInputs()
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Performs the same steps as ShowBrowseMode. OnDeleteClick runs it after PostDocument.
    ''' </summary>
    Public Sub CancelEdit()
        HeaderGroup.Enabled = False
        FilterGroup.Enabled = False
        DetailsGroupBox.Enabled = False
        GridControl.Enabled = True
        FilterCodeBox.Enabled = False
        FilterRefBox.Enabled = False
        FilterComboBox.Enabled = False
        FilterNotesBox.Enabled = False
        FilterNameBox.Enabled = False
        ResultsTextBox5.Enabled = False
        ResultsTextBox6.Enabled = False
        ResultsTextBox7.Enabled = False
        ResultsGrid.Enabled = False
        ActionButton6.Enabled = True
        ActionButton5.Enabled = False
        ActionButton4.Enabled = False
        ActionButton3.Enabled = False
        ActionButton2.Enabled = False
        ActionButton1.Enabled = True
        ActionButton6.Focus()
        ClearInputs()
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Sets the same browse state and clearing as CancelEdit but skips the SaveRecord reload.
    ''' OnCancelClick runs it.
    ''' </summary>
    Public Sub ResetForm()
        HeaderGroup.Enabled = False
        FilterGroup.Enabled = False
        DetailsGroupBox.Enabled = False
        GridControl.Enabled = True
        FilterCodeBox.Enabled = False
        FilterRefBox.Enabled = False
        FilterComboBox.Enabled = False
        FilterNotesBox.Enabled = False
        FilterNameBox.Enabled = False
        ResultsTextBox5.Enabled = False
        ResultsTextBox6.Enabled = False
        ResultsTextBox7.Enabled = False
        ResultsGrid.Enabled = False
        ActionButton6.Enabled = True
        ActionButton5.Enabled = False
        ActionButton4.Enabled = False
        ActionButton3.Enabled = False
        ActionButton2.Enabled = False
        ActionButton1.Enabled = True
        ActionButton6.Focus()
        ClearInputs()
    End Sub

    ''' <summary>
    ''' A _formMode of -1, set by ClearInputs, closes the form at once. In modes 0 and 1 the user
    ''' must confirm first.
    ''' </summary>
    Public Sub CloseForm()
        If _formMode = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Empties every header, detail and total field and the grid. It also zeros the two AppSettings
    ''' values that EnableBrowsing fills and sets _formMode to -1.
    ''' </summary>
    Public Sub ClearInputs()
        HeaderNotesBox.Clear()
        CountLabel.Text = ""
        HeaderRefBox.Clear()
        HeaderTextBox.Clear()
        CodeLabel.Text = ""
        DescriptionTextBox.Clear()
        NameTextBox.Clear()
        ' Index 0 throws if the category combo is empty, so LoadCategories must have filled it
        ' before any clear.
        CategoryComboBox.SelectedIndex = 0
        HeaderEndBox.Clear()
        CodeTextBox2.Clear()
        CodeTextBox.Clear()
        DetailsLabel.Text = ""
        DetailsTextBox12.Clear()
        DetailsTextBox1.Clear()
        DetailsTextBox10.Clear()
        CountryTextBox.Clear()
        DetailsTextBox7.Clear()
        DetailsTextBox9.Clear()
        DetailsTextBox11.Clear()
        DetailsTextBox4.Clear()
        CityTextBox.Clear()
        ContactTextBox.Clear()
        DetailsTextBox3.Clear()
        AmountTextBox.Clear()
        DetailsTextBox13.Clear()
        DetailsTextBox18.Clear()
        DetailsTextBox17.Clear()
        DepthTextBox.Clear()
        DetailsTextBox15.Clear()
        BankTextBox.Clear()
        DetailsTextBox19.Clear()
        ReferenceTextBox.Clear()
        RemarkLabel.Text = ""
        ' Rows.Clear throws on a data-bound DataGridView, so ResultsGrid's rows must be added
        ' directly rather than through a DataSource.
        ResultsGrid.Rows.Clear()
        AppSettings.CurrentFirstValue = 0
        AppSettings.CurrentSecondValue = 0
        _formMode = -1
    End Sub

    ''' <summary>
    ''' Runs a scalar query built around tableName and converts the result with CInt, so a DBNull or
    ''' non-numeric result throws. It also overwrites the shared _sqlText.
    ''' </summary>
    Public Function GetNextNumber(ByVal tableName As String) As Integer
        _sqlText = "" & tableName & ""
        Return CInt(_dataAccess.getValue(_sqlText))
    End Function

    ''' <summary>
    ''' Follows the same pattern as GetNextNumber but returns text. fieldName goes into the SQL text
    ''' as given, with no quote doubling.
    ''' </summary>
    Public Function GetStringValue(ByVal fieldName As String) As String
        _sqlText = "" & fieldName & ""
        Return CStr(_dataAccess.getValue(_sqlText))
    End Function

    ''' <summary>
    ''' Reads a value for itemId within the AppSettings period and branch and returns one more than
    ''' it, so a result of 4 gives 5.
    ''' </summary>
    Public Function GetItemQuantity(ByVal itemId As Integer) As Integer
        _sqlText = "" & itemId & "" & Format(AppSettings.csDateBegin, AppSettings.DateFormat) & "" & Format(AppSettings.csDateEnd, AppSettings.DateFormat) & "" & AppSettings.BranchId
        Return CInt(_dataAccess.getValue(_sqlText) + 1)
    End Function

    ''' <summary>
    ''' The query is scoped to itemId, this machine's name, the login user, the period and the
    ''' branch, so two users on different machines get separate counts.
    ''' </summary>
    Public Function CountRecords(ByVal itemId As Integer) As Integer
        _sqlText = "" & itemId & "" & My.Computer.Name & "" & AppSettings.LoginUser & "" & Format(AppSettings.csDateBegin, AppSettings.DateFormat) & "" & Format(AppSettings.csDateEnd, AppSettings.DateFormat) & "" & AppSettings.BranchId
        Return CInt(_dataAccess.getValue(_sqlText))
    End Function

    ''' <summary>
    ''' The query is scoped to item, row index, machine name and login user, and the result is
    ''' converted to text with CStr.
    ''' </summary>
    Public Function GetItemName(ByVal itemId As Integer, ByVal rowIndex As Integer) As String
        _sqlText = "" & itemId & "" & rowIndex & "" & My.Computer.Name & "" & AppSettings.LoginUser & ""
        Return CStr(_dataAccess.getValue(_sqlText))
    End Function

    ''' <summary>
    ''' Built the same way as GetItemQuantity and also adds 1 to the raw result. SaveDetailLine
    ''' calls it with _ageFrom.
    ''' </summary>
    Public Function GetStockQuantity(ByVal itemId As Integer) As Integer
        _sqlText = "" & itemId & "" & Format(AppSettings.csDateBegin, AppSettings.DateFormat) & "" & Format(AppSettings.csDateEnd, AppSettings.DateFormat) & "" & AppSettings.BranchId
        Return CInt(_dataAccess.getValue(_sqlText) + 1)
    End Function

    ''' <summary>
    ''' Counts records matching the trimmed name, Val of CountLabel and the _nameFilter period. Any
    ''' count above 0 makes OnSaveClick stop a new entry.
    ''' </summary>
    Public Function HasDuplicateRecord() As Boolean
        ' Single quotes in the name are doubled so it stays inside a quoted literal; for example,
        ' D'Arcy becomes D''Arcy.
        _sqlText = "" & Trim(NameTextBox.Text).Replace("'", "''") & "" & Val(CountLabel.Text) & "" & _nameFilter
        If CInt(_dataAccess.getValue(_sqlText)) > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Rebounds all three date pickers to the AppSettings period and sets the note filter by
    ''' settlement kind. It then refills FilterComboBox and reruns InitializeForm, so each date
    ''' change resets the form to the browse state.
    ''' </summary>
    Private Sub OnDateValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DateFromPicker.MinDate = AppSettings.csDateBegin
        DateFromPicker.MaxDate = AppSettings.csDateEnd
        DateToPicker.MinDate = AppSettings.csDateBegin
        DateToPicker.MaxDate = AppSettings.csDateEnd
        StartDatePicker.MinDate = AppSettings.csDateBegin
        StartDatePicker.MaxDate = AppSettings.csDateEnd
        ' Values other than Ngay and Thang leave _noteFilter and the label unchanged.
        Select Case AppSettings.cs_QuyetToan
            Case "Ngay"
                _noteFilter = "Ngay"
            Case "Thang"
                ResultsLabel13.Text = "Quyết toán Tháng"
                _noteFilter = "Cước Vận chuyển hàng hóa"
        End Select
        FillComboBox(FilterComboBox, "")
        InitializeForm()
    End Sub

    ''' <summary>
    ''' Two gates run in order: a non-zero role index without the admin right stops first, then
    ''' missing add permission. Only after both pass does EnableEditing run.
    ''' </summary>
    Private Sub OnNewClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' And, not AndAlso, so HasAdminRight is evaluated even when the role index is 0.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAdminRight("60") Then
            MsgBox("Bạn không sửa được nội dung quyết toán khi quyết toán đã được khóa. Nhờ Admin nhập lại quyết toán!!!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("8") Then
            MsgBox("ban khong co quyen CAP NHAT QUYET TOAN!!!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call EnableEditing()
    End Sub

    ''' <summary>
    ''' Uses the same two-gate pattern as OnNewClick, with the edit permission as the second gate,
    ''' and leads to EnableBrowsing and mode 0.
    ''' </summary>
    Private Sub OnEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAdminRight("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("60") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call EnableBrowsing()
    End Sub

    ''' <summary>
    ''' Checks the required fields in a fixed order and stops at the first failure, leaving focus on
    ''' that field. It then builds the reference list, saves according to _formMode and returns to
    ''' the browse state.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If HeaderRefBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            HeaderRefBox.Focus()
            Exit Sub
        End If
        If DescriptionTextBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DescriptionTextBox.Focus()
            Exit Sub
        End If
        If Trim(NameTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            NameTextBox.Focus()
            Exit Sub
        End If
        If CategoryComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryComboBox.Focus()
            Exit Sub
        End If
        If Trim(DetailsTextBox13.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DetailsTextBox13.Focus()
            Exit Sub
        End If
        If Trim(DetailsTextBox19.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DetailsTextBox19.Focus()
            Exit Sub
        End If
        ' The blank check above runs first. This one also rejects text that Val reads as 0, such
        ' as "0" or "abc".
        If Val(DetailsTextBox19.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            DetailsTextBox19.Focus()
            Exit Sub
        End If
        ' This field is required only when the amount is positive.
        If Val(AmountTextBox.Text) > 0 AndAlso DetailsTextBox12.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DetailsTextBox12.Focus()
            Exit Sub
        End If
        ' Gathers the distinct values of one grid column into ReferenceTextBox. The first value
        ' stands alone, and each later one is appended after the joining text.
        Dim strList As String = ""
        For j As Integer = 0 To ResultsGrid.RowCount - 1
            ' The test is a substring match, so 12 is not added once 123 is in the list. An empty
            ' cell gives CStr "", and Contains("") is always true, so empty values are never
            ' added.
            If Not Trim(strList).Contains(CStr(ResultsGrid.Rows(j).Cells("").Value)) Then
                If strList <> "" Then
                    strList += "" & ResultsGrid.Rows(j).Cells("").Value
                Else
                    strList = ResultsGrid.Rows(j).Cells("").Value.ToString()
                End If
            End If
        Next
        ReferenceTextBox.Text = strList
        ' _formMode 1 comes from EnableEditing, and any other mode saves through SaveDocument.
        ' Only new entries get the duplicate check.
        If _formMode = 1 Then
            If HasDuplicateRecord() Then
                MsgBox("", MsgBoxStyle.Information)
                NameTextBox.Focus()
                Exit Sub
            End If
            SaveEntry()
        Else
            SaveDocument()
        End If
        ' ShowBrowseMode clears the inputs, so it must come after the save has read them.
        ShowBrowseMode()
    End Sub

    ''' <summary>
    ''' Applies the same role and permission gates as OnEditClick, then asks for confirmation before
    ''' running PostDocument and CancelEdit.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAdminRight("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            PostDocument()
            CancelEdit()
        End If
    End Sub

    Private Sub OnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ResetForm()
    End Sub

    Private Sub OnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CloseForm()
    End Sub

    Private Sub OnSearchClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SaveRecord("", "")
    End Sub

    ''' <summary>
    ''' Fills ExportDataSet from a query built from the name, the date text and the amount. When the
    ''' result is not exactly one row, it shows the row count together with the SQL text.
    ''' </summary>
    Public Sub AddRow(ByVal strTen As String, ByVal iNgay As String, ByVal iSoTien As Double)
        ' Clearing first keeps rows from an earlier call out of the count below.
        ExportDataSet.Clear()
        ' Quotes in the two text values are doubled. The Double is joined as text in the current
        ' culture, so a culture with a decimal comma puts a comma into the SQL.
        _sqlText = "" & strTen.Replace("'", "''") & "" & iNgay.Replace("'", "''") & "" & iSoTien & ""
        _dataAccess.fillDataSet(_sqlText, ExportDataSet)
        ' Tables(0) must exist after the fill, so the query has to return a result set even when
        ' it has no rows.
        If ExportDataSet.Tables(0).Rows.Count <> 1 Then
            MsgBox(ExportDataSet.Tables(0).Rows.Count & ": " & _sqlText, MsgBoxStyle.Information)
        End If
    End Sub

End Class
