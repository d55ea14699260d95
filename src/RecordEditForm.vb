''' <summary>
''' A Windows Forms editor for rows of table ct_btxk, listed in a DevExpress grid and filtered by
''' code text. Clicking a grid row copies its cells into the input controls. The buttons then move
''' the form between browse (FlagEdit -1), add (1) and edit (0) states. On save, the inputs are
''' checked and stored procedure ct_dangkybaoduongxe is run through the shared DataAccess3 object.
''' SaveChanges then writes an amount and type row into a table whose name is read from
''' AppSettings.TableConfig at the current role's index. ShowAddMode or ShowEditMode must run before
''' a save, because AddRecord versus UpdateRecord, IsCodeDuplicate and SaveChanges all branch on
''' FlagEdit.
''' </summary>
Public Class RecordEditForm

    ''' <summary>
    ''' ds backs the grid through ds.Tables(0).DefaultView and is refilled by LoadGridData; ds1
    ''' backs the category combo and is refilled by LoadCategories.
    ''' </summary>
    Dim ds As New DataSet, ds1 As New DataSet
    ''' <summary>
    ''' One DataAccess3 instance serves every query here. AddRecord and UpdateRecord make their
    ''' DinhNghiaSP, Nhap and Chay calls on it in sequence.
    ''' </summary>
    Dim sql As New DataAccess3
    ''' <summary>
    ''' Scratch text reused by each method for the statement it is about to run, so it holds only
    ''' the latest one.
    ''' </summary>
    Dim sqlEx As String
    ''' <summary>
    ''' -1 means no pending edit, 1 means add mode and 0 means edit mode. ExitForm asks before
    ''' closing whenever this is not -1.
    ''' </summary>
    Dim FlagEdit As Integer = -1

#Region "Declare"
    ''' <summary>
    ''' Receives the MaTX value that IsCodeDuplicate reads back for comparison.
    ''' </summary>
    Dim sdd As String
    ''' <summary>
    ''' Set by ShowEditMode to the trimmed code as it stood when editing began.
    ''' </summary>
    Dim SoXeDuocSua As String
    ''' <summary>
    ''' Empty until ShowBrowseMode sets it to "TX"; GenerateNewCode puts it in front of each new
    ''' code.
    ''' </summary>
    Dim sPrefix As String = ""
    ''' <summary>
    ''' Records whether a decimal point has already been accepted in the number box being typed in.
    ''' It is reset whenever that box's text holds no ".".
    ''' </summary>
    Dim CoDauCham As Boolean = False
#End Region
#Region "Khai bao dung chung"
    ''' <summary>
    ''' Each name must match a column of the view bound by LoadGridData, so this has to run after
    ''' the grid's data source is set. ShowBrowseMode keeps that order.
    ''' </summary>
    Sub ConfigureGridColumns()
        _gridView.Columns("MaXe").Visible = False
        _gridView.Columns("MaTX").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _gridView.Columns("SttRow").Caption = "STT"
        _gridView.Columns("SoNamSD").Caption = "Số năm SD"
        _gridView.Columns("ID_ttx").Visible = False
        _gridView.Columns("MaTX").Caption = "Mã TX"
        _gridView.Columns("SoXe").Caption = "Số xe"
        _gridView.Columns("NgayDk").Visible = False
        _gridView.Columns("Ma_Qly").Visible = False
        _gridView.Columns("ND").Visible = False
        _gridView.Columns("SoLuong").Caption = "Số lượng"
        _gridView.Columns("SoSerial").Visible = False
        _gridView.Columns("HangSX").Visible = False
        _gridView.Columns("NuocSX").Visible = False
        _gridView.Columns("TrongLuong_Kich_Thuoc").Visible = False
        _gridView.Columns("DungTich_CongSuat").Visible = False
        _gridView.Columns("NguonKP").Visible = False
        _gridView.Columns("NgayDuaVaoSD").Visible = False
        _gridView.Columns("NgayCapnhat").Visible = False
        _gridView.Columns("NguoiTao").Visible = False
        _gridView.Columns("NguoiSD").Visible = False
        _gridView.Columns("NguoiGiao").Visible = False
        _gridView.Columns("NguoiNhan").Visible = False
        _gridView.Columns("TinhTrang").Visible = False
        _gridView.Columns("SuDung").Visible = False
        _gridView.Columns("ViTri").Visible = False
        _gridView.Columns("ID_TTHAI").Visible = False
        _gridView.Columns("ThanhLy").Visible = False
        _gridView.Columns("HoatDong").Visible = False
        _gridView.Columns("DDo").Visible = False
        _gridView.Columns("MoTa").Visible = False
        _gridView.Columns("CongDung").Visible = False
        _gridView.Columns("LichSuDichChuyen").Visible = False
        _gridView.Columns("GiaTri").Visible = False
        _gridView.Columns("GhiChu").Visible = False
        _gridView.Columns("ThongTinKhac").Visible = False
        _gridView.Columns("ID_DVC").Visible = False
        _gridView.Columns("Deleted").Visible = False
        _gridView.Columns("ID_TT").Visible = False
    End Sub
    ''' <summary>
    ''' Lists ct_btxk rows whose MaTX contains s. Quotes in s are doubled, so "O'Ha" becomes
    ''' N'%O''Ha%'. SttRow numbers rows by MaXe descending, so the highest MaXe gets 1.
    ''' </summary>
    Sub LoadGridData(ByVal s As String)
        Dim sTST As String = ""
        ' The branch filter on ID_TT is added only when AppSettings.UserName is "Admin"; for any
        ' other user no ID_TT condition is added.
        If AppSettings.UserName = "Admin" Then sTST = sTST & "and ID_TT=" & AppSettings.BranchId
        ' Drops the rows of the previous load so the query's results do not pile onto them.
        ds.Clear()
        sqlEx = "select ROW_NUMBER() OVER (ORDER BY MaXe DESC) AS SttRow, * from ct_btxk where (MaTX like N'%" & Replace(s, "'", "''") & "%') " & sTST & " order by MaXe desc"
        sql.XuatDLieu(sqlEx, ds)
        _dataGrid.DataSource = ds.Tables(0).DefaultView
        With _gridView
            .OptionsView.ColumnAutoWidth = False
            ' With ColumnAutoWidth off, BestFitColumns sizes each column to its content instead of
            ' stretching columns to the grid width.
            .BestFitColumns()
            ' The SoNamSD summary counts rows and fills that count into {0}, so 12 listed rows
            ' give "Đang có:  12 xe !".
            .Columns("SoNamSD").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
            .Columns("SoNamSD").SummaryItem.DisplayFormat = "Đang có:  {0} xe !"
        End With
    End Sub
    Sub LoadCategories()
        ds1.Clear()
        sqlEx = "select * from ct_loaitoathuoc"
        sql.XuatDLieu(sqlEx, ds1)
        _categoryComboBox.DataSource = ds1.Tables(0).DefaultView
        _categoryComboBox.DisplayMember = "ct_hangsanxuat"
        _categoryComboBox.ValueMember = "ID_ttx"
    End Sub
    ''' <summary>
    ''' Appends a fixed first entry, then the second column (index 1) of each returned row. n rows
    ''' give n + 1 items. Existing items are not removed first.
    ''' </summary>
    Sub FillComboBox(ByVal c As ComboBox, ByVal ss As String)
        Dim dss As New DataSet
        dss.Clear()
        sqlEx = ss
        sql.XuatDLieu(sqlEx, dss)
        c.Items.Add("Chọn nhà xe đi thầu")
        For i As Integer = 0 To dss.Tables(0).Rows.Count - 1
            c.Items.Add(dss.Tables(0).Rows(i)(1))
        Next
        dss.Dispose()
    End Sub
    ''' <summary>
    ''' Runs ct_dangkybaoduongxe with the code, name, category and quantity taken from the inputs;
    ''' most other parameters are sent as empty strings or DBNull dates. An amount row is written
    ''' afterwards only when an amount was entered.
    ''' </summary>
    Sub AddRecord()
        sql.DinhNghiaSP("ct_dangkybaoduongxe", CommandKind.StoredProcedure)
        ' The number GenerateNewCode put in _hiddenIdLabel, which is MAX(STT) + 1 for the branch.
        sql.Nhap("@MaXe_Dki", SqlDataType.int, Val(_hiddenIdLabel.Text), ParamDirection.Input, True)
        sql.Nhap("@LoaiXe", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        sql.Nhap("@SoXe", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        sql.Nhap("@LoaiToaThuoc", SqlDataType.int, _categoryComboBox.SelectedValue, ParamDirection.Input, True)
        sql.Nhap("@NgayDk", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@Ma_Qly", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ND", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@SoSerial", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@HangSX", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NuocSX", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@TrongLuong_Kich_Thuoc", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@DungTich_CongSuat", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Val reads only the leading numeric part, so "3 xe" sends 3 and an empty box sends 0.
        sql.Nhap("@SoLuong", SqlDataType.varchar, Val(_noteTextBox.Text), ParamDirection.Input, True)
        sql.Nhap("@NguonKP", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NgayDuaVaoSD", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sql.Nhap("@NgayCapnhat", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sql.Nhap("@NguoiTao", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NguoiSD", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NguoiGiao", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NguoiNhan", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@TinhTrang", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@SuDung", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ViTri", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ID_TTHAI", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ThanhLy", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@HoatDong", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@DDo", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@MoTa", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@CongDung", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@LichSuDichChuyen", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@GiaTri", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@GhiChu", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ThongTinKhac", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ID_DVC", SqlDataType.int, 0, ParamDirection.Input, True)
        sql.Nhap("@Deleted", SqlDataType.Bit, True, ParamDirection.Input, True)
        sql.Nhap("@ID_TT", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        sql.Chay()
        ' Only a zero amount is skipped; a negative amount still goes on, and SaveChanges stores
        ' its absolute value.
        If Val(_amountTextBox.Text) <> 0 Then
            ' Finds the new row's MaXe by matching MaTX to the trimmed code within this branch.
            ' This relies on the code being unique per branch, which SaveButton_Click checks
            ' through IsCodeDuplicate before calling here.
            sqlEx = "SELECT MaXe FROM ct_btxk where MaTX = N'" & Replace(Trim(_codeTextBox.Text), "'", "''") & "' and ID_TT = " & AppSettings.BranchId
            SaveChanges(CInt(sql.LayGiaTri(sqlEx)))
        End If
    End Sub

    ''' <summary>
    ''' Both the table name and the ID are inserted into the statement exactly as passed, so the
    ''' caller must supply an existing table name.
    ''' </summary>
    Sub DeleteRecord(ByVal sTab As String, ByVal sId As String)
        sqlEx = "delete from " & sTab & " Where ID = N'" & sId & "'"
        sql.Chay(sqlEx)
    End Sub
    Sub UpdateRecord()
        sql.DinhNghiaSP("ct_dangkybaoduongxe", CommandKind.StoredProcedure)
        sql.Nhap("@MaXe_Dki", SqlDataType.int, Val(_hiddenIdLabel.Text), ParamDirection.Input, True)
        sql.Nhap("@LoaiXe", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        sql.Nhap("@SoXe", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        sql.Nhap("@LoaiToaThuoc", SqlDataType.int, _categoryComboBox.SelectedValue, ParamDirection.Input, True)
        sql.Nhap("@NgayDk", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@Ma_Qly", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ND", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@SoSerial", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@HangSX", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NuocSX", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@TrongLuong_Kich_Thuoc", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@DungTich_CongSuat", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@SoLuong", SqlDataType.varchar, Val(_noteTextBox.Text), ParamDirection.Input, True)
        sql.Nhap("@NguonKP", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NgayDuaVaoSD", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sql.Nhap("@NgayCapnhat", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sql.Nhap("@NguoiTao", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NguoiSD", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NguoiGiao", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@NguoiNhan", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@TinhTrang", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@SuDung", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ViTri", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ID_TTHAI", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ThanhLy", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@HoatDong", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@DDo", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@MoTa", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@CongDung", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@LichSuDichChuyen", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@GiaTri", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@GhiChu", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ThongTinKhac", SqlDataType.varchar, "", ParamDirection.Input, True)
        sql.Nhap("@ID_DVC", SqlDataType.int, 0, ParamDirection.Input, True)
        sql.Nhap("@ID_TT", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        sql.Nhap("@Deleted", SqlDataType.Bit, True, ParamDirection.Input, True)
        sql.Nhap("@ID_DK", SqlDataType.int, Val(_idLabel.Text), ParamDirection.Input, True)
        sql.Chay()

        ' Unlike AddRecord, this calls SaveChanges even for a zero amount. In edit mode the old
        ' amount row is then deleted, and a new one is inserted only if the type text matches a
        ' case.
        SaveChanges(CInt(Val(_idLabel.Text)))
    End Sub
    ''' <summary>
    ''' Max is the MaXe whose amount row is written. The target table is the TenBang value in the
    ''' TableConfig row at the current role's selected index. For example, amount "-250.5", type
    ''' "Lạnh" and Max 42 insert (42, 250.5, N'Lạnh'), since Val always reads "." as the decimal
    ''' point.
    ''' </summary>
    Sub SaveChanges(ByVal Max As Integer)
        Dim tbl As String = CStr(AppSettings.TableConfig.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("TenBang"))
        ' Only in edit mode is the old row deleted first, so the insert below replaces it instead
        ' of adding a second row for the same ID.
        If FlagEdit = 0 Then
            sqlEx = "delete from " & tbl & " where ID = " & Max
            sql.Chay(sqlEx)
        End If
        ' Only these two exact texts insert anything; any other type text leaves the table without
        ' a row for this ID.
        Select Case _typeComboBox.Text
            Case "Lạnh"
                sqlEx = "insert into " & tbl & " (ID, GiaTri, Loai) values (" & Max & ", " & Math.Abs(Val(_amountTextBox.Text)) & ", N'Lạnh')"
                sql.Chay(sqlEx)
            Case "Không Lanh"
                sqlEx = "insert into " & tbl & " (ID, GiaTri, Loai) values (" & Max & ", " & Math.Abs(Val(_amountTextBox.Text)) & ", N'Không Lanh')"
                sql.Chay(sqlEx)
        End Select
    End Sub
    ''' <summary>
    ''' Removes the ct_btxk row by the MaXe in _idLabel; an empty label gives Val 0. The amount row
    ''' in the configured table is not touched.
    ''' </summary>
    Sub DeleteCurrentRecord()
        sqlEx = "delete from ct_btxk where MaXe = " & Val(_idLabel.Text)
        sql.Chay(sqlEx)
    End Sub

    ''' <summary>
    ''' Runs at load. The grid is filled before ConfigureGridColumns runs, because the columns exist
    ''' only after binding. Afterwards only add, cancel and close are enabled.
    ''' </summary>
    Sub ShowBrowseMode()
        sPrefix = "TX"
        LoadCategories()
        ' Needs at least one item in _typeComboBox, or setting index 0 raises an error.
        _typeComboBox.SelectedIndex = 0
        LoadGridData(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _dataGrid.Enabled = True
        _inputGroup.Enabled = False
    End Sub
    ''' <summary>
    ''' The grid is disabled so that clicking a row cannot overwrite the new values. Selecting
    ''' category index 0 needs LoadCategories to have returned at least one row.
    ''' </summary>
    Sub ShowAddMode()
        _inputGroup.Enabled = True
        _dataGrid.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        GenerateNewCode()
        _categoryComboBox.SelectedIndex = 0
        FlagEdit = 1
    End Sub
    ''' <summary>
    ''' Keeps the values LoadSelectedRow placed in the controls; only the mode and the enabled
    ''' buttons change.
    ''' </summary>
    Sub ShowEditMode()
        _inputGroup.Enabled = True
        _dataGrid.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        FlagEdit = 0
        SoXeDuocSua = Trim(_codeTextBox.Text)
        _nameTextBox.Focus()
    End Sub
    ''' <summary>
    ''' Reloads the grid so a saved row appears, returns to browse state and clears the inputs. The
    ''' type combo is not cleared, and its text carries over to the next entry.
    ''' </summary>
    Sub ResetInputs()
        LoadGridData(AppSettings.DefaultFilter)
        _inputGroup.Enabled = False
        _dataGrid.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _codeTextBox.Clear()
        _nameTextBox.Clear()
        _categoryComboBox.SelectedIndex = -1
        _noteTextBox.Clear()
        _amountTextBox.Clear()
        FlagEdit = -1
    End Sub
    ''' <summary>
    ''' Same steps as ResetInputs; used after a delete so the removed row leaves the grid.
    ''' </summary>
    Sub ClearInputs()
        LoadGridData(AppSettings.DefaultFilter)
        _inputGroup.Enabled = False
        _dataGrid.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _codeTextBox.Clear()
        _nameTextBox.Clear()
        _categoryComboBox.SelectedIndex = -1
        _noteTextBox.Clear()
        _amountTextBox.Clear()
        FlagEdit = -1
    End Sub
    ''' <summary>
    ''' Returns to browse state without reloading the grid, and also disables the cancel button.
    ''' </summary>
    Sub CancelEdit()
        _inputGroup.Enabled = False
        _dataGrid.Enabled = True
        _addButton.Enabled = True
        _addButton.Focus()
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = False
        _closeButton.Enabled = True
        FlagEdit = -1
        _codeTextBox.Clear()
        _nameTextBox.Clear()
        _categoryComboBox.SelectedIndex = -1
        _noteTextBox.Clear()
        _amountTextBox.Clear()
    End Sub
    ''' <summary>
    ''' Closes at once when nothing is pending; otherwise it closes only on Yes.
    ''' AppSettings.IsEditing is set to False after either branch, including when No keeps the form
    ''' open.
    ''' </summary>
    Sub ExitForm()
        If FlagEdit = -1 Then
            Me.Close()
        ElseIf MsgBox("Dữ liệu chưa được lưu, bạn có muốn thoát không ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        AppSettings.IsEditing = False
    End Sub
    ''' <summary>
    ''' Copies the focused row into the controls, then makes two separate queries on the configured
    ''' table to fetch GiaTri and Loai for that MaXe.
    ''' </summary>
    Sub LoadSelectedRow()
        If _gridView.SelectedRowsCount > 0 Then
            _idLabel.Text = CStr(_gridView.GetFocusedRowCellValue("MaXe"))
            ' The STT cell, not the displayed SttRow, goes to the hidden label that AddRecord and
            ' UpdateRecord send as @MaXe_Dki.
            _hiddenIdLabel.Text = CStr(_gridView.GetFocusedRowCellValue("STT"))
            _codeTextBox.Text = CStr(_gridView.GetFocusedRowCellValue("MaTX"))
            _nameTextBox.Text = CStr(_gridView.GetFocusedRowCellValue("SoXe"))
            _categoryComboBox.SelectedValue = _gridView.GetFocusedRowCellValue("ID_ttx")
            _noteTextBox.Text = CStr(_gridView.GetFocusedRowCellValue("SoLuong"))
            Dim tbl As String = CStr(AppSettings.TableConfig.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("TenBang"))
            sqlEx = "select GiaTri from " & tbl & " where ID = " & Val(_idLabel.Text)
            _amountTextBox.Text = CStr(sql.LayGiaTri(sqlEx))
            sqlEx = "select Loai from " & tbl & " where ID = " & Val(_idLabel.Text)
            _typeComboBox.Text = CStr(sql.LayGiaTri(sqlEx))
        End If
    End Sub
    ''' <summary>
    ''' ISNULL makes a branch with no rows start at 1. The number is zero-padded to five digits, so
    ''' a maximum of 41 gives 42 and the code "TX00042". A six-digit number gives a negative count,
    ''' which StrDup rejects with an ArgumentException.
    ''' </summary>
    Sub GenerateNewCode()
        _hiddenIdLabel.Text = CStr(sql.LayGiaTri("SELECT ISNULL(MAX(STT), 0) + 1 FROM ct_btxk where ID_TT = " & AppSettings.BranchId))
        _codeTextBox.Text = sPrefix & StrDup(5 - Trim(_hiddenIdLabel.Text).Length, "0") & Trim(_hiddenIdLabel.Text)
    End Sub

    ''' <summary>
    ''' An empty AppSettings.CheckMode turns the check off. In add mode, any row of the branch with
    ''' the same MaTX counts as a duplicate. In edit mode, the row being edited is excluded through
    ''' MaXe &lt;&gt; id, so keeping its own code passes.
    ''' </summary>
    Function IsCodeDuplicate() As Boolean
        If AppSettings.CheckMode = "" Then Return False
        If FlagEdit = 1 Then
            sdd = CStr(sql.LayGiaTri("select MaTX from ct_btxk where MaTX='" & Replace(Trim(_codeTextBox.Text), "'", "''") & "' and ID_TT=" & AppSettings.BranchId))
            If Trim(_codeTextBox.Text) = sdd Then
                Return True
            End If
            Return False
        End If
        sdd = CStr(sql.LayGiaTri("select MaTX from ct_btxk where MaXe <> " & Val(_idLabel.Text) & " and MaTX='" & Replace(Trim(_codeTextBox.Text), "'", "''") & "' and ID_TT=" & AppSettings.BranchId))
        If Trim(_codeTextBox.Text) = sdd Then
            Return True
        End If
        Return False
    End Function

    Private Sub RecordEditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _categoryComboBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        _categoryComboBox.AutoCompleteSource = AutoCompleteSource.ListItems
        ShowBrowseMode()
        ' UCase makes the setting case-insensitive, so "thấp" also matches "THẤP". Any other value
        ' leaves the name box's casing unchanged.
        Select Case UCase(AppSettings.TextCase)
            Case "TOP"
                _nameTextBox.CharacterCasing = CharacterCasing.Upper
            Case "THẤP"
                _nameTextBox.CharacterCasing = CharacterCasing.Lower
        End Select
    End Sub
#End Region

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A role index of 0 skips the form-access test. Because And does not short-circuit,
        ' HasFormAccess is still evaluated in that case.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasFormAccess("SDXK") = False Then
            MsgBox("Form này bạn không được quyền sửa đổi !", MsgBoxStyle.Information)
            Exit Sub
        End If
        If AppSettings.CanAdd("MTXKA") = False Then
            MsgBox("Bạn không được quyền Thêm dữ liệu mới !", MsgBoxStyle.Information)
            Exit Sub
        End If
        ShowAddMode()
    End Sub

    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same gate as AddButton_Click, but the second check asks CanEdit for "MTXKE".
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasFormAccess("SDXK") = False Then
            MsgBox("Form này bạn không được quyền sửa đổi !", MsgBoxStyle.Information)
            Exit Sub
        End If
        If AppSettings.CanEdit("MTXKE") = False Then
            MsgBox("Bạn không được quyền Sửa dữ liệu !", MsgBoxStyle.Information)
            Exit Sub
        End If
        ShowEditMode()
    End Sub

    ''' <summary>
    ''' The first failed check shows its message, focuses its control and exits, so at most one
    ''' message appears per click. Only after every check passes is the record added or updated and
    ''' the form reset.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Trim(_codeTextBox.Text) = "" Then
            MsgBox("Bạn chưa nhập mã !", MsgBoxStyle.Information)
            _codeTextBox.Focus()
            Exit Sub
        End If
        If Trim(_nameTextBox.Text) = "" Then
            MsgBox("Bạn chưa nhập số xe !", MsgBoxStyle.Information)
            _nameTextBox.Focus()
            Exit Sub
        End If
        If _categoryComboBox.SelectedIndex = -1 Or Trim(_categoryComboBox.Text) = "" Then
            MsgBox("Bạn chưa chọn loại !", MsgBoxStyle.Information)
            _categoryComboBox.Focus()
            Exit Sub
        End If
        If IsCodeDuplicate() Then
            MsgBox("Mã số xe - biển kiểm soát này đã tồn tại !", MsgBoxStyle.Critical)
            _codeTextBox.Focus()
            Exit Sub
        End If
        ' AndAlso skips the type check when the amount is zero or blank (Val "" is 0), because no
        ' amount row would need a type.
        If Val(_amountTextBox.Text) <> 0 AndAlso (_typeComboBox.SelectedIndex = -1 Or Trim(_typeComboBox.Text) = "") Then
            MsgBox("Bạn chưa chọn loại thùng xe !", MsgBoxStyle.Information)
            _typeComboBox.Focus()
            Exit Sub
        End If
        ' Any state other than 1, including edit mode 0, goes to UpdateRecord.
        If FlagEdit = 1 Then
            AddRecord()
        Else
            UpdateRecord()
        End If
        ResetInputs()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasFormAccess("SDXK") = False Then
            MsgBox("Form này bạn không được quyền sửa đổi !", MsgBoxStyle.Information)
            Exit Sub
        End If
        If AppSettings.CanDelete("SDXK") = False Then
            MsgBox("Bạn không được quyền Xóa dữ liệu !", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Refuses the delete while any ct_dangkybaoduongxe row still refers to this MaXe through
        ' MaXe_Dki.
        sqlEx = "select count(*) from ct_dangkybaoduongxe where MaXe_Dki = N'" & Val(_idLabel.Text) & "'"
        If sql.LayGiaTri(sqlEx) > 0 Then
            MsgBox("Dữ liệu đang được sử dụng, không thể xóa !", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Bạn có chắc chắn muốn xóa không ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteCurrentRecord()
            ClearInputs()
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CancelEdit()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExitForm()
    End Sub

    Private Sub NameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If FlagEdit = 0 Then
        End If
    End Sub

    ''' <summary>
    ''' sender is typed as Object, so BackColor is resolved at run time; a control without that
    ''' property raises an error. The highlight marks the control that has focus.
    ''' </summary>
    Private Sub Input_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub Input_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' After a row is loaded, add stays disabled until ResetInputs, ClearInputs or CancelEdit turns
    ''' it back on.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _gridView.GetSelectedRows.Length <> 0 Then
            LoadSelectedRow()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If _gridView.GetSelectedRows.Length <> 0 Then
            ' The row is copied into the controls before the permission checks, so a refused user
            ' still sees its values.
            LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasFormAccess("SDXK") = False Then
                MsgBox("Form này bạn không được quyền sửa đổi !", MsgBoxStyle.Information)
                Exit Sub
            End If
            If AppSettings.CanEdit("MTXKE") = False Then
                MsgBox("Bạn không được quyền Sửa dữ liệu !", MsgBoxStyle.Information)
                Exit Sub
            End If
            ShowEditMode()
        End If
    End Sub
    ''' <summary>
    ''' Repeats the click handling, so moving with the arrow keys also refreshes the fields and
    ''' buttons.
    ''' </summary>
    Private Sub GridView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If _gridView.GetSelectedRows.Length <> 0 Then
            LoadSelectedRow()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter moves on to the name box only when a code has been typed.
    ''' </summary>
    Private Sub CodeTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) AndAlso Trim(_codeTextBox.Text) <> "" Then
            _nameTextBox.Focus()
        End If
    End Sub
    Private Sub NameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) AndAlso Trim(_nameTextBox.Text) <> "" Then
            _categoryComboBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves to the next control in tab order only when an item is chosen and the text is not
    ''' blank.
    ''' </summary>
    Private Sub ComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) AndAlso Not (sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub EnterKey_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{tab}")
        End If

    End Sub

    ''' <summary>
    ''' KeyPress fires before the character is inserted, so sender.Text does not yet hold the key
    ''' being pressed. That is why a flag tracks the accepted point. For example, "12" plus "." is
    ''' accepted and sets the flag; in "12.5" a second "." goes on to the numeric-key test.
    ''' </summary>
    Private Sub NumberTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            If Trim(sender.Text) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{tab}")
        End If
        ' Backspace is always let through so the user can delete characters.
        If e.KeyChar = Chr(8) Then Exit Sub
        If Not sender.Text.Contains(".") Then
            CoDauCham = False
        End If
        If e.KeyChar = "."c And Not CoDauCham Then
            CoDauCham = True
            Exit Sub
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the list on entry. If nothing is chosen and the list has items, the first one is
    ''' selected.
    ''' </summary>
    Private Sub ComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' An empty filter becomes LIKE N'%%', which matches every non-null MaTX. The branch filter
    ''' still applies for "Admin".
    ''' </summary>
    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadGridData("")
    End Sub

    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' F1 shows the MaXe of the focused row in a message box.
        If e.KeyCode = Keys.F1 Then
            MsgBox(_gridView.GetFocusedRowCellValue("MaXe"))
        End If
    End Sub
End Class
