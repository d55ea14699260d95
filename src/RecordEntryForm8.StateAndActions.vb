' Drives a Windows Forms record-entry screen. A master grid (DetailGrid) lists records. Picking
' one copies its cells into the edit controls and reloads a detail grid (DetailGrid2) from the
' Company table, keyed by the Año value held in CountLabel. Buttons move the form between browse,
' add and edit states by toggling controls and setting _editMode to -1, 0 or 1. Save checks the
' required boxes, rejects a duplicate Code through IsRecordValid, runs one of two save routines
' and returns to browse state. CountLabel is the shared key that the save, delete and reload code
' all read with Val, so a record must be loaded before those run.
Partial Public Class RecordEntryForm8
    Inherits Form

    Friend ExitButton As Button
    Friend NewButton As Button
    ''' <summary>
    ''' Receives the comma-joined address parts in LoadSelectedRecord and is emptied by ClearInputs.
    ''' </summary>
    Friend FullAddressTextBox As TextBox

#Region "Modify Data"
    ''' <summary>
    ''' Sends one DetailGrid2 row to the stored procedure spAddUpdateCompany. The year comes from
    ''' CountLabel, and the other row values come from named cells of the row at rowIndex. A caller
    ''' saving several lines must call this once per row index, because each call ends by executing
    ''' the procedure.
    ''' </summary>
    Public Sub AddSaveParameters(ByVal rowIndex As Integer)
        With _command
            ' Store names the procedure before any parameters are added, and Excute at the end
            ' runs it.
            .Store("spAddUpdateCompany", CommandKind.StoredProcedure)
            .AddParameter("@Year", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)
            .AddParameter("@BranchID", SqlDataType.varchar, Trim(DetailGrid2.Rows(rowIndex).Cells("BranchID").Value), ParamDirection.Input, True)
            ' Cells read through Val go out as numbers. An empty cell becomes 0, and text is read
            ' only up to its first non-numeric character, so "12abc" becomes 12. Cells read
            ' through Trim go out as text with their outer spaces removed.
            .AddParameter("@NgayBD", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("NgayBD").Value), ParamDirection.Input, True)
            .AddParameter("@NgayKT", SqlDataType.varchar, Trim(DetailGrid2.Rows(rowIndex).Cells("NgayKT").Value), ParamDirection.Input, True)
            .AddParameter("@ThangKT", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("ThangKT").Value), ParamDirection.Input, True)
            .AddParameter("@NamKT", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("NamKT").Value), ParamDirection.Input, True)
            .AddParameter("@Tel", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("Tel").Value), ParamDirection.Input, True)
            .AddParameter("@Fax", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("Fax").Value), ParamDirection.Input, True)
            .AddParameter("@ChuSoHuu", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("ChuSoHuu").Value), ParamDirection.Input, True)
            .AddParameter("@Address1", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("Address1").Value), ParamDirection.Input, True)
            .AddParameter("@Address2", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("Address2").Value), ParamDirection.Input, True)
            .AddParameter("@Address3", SqlDataType.varchar, Trim(DetailGrid2.Rows(rowIndex).Cells("Address3").Value), ParamDirection.Input, True)
            .AddParameter("@Email", SqlDataType.varchar, Trim(DetailGrid2.Rows(rowIndex).Cells("Email").Value), ParamDirection.Input, True)
            ' From here down to PiecesOT, nothing is taken from the form. Dates go out as DBNull,
            ' text as an empty string, and numbers as 0.
            .AddParameter("@UpdateDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            .AddParameter("@UpdateTime", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@DangNhapC", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            .AddParameter("@DangNhapG", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@MaHTTK", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@LoaiTien", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@MaNhomTK", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@MaNhomHangHoa", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@TiGia", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@Discount", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@VAT", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@ExpenseLevel", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SocReduceRate", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SocRate", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SocChoseRate", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SocReduceRateOfficer", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SocRateOfficer", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@SocChoseRateOfficer", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@Holidays", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@RestoreDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            .AddParameter("@Steering", SqlDataType.int, 0, ParamDirection.Input, True)
            .AddParameter("@PiecesPR", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@PiecesLW", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@PiecesSulphur", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@PiecesIN", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@PiecesTemp", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("@PiecesOA", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("@PiecesOT", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' PR, LW and Capcity are the only row cells read after Email, and they go through the
            ' same Val conversion.
            .AddParameter("@PR", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("PR").Value), ParamDirection.Input, True)
            .AddParameter("@LW", SqlDataType.float, Val(DetailGrid2.Rows(rowIndex).Cells("LW").Value), ParamDirection.Input, True)
            .AddParameter("@Capcity", SqlDataType.int, Val(DetailGrid2.Rows(rowIndex).Cells("Capcity").Value), ParamDirection.Input, True)
            .Excute()
        End With
    End Sub

    ''' <summary>
    ''' Deletes the Company rows and then the Customer rows whose Año equals Val(CountLabel.Text).
    ''' An empty label gives 0, so it then targets rows with Año 0. OnDeleteClick calls this only
    ''' after the user confirms.
    ''' </summary>
    Public Sub RunUpdateStatements()
        _commandText = "Delete from Company WHERE Año = " & Val(CountLabel.Text)
        _command.NoSelect(_commandText)

        _commandText = "Delete from Customer WHERE Año = " & Val(CountLabel.Text)
        _command.NoSelect(_commandText)
    End Sub
#End Region

#Region "Form State"
    ''' <summary>
    ''' Puts the form into browse state. It resets the date pickers from AppSettings, reloads the
    ''' list with the default filter, rebuilds the grid, and enables only New, Exit and the master
    ''' grid, with the edit group locked.
    ''' </summary>
    Public Sub ResetFormState()
        StartDatePicker.Value = AppSettings.StartDate
        EndDatePicker.Value = AppSettings.EndDate
        SaveRecord(AppSettings.DefaultFilter, "")
        InitializeGrid()
        NewButton.Enabled = True
        ClearButton.Enabled = False
        PrintButton.Enabled = False
        ExportButton.Enabled = False
        EditButton.Enabled = False
        ExitButton.Enabled = True
        DetailGrid.Enabled = True
        EditGroupBox.Enabled = False
        ' Index 0 requires both combos to hold at least one item; an empty combo raises an
        ' out-of-range error here.
        CategoryComboBox.SelectedIndex = 0
        TypeComboBox.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Unlocks the edit group and locks the master grid. It sets _editMode to 1, which
    ''' IsRecordValid and OnSaveClick both branch on, and resets the detail grid to six blank lines.
    ''' </summary>
    Public Sub EnterEditMode()
        EditGroupBox.Enabled = True
        DetailGrid.Enabled = False
        NewButton.Enabled = False
        ClearButton.Enabled = False
        PrintButton.Enabled = True
        ExportButton.Enabled = False
        EditButton.Enabled = True
        ExitButton.Enabled = True
        _editMode = 1
        ClearDetailRows()
        ' The level check ignores case through UCase. Only then is EmailBox prefilled with the
        ' user's code and dropped from the tab order; other levels leave it as it was.
        If UCase(AppSettings.UserLevel) = "USER" Then
            EmailBox.TabStop = False
            EmailBox.Text = AppSettings.UserCode
        End If
    End Sub

    ''' <summary>
    ''' Replaces every DetailGrid2 row with exactly six rows, indexes 0 to 5, whose Capcity and
    ''' Amount are 0 and whose Description is empty. RefreshGrid writes into these rows by position,
    ''' so it relies on them existing.
    ''' </summary>
    Public Sub ClearDetailRows()
        DetailGrid2.Rows.Clear()
        For i As Integer = 0 To 5
            DetailGrid2.Rows.Add()
            DetailGrid2.Rows(i).Cells("Capcity").Value = 0
            DetailGrid2.Rows(i).Cells("Amount").Value = 0
            DetailGrid2.Rows(i).Cells("Description").Value = ""
        Next
    End Sub

    ''' <summary>
    ''' Gives the same control states as EnterEditMode but sets _editMode to 0. It leaves the detail
    ''' rows and EmailBox untouched.
    ''' </summary>
    Public Sub EnterAddMode()
        EditGroupBox.Enabled = True
        DetailGrid.Enabled = False
        NewButton.Enabled = False
        ClearButton.Enabled = False
        PrintButton.Enabled = True
        ExportButton.Enabled = False
        EditButton.Enabled = True
        ExitButton.Enabled = True
        _editMode = 0
    End Sub

    ''' <summary>
    ''' Returns the form to browse state and empties every input. Unlike ClearDetailRows, it leaves
    ''' DetailGrid2 with no rows at all. Setting _editMode to -1 lets CloseForm close without
    ''' asking.
    ''' </summary>
    Public Sub ClearInputs()
        EditGroupBox.Enabled = False
        DetailGrid.Enabled = True
        NewButton.Enabled = True
        ClearButton.Enabled = False
        PrintButton.Enabled = False
        ExportButton.Enabled = False
        EditButton.Enabled = True
        ExitButton.Enabled = True
        NewButton.Focus()
        AccessCodeTextBox.Clear()
        IdTextBox.Clear()
        PhoneBox.Clear()
        CodeTextBox.Clear()
        AddressBox.Clear()
        BalanceBox.Clear()
        AddressBox2.Clear()
        EmailBox.Clear()
        CountryTextBox.Clear()
        AmountTextBox.Clear()
        DiscountBox.Clear()
        NoteTextBox.Clear()
        AddressTextBox.Clear()
        ' SelectedIndex -1 leaves the combos with no selection, rather than selecting their first
        ' item as ResetFormState does.
        CategoryCombo.SelectedIndex = -1
        DepartmentTextBox.Clear()
        FullAddressTextBox.Clear()
        DetailGrid2.Rows.Clear()
        CategoryComboBox.SelectedIndex = -1
        TypeComboBox.SelectedIndex = -1
        _editMode = -1
    End Sub

    ''' <summary>
    ''' Reloads the list with the default filter and then clears the inputs. OnSaveClick uses this
    ''' after a save.
    ''' </summary>
    Public Sub CancelEntry()
        SaveRecord(AppSettings.DefaultFilter, "")
        ClearInputs()
    End Sub

    ''' <summary>
    ''' Has the same steps as CancelEntry. OnDeleteClick uses it after a completed delete.
    ''' </summary>
    Public Sub AbandonEntry()
        SaveRecord(AppSettings.DefaultFilter, "")
        ClearInputs()
    End Sub

    ''' <summary>
    ''' Clears the inputs without reloading the list, unlike CancelEntry and AbandonEntry.
    ''' </summary>
    Public Sub ResetInputs()
        ClearInputs()
    End Sub

    ''' <summary>
    ''' In browse state (_editMode -1) the form closes at once. In add or edit state the user is
    ''' asked Yes/No first, and answering No keeps the form open with its inputs intact.
    ''' </summary>
    Public Sub CloseForm()
        If _editMode = -1 Then
            Me.Close()
            Return
        End If
        If MsgBox("Ban co muon thoat khong?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
#End Region

#Region "Data Gridview"
    ''' <summary>
    ''' Does nothing unless the master grid has a selected row. The values are then read from
    ''' CurrentRow, the row holding the focused cell, so both are taken to be the same row.
    ''' </summary>
    Public Sub LoadSelectedRecord()
        If DetailGrid.SelectedRows.Count > 0 Then
            ' The record ID goes into CountLabel first, because RefreshGrid at the end of this
            ' method queries by that value.
            CountLabel.Text = DetailGrid.CurrentRow.Cells("ID").Value
            AccessCodeTextBox.Text = DetailGrid.CurrentRow.Cells("Code").Value
            DateFilterPicker.Value = DetailGrid.CurrentRow.Cells("Date").Value
            AddressTextBox.Text = DetailGrid.CurrentRow.Cells("Address").Value
            ItemCodeLabel.Text = DetailGrid.CurrentRow.Cells("ItemCode").Value
            CategoryCombo.Text = DetailGrid.CurrentRow.Cells("Category").Value
            DepartmentLabel.Text = DetailGrid.CurrentRow.Cells("DepartmentCode").Value
            DepartmentTextBox.Text = DetailGrid.CurrentRow.Cells("Department").Value
            ' Each later part is appended only when its flag cell is non-blank after Trim; the
            ' part's own value is not checked. For example, with Addr0 "A", AddrFlag1 "x", Addr1
            ' "B" and AddrFlag2 to AddrFlag4 empty, the result is "A, B".
            FullAddressTextBox.Text = Trim(DetailGrid.CurrentRow.Cells("Addr0").Value) & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("AddrFlag1").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Addr1").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("AddrFlag2").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Addr2").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("AddrFlag3").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Addr3").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("AddrFlag4").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Addr4").Value), "")
            CodeLabel.Text = DetailGrid.CurrentRow.Cells("CodeName").Value
            CodeTextBox.Text = DetailGrid.CurrentRow.Cells("CodeNo").Value
            ' Amt, and below it Ctry and Id, are joined by the same flag-gated rule as the address
            ' parts.
            AmountTextBox.Text = Trim(DetailGrid.CurrentRow.Cells("Amt0").Value) & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("AmtFlag1").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Amt1").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("AmtFlag2").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Amt2").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("AmtFlag3").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Amt3").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("AmtFlag4").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Amt4").Value), "")
            BalanceLabel.Text = DetailGrid.CurrentRow.Cells("BalanceName").Value
            PhoneBox.Text = DetailGrid.CurrentRow.Cells("Phone").Value
            CountryTextBox.Text = Trim(DetailGrid.CurrentRow.Cells("Ctry0").Value) & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("CtryFlag1").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Ctry1").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("CtryFlag2").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Ctry2").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("CtryFlag3").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Ctry3").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("CtryFlag4").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Ctry4").Value), "")
            CodeLabel3.Text = DetailGrid.CurrentRow.Cells("CodeName3").Value
            AddressBox.Text = DetailGrid.CurrentRow.Cells("AddressLine").Value
            IdTextBox.Text = Trim(DetailGrid.CurrentRow.Cells("Id0").Value) & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("IdFlag1").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Id1").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("IdFlag2").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Id2").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("IdFlag3").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Id3").Value), "") & _
                IIf(Len(Trim(DetailGrid.CurrentRow.Cells("IdFlag4").Value)) > 0, ", " & Trim(DetailGrid.CurrentRow.Cells("Id4").Value), "")
            SerialLabel.Text = DetailGrid.CurrentRow.Cells("Serial").Value
            NoteTextBox.Text = DetailGrid.CurrentRow.Cells("Note").Value
            EmailBox.Text = DetailGrid.CurrentRow.Cells("EmailAddress").Value
            AddressBox2.Text = DetailGrid.CurrentRow.Cells("AddressLine2").Value
            CategoryComboBox.Text = DetailGrid.CurrentRow.Cells("CategoryType").Value
            TypeComboBox.Text = DetailGrid.CurrentRow.Cells("Type").Value
            BalanceBox.Text = DetailGrid.CurrentRow.Cells("Balance").Value
            DiscountBox.Text = DetailGrid.CurrentRow.Cells("Discount").Value
            ' Runs last so the detail lines match the record just copied into the controls.
            RefreshGrid()
        End If
    End Sub

    'Sau moi lan thay doi du lieu se duoc dua vao DataGridView
    Public Sub RefreshGrid()
        ' Resets to six blank lines first so that lines from the previously shown record do not
        ' linger. It then loads the Company rows for the current Año and copies eleven named
        ' columns into the grid, in the order the query returns them.
        ClearDetailRows()
        Dim tblCompany As DataSet = CreateDataSet()
        _commandText = "Select * from Company WHERE Año = " & Val(CountLabel.Text)
        _command.GetDataSet(_commandText, tblCompany)

        ' With 3 result rows, grid rows 0 to 2 are filled and rows 3 to 5 keep their 0 and empty
        ' defaults. The loop indexes only the six prepared rows, so a seventh result row would
        ' point past the last grid row.
        For i As Integer = 0 To tblCompany.Tables(0).Rows.Count - 1
            DetailGrid2.Rows(i).Cells("LineNo").Value = tblCompany.Tables(0).Rows(i)("LineNo")
            DetailGrid2.Rows(i).Cells("Capcity").Value = tblCompany.Tables(0).Rows(i)("Capcity")
            DetailGrid2.Rows(i).Cells("BranchID").Value = tblCompany.Tables(0).Rows(i)("BranchID")
            DetailGrid2.Rows(i).Cells("ItemCode").Value = tblCompany.Tables(0).Rows(i)("ItemCode")
            DetailGrid2.Rows(i).Cells("NgayKT").Value = tblCompany.Tables(0).Rows(i)("NgayKT")
            DetailGrid2.Rows(i).Cells("Tel").Value = tblCompany.Tables(0).Rows(i)("Tel")
            DetailGrid2.Rows(i).Cells("Unit").Value = tblCompany.Tables(0).Rows(i)("Unit")
            DetailGrid2.Rows(i).Cells("Fax").Value = tblCompany.Tables(0).Rows(i)("Fax")
            DetailGrid2.Rows(i).Cells("Amount").Value = tblCompany.Tables(0).Rows(i)("Amount")
            DetailGrid2.Rows(i).Cells("Description").Value = tblCompany.Tables(0).Rows(i)("Description")
            DetailGrid2.Rows(i).Cells("Remark").Value = tblCompany.Tables(0).Rows(i)("Remark")
        Next
    End Sub

    ''' <summary>
    ''' Sums the Amount cells of all DetailGrid2 rows into BalanceBox. The running total lives in
    ''' the box's text and is read back with Val on each step: Amounts 10, 2.5 and empty give "" →
    ''' 10 → 12.5 → 12.5. The box is cleared first so the previous total is not added again.
    ''' </summary>
    Public Sub UpdateTotal()
        BalanceBox.Clear()
        For i As Integer = 0 To DetailGrid2.Rows.Count - 1
            BalanceBox.Text = Val(BalanceBox.Text) + Val(DetailGrid2.Rows(i).Cells("Amount").Value)
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Fills CategoryCombo from the "Category" source, then puts the form into browse state.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadComboBox(CategoryCombo, "Category")
        ResetFormState()
    End Sub

#Region "Action"
    'Thao tac va giao dien trong luc sua du lieu
    Private Sub OnEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A denied edit right shows a message and leaves the form state unchanged.
        If Not AppSettings.CheckEditRight("Edit") Then
            MsgBox("Ban chua duoc cap quyen chinh sua!", MsgBoxStyle.Information) : Exit Sub
        Else
            EnterEditMode()
        End If
    End Sub

    Private Sub OnAddClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A denied add right shows a message and leaves the form state unchanged.
        If Not AppSettings.CheckAddRight("Add") Then
            MsgBox("Ban chua duoc cap quyen them moi!", MsgBoxStyle.Information) : Exit Sub
        Else
            EnterAddMode()
        End If
    End Sub

    'Thao tac khi bam nut luu
    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Checks the required boxes in a fixed order and stops at the first empty one, showing a
        ' message and focusing that box. Trim makes a box holding only spaces count as empty.
        If Trim(AddressTextBox.Text) = "" Then
            MsgBox("Nhập Name!", MsgBoxStyle.Information)
            AddressTextBox.Focus()
            Exit Sub
        ElseIf Trim(DepartmentTextBox.Text) = "" Then
            MsgBox("Nhập TelFax!", MsgBoxStyle.Information)
            DepartmentTextBox.Focus()
            Exit Sub
        ElseIf Trim(CodeTextBox.Text) = "" Then
            MsgBox("Nhập NameVie!", MsgBoxStyle.Information)
            CodeTextBox.Focus()
            Exit Sub
        ElseIf Trim(PhoneBox.Text) = "" Then
            MsgBox("Nhập NameEng!", MsgBoxStyle.Information)
            PhoneBox.Focus()
            Exit Sub
        ElseIf Trim(AddressBox.Text) = "" Then
            MsgBox("Nhập BranchID!", MsgBoxStyle.Information)
            AddressBox.Focus()
            Exit Sub
        ElseIf Trim(EmailBox.Text) = "" Then
            MsgBox("Nhập Address1!", MsgBoxStyle.Information)
            EmailBox.Focus()
            Exit Sub
        ElseIf Trim(AddressBox2.Text) = "" Then
            MsgBox("Nhập Address2!", MsgBoxStyle.Information)
            AddressBox2.Focus()
            Exit Sub
        ElseIf Trim(NoteTextBox.Text) = "" Then
            MsgBox("Nhap Address3!", MsgBoxStyle.Information)
            NoteTextBox.Focus()
            Exit Sub
        ElseIf IsRecordValid() Then
            MsgBox("Ma da ton tai!", MsgBoxStyle.Critical)
            AccessCodeTextBox.Focus()
            Exit Sub
        Else
            ' Edit mode (1) goes to SaveHeaderAndRows; any other value, including add mode's 0,
            ' goes to UpdateHeaderAndRows.
            If _editMode = 1 Then
                SaveHeaderAndRows()
            Else
                UpdateHeaderAndRows()
            End If
            ' After either save, the list is reloaded and the form returns to browse state.
            CancelEntry()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns True when a Company row has the same trimmed Code within the AppSettings date range,
    ''' with the same Category and with BranchID equal to AppSettings.CompanyId. In edit mode every
    ''' Año is searched. Otherwise the current Año is excluded, so the record being changed does not
    ''' match itself. An empty code always gives False. Single quotes are doubled so that a code
    ''' such as O'B stays one SQL literal. Dates are written as yyyy-MM-dd.
    ''' </summary>
    Public Function IsRecordValid() As Boolean
        If _editMode = 1 Then
            _lastQuery = CStr(_command.ExecuteScalar("Select Code from Company WHERE Code = '" & Replace(Trim(AccessCodeTextBox.Text), "'", "''") & "' and NgayBD >= '" & Format(AppSettings.StartDate, "yyyy-MM-dd") & "' and NgayBD <= '" & Format(AppSettings.EndDate, "yyyy-MM-dd") & "' and Category = N'" & Replace(CategoryCombo.Text, "'", "''") & "' and BranchID = " & AppSettings.CompanyId))
            ' For example, a box holding " AB1 " is trimmed to "AB1"; if the query returns "AB1",
            ' the result is True.
            If Trim(AccessCodeTextBox.Text) <> "" AndAlso Trim(AccessCodeTextBox.Text) = _lastQuery Then
                Return True
            End If
            Return False
        End If
        _lastQuery = CStr(_command.ExecuteScalar("Select Code from Company WHERE Año <> " & Val(CountLabel.Text) & " and Code = '" & Replace(Trim(AccessCodeTextBox.Text), "'", "''") & "' and NgayBD >= '" & Format(AppSettings.StartDate, "yyyy-MM-dd") & "' and NgayBD <= '" & Format(AppSettings.EndDate, "yyyy-MM-dd") & "' and Category = N'" & Replace(CategoryCombo.Text, "'", "''") & "' and BranchID = " & AppSettings.CompanyId))
        If Trim(AccessCodeTextBox.Text) <> "" AndAlso Trim(AccessCodeTextBox.Text) = _lastQuery Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Requires the right checked under "Edit" and a Yes confirmation. It then counts the Customer
    ''' rows for the current Año.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not AppSettings.CheckDeleteRight("Edit") Then
            MsgBox("Ban chua duoc cap quyen xoa!", MsgBoxStyle.Information)
            Return
        End If
        If MsgBox("Ban co chac chan muon xoa?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _commandText = "Select Count(*) from Customer WHERE Año = " & Val(CountLabel.Text)
            ' Only a count of 0 lets the delete go ahead. The rows are removed, the list is
            ' reloaded and the inputs are cleared.
            If _command.ExecuteScalar(_commandText) = 0 Then
                RunUpdateStatements()
                AbandonEntry()
                Return
            End If
            ' Any other count leaves the data in place. The user is told why, and the inputs are
            ' cleared without reloading the list.
            MsgBox("Phải có ít nhất 1 hàng DATABASE. Không thể xóa.", MsgBoxStyle.Information)
            ResetInputs()
        End If
    End Sub

    Private Sub OnResetClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ResetInputs()
    End Sub

    Private Sub OnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CloseForm()
    End Sub

    Private Sub OnSearchClear(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reloads the list with an empty first argument, in place of the default filter that the
        ' other reload paths pass.
        SaveRecord("", "")
    End Sub

#Region "Value In DataGridView"
    ''' <summary>
    ''' After loading the clicked row, it enables Edit, Clear and Export and disables Print and New.
    ''' _editMode and the edit group are left as they were.
    ''' </summary>
    Private Sub OnGridCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        LoadSelectedRecord()

        EditButton.Enabled = True
        ClearButton.Enabled = True
        ExportButton.Enabled = True
        PrintButton.Enabled = False
        NewButton.Enabled = False

    End Sub

    ''' <summary>
    ''' Reacts to any key pressed in the grid in the same way as a click, reloading the current row
    ''' and setting the same buttons.
    ''' </summary>
    Private Sub OnGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        LoadSelectedRecord()

        EditButton.Enabled = True
        ClearButton.Enabled = True
        ExportButton.Enabled = True
        PrintButton.Enabled = False
        NewButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the row and sets the buttons as a click does, then also enters add mode if the add
    ''' right is granted. If the right is denied, the buttons stay changed but the form remains in
    ''' browse mode.
    ''' </summary>
    Private Sub OnGridCellEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        LoadSelectedRecord()

        EditButton.Enabled = True
        ClearButton.Enabled = True
        ExportButton.Enabled = True
        PrintButton.Enabled = False
        NewButton.Enabled = False
        If Not AppSettings.CheckAddRight("Add") Then
            MsgBox("Ban chua duoc cap quyen them moi!", MsgBoxStyle.Information)
            Return
        End If
        EnterAddMode()
    End Sub
#End Region

    Private Sub OnFilterReset(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Restores the list to the default filter.
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Reloads the list with the default filter. Because e.Cancel is never set, closing is never
    ''' blocked here.
    ''' </summary>
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub
End Class
