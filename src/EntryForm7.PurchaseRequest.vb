Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class EntryForm7
    Inherits Form

    ''' <summary>
    ''' Holds the list query's result. SaveRecord clears and refills it on each call, and the grid
    ''' is bound to its first table's DefaultView, so the grid always shows the latest fill.
    ''' </summary>
    Private _dataSet As New DataSet
    ''' <summary>
    ''' SaveRecord disables this button when the list comes back empty. Nothing in this class
    ''' enables it again, so it keeps that state until other code changes it.
    ''' </summary>
    Friend _editButton As Button

#Region "Load system and category table"
    ''' <summary>
    ''' Hides columns, sets captions and centres cell text in the list grid. Columns are looked up
    ''' by field name, so this only works after the grid has a data source that supplies them.
    ''' InitializeForm keeps that order by calling SaveRecord first and this method second.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        'Column
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False
    End Sub
    ''' <summary>
    ''' Despite its name, this overload saves nothing. It reloads the list grid for the date range
    ''' in DateTimePicker3 and _toDatePicker, then rebinds the grid and sets its footer.
    ''' InitializeForm and ClearAndReset call it with AppSettings.DefaultFilter and an empty mode.
    ''' </summary>
    Public Sub SaveRecord(ByVal sValue As String, ByVal sMode As String)
        ' Without this Clear, each reload would add its rows to the rows already in the table.
        _dataSet.Clear()
        ' sFilter changes only inside the sMode branch below, and it is placed after the date
        ' range in the command text.
        Dim sFilter As String = ""
        If sMode = "" Then
            sFilter = sFilter & ""
        End If
        ' sValue, both formatted dates and sFilter are joined straight into the command text
        ' rather than passed as parameters. Each must already be in a form the query accepts.
        _commandText = "" & sValue & "" & Format(DateTimePicker3.Value, "") & "" & Format(_toDatePicker.Value, "") & "" & sFilter & ""
        _dataGateway.FillDataSet(_commandText, _dataSet)
        ' The fill has to produce at least one table, because Tables(0) is read without a check.
        _gridControl.DataSource = _dataSet.Tables(0).DefaultView
        ' Auto width is turned off before BestFitColumns, so each column sizes to its content and
        ' the view can scroll sideways. Otherwise all columns would be squeezed into the view's
        ' width.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
        'Sumary
        _gridView.Columns("FSoLuong").SummaryItem.SummaryType = SummaryItemType.Count
        ' The summary type set just above is Count, so the footer under FSoLuong shows how many
        ' rows there are, not a sum of quantities. The n0 format drops decimals and adds group
        ' separators, so 1234 rows show as 1,234 in an en-US culture.
        _gridView.Columns("FSoLuong").SummaryItem.DisplayFormat = "{0:n0}"
        ' The buttons are only disabled here. When rows exist, they keep whatever state they
        ' already had.
        If _gridView.RowCount = 0 Then
            _deleteButton.Enabled = False
            _editButton.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Binds the combo to the first result table. The first column becomes the hidden value and the
    ''' second the shown text, so the query must return at least two columns.
    ''' </summary>
    Public Sub FillLookupCombo(ByVal c As ComboBox, ByVal sSql As String)
        Dim ds As DataSet = NewDataSet()
        ds.Clear()
        _commandText = sSql
        _dataGateway.FillDataSet(_commandText, ds)
        c.DataSource = ds.Tables(0).DefaultView
        c.ValueMember = ds.Tables(0).Columns(0).ToString()
        c.DisplayMember = ds.Tables(0).Columns(1).ToString()
        ds.Dispose()
    End Sub
    ''' <summary>
    ''' Unlike FillLookupCombo, this copies only the second column's text into Items and keeps no
    ''' value column. One item is added before the rows, so result row r ends up at item index r +
    ''' 1, and a 3-row result gives 4 items.
    ''' </summary>
    Public Sub FillComboItems(ByVal c As ComboBox, ByVal sSql As String)
        Dim ds As DataSet = NewDataSet()
        ds.Clear()
        _commandText = sSql
        _dataGateway.FillDataSet(_commandText, ds)
        c.Items.Clear()
        c.Items.Add("")
        Dim i As Integer
        For i = 0 To ds.Tables(0).Rows.Count - 1
            c.Items.Add(ds.Tables(0).Rows(i).Item(1))
        Next
        ds.Dispose()
    End Sub
#End Region

#Region "Save"
    ''' <summary>
    ''' Writes the document header with the "Muahang" procedure, then replaces its detail lines. The
    ''' order matters: the detail inserts use the id that becomes known only after the header call.
    ''' The old lines are deleted before new ones are inserted, so saving the same document twice
    ''' does not duplicate them.
    ''' </summary>
    Public Sub SaveDocument()
        ' Every AddParam below belongs to this command until ExecuteProcedure runs it. The stored
        ' procedure matches arguments in the order they are added.
        _dataGateway.SetCommand("Muahang", CommandKind.StoredProcedure)
        'Phiếu tạm ứng
        _dataGateway.AddParam("@FMaSo", SqlDataType.Int, Val(FilePathBox.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FMa", SqlDataType.VarChar, Trim(FilePathBox.Text), ParamDirection.Input, True)

        _dataGateway.AddParam("@FNgay", SqlDataType.DateTime, DateTimePicker1.Text, ParamDirection.Input, True)
        ' These labels hold numeric ids. Val turns "42" into 42 and an empty label into 0.
        _dataGateway.AddParam("@FHTTToan", SqlDataType.Int, Val(Label28.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FNguoiLap", SqlDataType.VarChar, ComboBox1.Text, ParamDirection.Input, True)
        _dataGateway.AddParam("@FDiaChi", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.AddParam("@FTGNhan", SqlDataType.Int, Val(Label4.Text), ParamDirection.Input, True)

        _dataGateway.AddParam("@FMaNCC", SqlDataType.Int, Val(Label13.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTruongBoPhan", SqlDataType.Int, Val(Label16.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FGiaTriTamUng", SqlDataType.Int, Val(Label23.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FNoiDung", SqlDataType.VarChar, Trim(TextBox9.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FDienGiai", SqlDataType.VarChar, Trim(TextBox10.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.VarChar, Trim(TextBox24.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FNgayThanhToan", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.AddParam("@FMaNhanVien", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.AddParam("@FTongThanhToan", SqlDataType.Float, 0, ParamDirection.Input, True)

        'Chi tiết
        _dataGateway.AddParam("@FTongTien", SqlDataType.Float, Val(TextBox26.Text), ParamDirection.Input, True)
        ' This needs at least one detail row. ClearDetailGrid, called from PrepareEdit, supplies
        ' 26 rows, while ResetFields leaves the grid with none. The value comes from the first
        ' row's FTienThueGTGT cell.
        _dataGateway.AddParam("@FThanhTien", SqlDataType.Float, Val(DataGridView1.Rows(0).Cells("FTienThueGTGT").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTruocThue", SqlDataType.Float, Val(TextBox2.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTongSoTien", SqlDataType.Float, Val(StatusBox.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.Float, 0, ParamDirection.Input, True)

        _dataGateway.AddParam("@FMaDonVi", SqlDataType.VarChar, ComboBox3.Text, ParamDirection.Input, True)
        _dataGateway.AddParam("@FMaNganh", SqlDataType.VarChar, ComboBox2.Text, ParamDirection.Input, True)

        _dataGateway.AddParam("@FTenDonVi", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.AddParam("@FTenMatHang", SqlDataType.VarChar, "", ParamDirection.Input, True)

        _dataGateway.AddParam("@FDinhKhoan", SqlDataType.Int, AppSettings.NotPostedStatus, ParamDirection.Input, True)

        _dataGateway.AddParam("", SqlDataType.VarChar, Trim(TextBox19.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.VarChar, Trim(TextBox18.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.Float, Val(TextBox17.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.VarChar, Trim(TextBox16.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.Float, Val(TextBox20.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.Float, Val(TextBox23.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.Float, Val(TextBox22.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.Float, Val(TextBox21.Text), ParamDirection.Input, True)
        ' ResetFields sets EditValue to 0, so a form saved without choosing from the lookup sends
        ' 0.
        _dataGateway.AddParam("", SqlDataType.Int, Val(LookUpCustomer.EditValue), ParamDirection.Input, True)
        ' The picker's check box decides the value. Unchecked sends DBNull, so the stored date is
        ' cleared rather than set to the date still shown.
        If DateTimePicker4.Checked Then
            _dataGateway.AddParam("@FNgaySua", SqlDataType.DateTime, Format(DateTimePicker4.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _dataGateway.AddParam("@FNgaySua", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _dataGateway.AddParam("@FNguoiSua", SqlDataType.VarChar, Trim(TextBox25.Text), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTrangThai", SqlDataType.Int, AppSettings.DefaultStatus, ParamDirection.Input, True)

        _dataGateway.AddParam("@FTienbangChu", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.ExecuteProcedure()
        'Save multi Row details
        CurrentIdLabel.Text = CStr(_dataGateway.GetNewKeyValue(""))
        ' Removes every existing line for this id so that the loop below rebuilds them from the
        ' grid. For a brand-new header the delete matches no rows.
        _commandText = "DELETE FROM TPhieuDeNghiMuaHangChiTiet WHERE FMaMuaHang =" & Val(CurrentIdLabel.Text)
        _dataGateway.ExecuteSql(_commandText)
        'Save details
        Dim j As Integer
        ' Only rows that pass the item-code test are saved. The row index j is passed on, so
        ' SaveItemRow reads the same row.
        For j = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(j).Cells("FMaMatHang").Value <> "" Then
                SaveItemRow(j, CInt(Val(CurrentIdLabel.Text)))
            End If
        Next
        ' The dialog appears on every save, because it is the left operand of AndAlso.
        ' AccountingLink is compared with the literal "(Null)" only after a Yes answer. Each of
        ' the four updates gets the same id and PendingStatus; they differ only in the field name
        ' argument.
        If MsgBox("Thực hiện xong!." & vbCrLf & "Tiếp tục thực hiện?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes AndAlso AppSettings.AccountingLink = "(Null)" Then
            UpdateStatusData(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.PendingStatus, "FTrangThai", False)
            UpdateStatusData(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.PendingStatus, "FDinhkhoan", False)
            UpdateStatusData(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.PendingStatus, "FThanhToan", False)
            UpdateStatusData(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.PendingStatus, "", False)
        End If

    End Sub
    ''' <summary>
    ''' Sends one detail row, chosen by index i, to "Muahang_cactmuahang", linked to the header by
    ''' MaMuaHang. SaveDocument calls it once per kept row, after the old lines for that id have
    ''' been deleted.
    ''' </summary>
    Public Sub SaveItemRow(ByVal i As Integer, ByVal MaMuaHang As Integer)
        _dataGateway.SetCommand("Muahang_cactmuahang", CommandKind.StoredProcedure)
        _dataGateway.AddParam("@FMaMuaHang", SqlDataType.Int, Val(MaMuaHang), ParamDirection.Input, True)
        ' Trim(CStr(...)) turns a cell that was never set into an empty string, so text parameters
        ' are never Nothing.
        _dataGateway.AddParam("@FMaMatHang", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("FMaMatHang").Value)), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTenMatHang", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("FTenMatHang").Value)), ParamDirection.Input, True)
        _dataGateway.AddParam("@FMaDonVi", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("FMaDonVi").Value)), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTenDonVi", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("FTenDonVi").Value)), ParamDirection.Input, True)
        ' Val reads a leading number using a period as the decimal point in every culture. So
        ' "1.5" gives 1.5, "1,5" gives 1, and an empty cell gives 0.
        _dataGateway.AddParam("@Fgia", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("Fgia").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FSoLuong", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("FSoLuong").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTienhang", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("FTienhang").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FThueGTGT", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("FThueGTGT").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTienThueGTGT", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("FTienThueGTGT").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@Fgiasauthue", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("Fgiasauthue").Value), ParamDirection.Input, True)
        ' These two cells are sent as trimmed text, not numbers, so whatever the cell holds
        ' reaches the procedure unchanged apart from surrounding spaces.
        _dataGateway.AddParam("@FTienthanhtoan", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("FTienthanhtoan").Value)), ParamDirection.Input, True)
        _dataGateway.AddParam("@Fsoluonggiao", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("Fsoluonggiao").Value)), ParamDirection.Input, True)
        ' Only Nothing is mapped to DBNull. Any other cell value is handed unchanged to the
        ' DateTime parameter. IIf evaluates both branches, but reading the cell twice has no side
        ' effect.
        _dataGateway.AddParam("@FTiengiaodot1", SqlDataType.DateTime, IIf(DataGridView1.Rows(i).Cells("FTiengiaodot1").Value Is Nothing, DBNull.Value, DataGridView1.Rows(i).Cells("FTiengiaodot1").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FDiadiemgiao1", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("FDiadiemgiao1").Value)), ParamDirection.Input, True)
        _dataGateway.AddParam("@FTiengiaodot2", SqlDataType.DateTime, IIf(DataGridView1.Rows(i).Cells("FTiengiaodot2").Value Is Nothing, DBNull.Value, DataGridView1.Rows(i).Cells("FTiengiaodot2").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FDiadiemgiao2", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("FDiadiemgiao2").Value)), ParamDirection.Input, True)
        _dataGateway.AddParam("@FDiadiemgiao3", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("FDiadiemgiao3").Value)), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.VarChar, Trim(CStr(DataGridView1.Rows(i).Cells("").Value)), ParamDirection.Input, True)
        _dataGateway.AddParam("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        ' From here on, most arguments are fixed zeros, blanks or DBNull rather than grid values.
        ' The exceptions are @FThanhTien, @FThanhTienCuoc, @FThanhTienSauThue and
        ' @FThanhThienTruocThue, which repeat cells already read above.
        _dataGateway.AddParam("@FSoluongkho1", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.AddParam("@FSoluongkho2", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.AddParam("@Fvat1", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FDonGiaCuoc", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FLinhPhuKho1", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FLinhPhuKho2", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' @FThanhTien takes the FTienThueGTGT cell, the same cell the header's @FThanhTien reads
        ' from row 0. @FThanhTienCuoc repeats FTienhang.
        _dataGateway.AddParam("@FThanhTien", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("FTienThueGTGT").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FThanhTienCuoc", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("FTienhang").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FLoaiThanhToanChuyenKhoan", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FLoaiThanhToanChuyenKhoanTien", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FTienPhuhang", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FOpstime", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FNgayThanhToan", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataGateway.AddParam("@FNguoiLap", SqlDataType.Int, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FThucTra", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FCuoc", SqlDataType.Float, 0, ParamDirection.Input, True)

        _dataGateway.AddParam("@FCuocNoiBo", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FThuCuoc", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FThuNoiBo", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataGateway.AddParam("@FTheGui", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataGateway.AddParam("@FNguoiGui", SqlDataType.VarChar, "", ParamDirection.Input, True)

        ' @FThanhTienSauThue repeats Fgiasauthue, and @FThanhThienTruocThue repeats FTienhang.
        _dataGateway.AddParam("@FThanhTienSauThue", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("Fgiasauthue").Value), ParamDirection.Input, True)
        _dataGateway.AddParam("@FThanhThienTruocThue", SqlDataType.Float, Val(DataGridView1.Rows(i).Cells("FTienhang").Value), ParamDirection.Input, True)
        ' Runs one procedure call per saved row, so a 26-row grid with 3 filled rows makes 3
        ' calls.
        _dataGateway.ExecuteProcedure()
    End Sub
    ''' <summary>
    ''' Joins sId and sUpdate into the command text and runs it as plain SQL. No result is read
    ''' back.
    ''' </summary>
    Public Sub ExecuteCommand(ByVal sId As String, ByVal sUpdate As String)
        _commandText = "" & sId & "" & sUpdate & ""
        _dataGateway.ExecuteSql(_commandText)
    End Sub
#End Region

End Class
