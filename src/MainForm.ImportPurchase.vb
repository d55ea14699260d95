' Holds the purchase-import logic of the main form: loading a result grid from a purchase-invoice
' command, and saving a master record with one detail record per qualifying item row. SaveSummary
' builds an exec string, fills _mainDataSet and rebinds MainGrid. SearchRecords inserts the master
' only while AmountLabel holds zero, then writes the key it gets back into AmountLabel. It then
' loops over _itemGridView calling SaveGridRow with that key, so every detail row points at the
' new master. Every save goes through _dataAccess in the same order: Create_Procedures, a fixed
' run of Add_Procedures_Param calls, then Execute_Procedures.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend txtNGAYCHUNGTU As System.Windows.Forms.DateTimePicker
    Friend btnChapNhan As System.Windows.Forms.Button
    Friend txtTyGiaTrans As System.Windows.Forms.TextBox
    Friend grvList As DevExpress.XtraGrid.Views.Grid.GridView
    Friend txtMAHANGIMPORT As System.Windows.Forms.TextBox
    Friend txtTENMAHANGIMPORT As System.Windows.Forms.TextBox
    Friend NoteBox As System.Windows.Forms.TextBox
    Friend cboPONHAP As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' Receives the scalar result of the category-based call at the end of SearchRecords; a blank
    ''' result there is what triggers InsertAuditLog.
    ''' </summary>
    Friend lblLOAIDONVITINHTRANS As System.Windows.Forms.Label
    Friend cboDraftTa As DevExpress.XtraEditors.LookUpEdit
    Friend cboINCOTERM As DevExpress.XtraEditors.LookUpEdit
    Friend cboNCC As DevExpress.XtraEditors.LookUpEdit
    Friend cboMATIENTE As DevExpress.XtraEditors.LookUpEdit
    Friend cboHOPGONGMUA As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Builds a Trans_PurchaseInvoice exec string from the order code, the two date pickers and the
    ''' project choice, runs it into _mainDataSet and shows the first table in MainGrid with a
    ''' row-count footer.
    ''' </summary>
    Public Sub SaveSummary(ByVal sMaDon As String, ByVal iAutoID As Integer, ByVal sAdd As String)
        Dim sMatHangNhapImport As String = ""
        ' Maps the project text to the item-type code placed in the command: "CTT" and "NLVL" pass
        ' through, an empty box defaults to "CTT", and any other text leaves the code empty.
        Dim sMaKho = ProjectCombo.Text
        Select Case sMaKho
            Case "CTT"
                sMatHangNhapImport = "CTT"
            Case "NLVL"
                sMatHangNhapImport = "NLVL"
            Case ""
                sMatHangNhapImport = "CTT"
        End Select

        ' Removes rows left in _mainDataSet by an earlier load, so the grid shows only the rows
        ' this call returns.
        _mainDataSet.Clear()
        ' The admin path runs once per pending request because PendingAction is reset right after
        ' the string is built; later calls take the other branch until it is set again.
        If AppSettings.PendingAction = "admin" Then
            ' The leading digit is joined straight onto the order code, so sMaDon "PO7" becomes
            ' the literal '1PO7'. Apostrophes in user text are doubled so they stay inside the SQL
            ' quotes, and dates use the configured DateFormat. Only this branch adds the busy
            ' form's focused-row value.
            _commandText = "exec Trans_PurchaseInvoice '1" _
                           & Replace(sMaDon, "'", "''") & "','" _
                           & Format(DueDatePicker.Value, AppSettings.DateFormat) & "','" _
                           & Format(EndDatePicker.Value, AppSettings.DateFormat) & "','" _
                           & Val(My.Forms.BusyForm.busy.GetFocusedRowCellValue("")) _
                           & sMatHangNhapImport _
                           & Replace(sAdd, "'", "''") _
                           & "','1'"
            AppSettings.PendingAction = ""
        Else
            ' The non-admin form of the same command uses the digit 3 and has no focused-row
            ' value.
            _commandText = "exec Trans_PurchaseInvoice '3" _
                           & Replace(sMaDon, "'", "''") & "','" _
                           & Format(DueDatePicker.Value, AppSettings.DateFormat) & "','" _
                           & Format(EndDatePicker.Value, AppSettings.DateFormat) & "','" _
                           & sMatHangNhapImport _
                           & Replace(sAdd, "'", "''") _
                           & "','1'"
        End If

        _dataAccess.LoadList_From_DB(_commandText, _mainDataSet)
        ' Binds the DefaultView rather than the table, so sorting and filtering in the grid work
        ' on a view over the loaded rows.
        MainGrid.DataSource = _mainDataSet.Tables(0).DefaultView
        ' Auto width is switched off first so BestFitColumns can size each column to its content
        ' instead of squeezing all columns into the grid's width.
        grvList.OptionsView.ColumnAutoWidth = False
        grvList.BestFitColumns()
        ' A Count summary on the mahang column shows the number of loaded rows in the footer; the
        ' result set must include a mahang field for this column lookup to find it.
        grvList.Columns("mahang").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        grvList.Columns("mahang").SummaryItem.DisplayFormat = ""

        ' An empty result disables printing and accepting. This method never re-enables them, so a
        ' later non-empty load leaves them disabled unless other code turns them back on.
        If grvList.RowCount = 0 Then
            PrintButton.Enabled = False
            btnChapNhan.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the import document. The master is inserted only if none exists yet, qualifying item
    ''' rows are saved as details, and then the document save and the category check run.
    ''' </summary>
    Public Sub SearchRecords()
        Dim i As Integer

        ' AmountLabel holding zero means no master has been saved yet. Val turns both "" and
        ' non-numeric text into 0, so "" leads to an insert, while "125" skips straight to
        ' SaveDocument with key 125.
        If Val(AmountLabel.Text) = 0 Then
            '---Master
            _dataAccess.Create_Procedures("ptktmpGHINHAN_IMPORT_PURCHASE", CommandKind.StoredProcedure)
            ' The same code box feeds two parameters: its Val as the integer @autoID and its
            ' trimmed text as @soDonMua. For "12A" that gives 12 and "12A"; for "PO12" it gives 0
            ' and "PO12".
            _dataAccess.Add_Procedures_Param("@autoID", SqlDataType.int, Val(_codeTextBox.Text), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@soDonMua", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@ngayThutuco", SqlDataType.DateTime, Format(txtNGAYCHUNGTU.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@NHACUNGCAP", SqlDataType.int, Val(cboDraftTa.EditValue), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@TWOYNHAP", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@MASO", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@KHO", SqlDataType.int, Val(cboNCC.EditValue), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@HOPGONGMUA", SqlDataType.int, Val(_groupLookUp.EditValue), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@SOHOADONMUA", SqlDataType.int, Val(_categoryLookUp.EditValue), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@THOIGIANGIAO", SqlDataType.int, Val(cboINCOTERM.EditValue), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@DIENGIAI", SqlDataType.varchar, Trim(DateFromLookUp.Text), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@DraftTA", SqlDataType.varchar, Trim(DateToLookUp.Text), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@NgayDaNhapKho", SqlDataType.varchar, cboHOPGONGMUA.Text, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@NGANHHANG", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@mota", SqlDataType.varchar, "", ParamDirection.Input, True)

            ' These tax and surcharge amounts are always sent as zero from this screen.
            _dataAccess.Add_Procedures_Param("@THUE_XUATNHAPKHAU", SqlDataType.float, 0, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@THUE_TIEUTHUDACBIET", SqlDataType.float, 0, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@THUE_MOITRUONG", SqlDataType.float, 0, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@THUE_GIATRIGIATANG", SqlDataType.float, Val(txtTyGiaTrans.Text), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@THUE_GIATRIGIATANG_THANHPHAN", SqlDataType.float, 0, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@PHUTHUTINHTUITRONGGIA_ONLINE", SqlDataType.float, 0, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@PHUTHUTINHTUITRONGGIA", SqlDataType.float, 0, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@THUEPHATDAULOADING", SqlDataType.float, 0, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@MAHANGNHAPIMPORT", SqlDataType.varchar, VolumeCombo.Text, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@TENMAHANGNHAPIMPORT", SqlDataType.varchar, cboMATIENTE.Text, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@HINHTHUCTHANHTOAN", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@HINHTHUCDONGHANG", SqlDataType.varchar, "", ParamDirection.Input, True)

            _dataAccess.Add_Procedures_Param("@INVOICE_DRAFT", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' Identifies the saving user; @autoSohieu further down carries the company id from the
            ' same settings.
            _dataAccess.Add_Procedures_Param("@inv_CI", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)

            _dataAccess.Add_Procedures_Param("@DATCOC", SqlDataType.varchar, Trim(NoteBox.Text), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@DATCOC_per", SqlDataType.varchar, Trim(txtTENMAHANGIMPORT.Text), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@CONGTND", SqlDataType.float, Val(txtMAHANGIMPORT.Text), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@PHUONGTIENBOC", SqlDataType.varchar, Trim(VolumeBox.Text), ParamDirection.Input, True)

            _dataAccess.Add_Procedures_Param("@TYGIATRANSEHUDV", SqlDataType.float, Val(BaseBox.Text), ParamDirection.Input, True)

            ' Totals are taken from fixed row positions of _detailGridView: row 1 for
            ' ngoaite_transehu, row 0 for vnd_transehu and row 3 for ngoaite_PO. Sorting or
            ' reordering that grid changes which values are saved.
            _dataAccess.Add_Procedures_Param("@NGOAITE_TRANSEHU", SqlDataType.float, Val(_detailGridView.GetRowCellValue(1, "ngoaite_transehu")), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@VND_TRANSEHU", SqlDataType.float, Val(_detailGridView.GetRowCellValue(0, "vnd_transehu")), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("@THANHTIEN_nguyente", SqlDataType.float, Val(_detailGridView.GetRowCellValue(3, "ngoaite_PO")), ParamDirection.Input, True)

            _dataAccess.Add_Procedures_Param("@DUNGSAI", SqlDataType.int, Val(cboPONHAP.EditValue), ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, "", ParamDirection.Input, True)

            _dataAccess.Add_Procedures_Param("@autoSohieu", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
            _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' Runs the master insert before the key is fetched, because the detail rows below need
            ' that key.
            _dataAccess.Execute_Procedures()

            ' The scalar returned here is stored in AmountLabel and becomes the shared master key.
            ' The detail loop, SaveDocument and any later call of this method all read it from the
            ' label.
            AmountLabel.Text = CStr(_dataAccess.Excute_Store_Procedure("sprpt_exchange_string"))

            '---Details
            For i = 0 To _itemGridView.RowCount - 1
                ' Which rows are saved depends on the currency read from cboDraftTa. For USD, a
                ' row is saved when its ListColumnName value is above zero. For VND, the
                ' KeyColumnName rule below applies. Any other currency saves no detail rows.
                Select Case cboDraftTa.GetColumnValue("")
                    Case "USD"
                        If Val(_itemGridView.GetRowCellValue(i, AppSettings.ListColumnName)) > 0 Then
                            ' Passes the master key so the detail row links to the master just
                            ' inserted.
                            SaveGridRow(i, CInt(AmountLabel.Text))
                        End If
                    Case "VND"
                        ' When the key-column setting equals this literal, any non-blank text
                        ' qualifies. A value such as "A1" is saved here, although the numeric test
                        ' in the else branch would read it as 0 and skip it.
                        If AppSettings.KeyColumnName = "Example Trading Co." Then
                            If Trim(CStr(_itemGridView.GetRowCellValue(i, AppSettings.KeyColumnName))) <> "" Then
                                SaveGridRow(i, CInt(AmountLabel.Text))
                            End If
                        Else
                            If Val(_itemGridView.GetRowCellValue(i, AppSettings.KeyColumnName)) > 0 Then
                                SaveGridRow(i, CInt(AmountLabel.Text))
                            End If
                        End If
                End Select
            Next
        End If

        ' Runs on both paths. Val before CInt turns a blank label into 0 instead of raising a
        ' conversion error.
        SaveDocument(CInt(Val(AmountLabel.Text)))
        ' The command text here is only the numeric text of the category value, for example "5"
        ' for an edit value of 5. Its scalar result is shown in lblLOAIDONVITINHTRANS.
        _commandText = "" & Val(_categoryLookUp.EditValue)
        lblLOAIDONVITINHTRANS.Text = CStr(_dataAccess.Excute_Store_Procedure(_commandText))
        ' A blank result from that call is the only case that records an audit entry.
        If Trim(lblLOAIDONVITINHTRANS.Text) = "" Then
            InsertAuditLog()
        End If
    End Sub

    ''' <summary>
    ''' Inserts one row of _itemGridView, at index i, into ptktmpIMPORT_PURCHASE_1 under the given
    ''' master key. Numeric cells pass through Val, so blanks become 0; text cells are
    ''' CStr-converted and trimmed. Date cells become DBNull when the cell is Nothing, so the
    ''' database receives NULL instead of a default date.
    ''' </summary>
    Public Sub SaveGridRow(ByVal i As Integer, ByVal iAutoDetailImport As Integer)
        ''-Hang
        _dataAccess.Create_Procedures("ptktmpIMPORT_PURCHASE_1", CommandKind.StoredProcedure)
        ' iAutoDetailImport is already an integer, so Val returns it unchanged, for example 125
        ' stays 125.
        _dataAccess.Add_Procedures_Param("@autoDetailImport", SqlDataType.int, Val(iAutoDetailImport), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@MaHangNhapImport", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@SOLUONG", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "SOLUONG")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@mota", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, "DIENGIAI"))), ParamDirection.Input, True)
        ' The PO amount, PO rate and PO unit price of the row are sent as floats. A cell holding
        ' "1,200" would pass Val as 1, because Val stops at the comma.
        _dataAccess.Add_Procedures_Param("@ngoaite_POdadat", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "ngoaite_PO")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@tygia_POdadat", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "tygia_PO")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@vndonggia_POdadat", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "vndongia_PO")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@sohieuPO", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        ' Rate and unit price under the transehu columns are sent beside the PO values, so each
        ' detail keeps both sets of figures.
        _dataAccess.Add_Procedures_Param("@TYGIA_TRANSEHU", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "tygia_transehu")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@VNDONGGIA_TRANSEHU", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "vndongia_transehu")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@NGOAite_MUA", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@KICHCO", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, "kichco"))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@loai", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, "loaihang"))), ParamDirection.Input, True)
        ' IIf evaluates both of its branches before choosing, so the cell is read twice; for a
        ' Nothing cell the result is DBNull.Value.
        _dataAccess.Add_Procedures_Param("", SqlDataType.DateTime, IIf(_itemGridView.GetRowCellValue(i, "") Is Nothing, DBNull.Value, _itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@MAU", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, "tenmau"))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.DateTime, IIf(_itemGridView.GetRowCellValue(i, "") Is Nothing, DBNull.Value, _itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.DateTime, IIf(_itemGridView.GetRowCellValue(i, "") Is Nothing, DBNull.Value, _itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("@BOTRANH", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, "sohieucodau"))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        ' These two amounts check for Nothing before calling Val, so an empty cell is sent as 0.
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, IIf(_itemGridView.GetRowCellValue(i, "") Is Nothing, 0, Val(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, IIf(_itemGridView.GetRowCellValue(i, "") Is Nothing, 0, Val(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.DateTime, IIf(_itemGridView.GetRowCellValue(i, "") Is Nothing, DBNull.Value, _itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        ' @TAB is the one integer parameter among the row values and is taken through Val like the
        ' float cells.
        _dataAccess.Add_Procedures_Param("@TAB", SqlDataType.int, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.varchar, Trim(CStr(_itemGridView.GetRowCellValue(i, ""))), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        _dataAccess.Add_Procedures_Param("", SqlDataType.float, Val(_itemGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
        ' Each qualifying row triggers its own execute, so N saved rows mean N separate calls
        ' after the master insert.
        _dataAccess.Execute_Procedures()
    End Sub
End Class
