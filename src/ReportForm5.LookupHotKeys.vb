' Handles keyboard and focus events for the lookup editors and grid of ReportForm5. F2 adds typed
' text to a catalogue if the value is not there yet, and F5 reloads a lookup's list before opening
' its popup. A validating handler fills the price, distance and cost cells of the grid's focused
' row, depending on settings flags. OnLookUpEnter must run before HandleSearchKeyDown, because it
' stores the active search editor in SearchLookUpEdit1 and attaches the key handler to that
' editor's find box. LoadSelectedValues copies the chosen schedule row into the grid.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Editors
Imports DevExpress.XtraLayout

Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the scalar queries used by RefreshGridData.
    ''' </summary>
    Private iSQL As New DataAccess3
    ''' <summary>
    ''' Customer-destination pricing in RefreshGridData runs only when this equals 1.
    ''' </summary>
    Private iLoai As Integer
    ''' <summary>
    ''' Holds the ID column of the row last picked in LoadSelectedValues.
    ''' </summary>
    Private vKhoaLich As Object
    ''' <summary>
    ''' Set in OnLookUpEnter to the grid's focused-row ID.
    ''' </summary>
    Private vBanNgay As Object
    ''' <summary>
    ''' Stays Nothing until OnLookUpEnter runs, then holds the search editor that was last entered.
    ''' </summary>
    Private SearchLookUpEdit1 As DevExpress.XtraEditors.SearchLookUpEdit
    Friend LookUpEdit4 As DevExpress.XtraEditors.LookUpEdit
    Friend LookUpEdit9 As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Select Case True tests each sender by reference and runs only the first case that matches.
    ''' Because sender is typed Object, Text and Tag are resolved late, at run time.
    ''' </summary>
    Private Sub HandleFunctionKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2
                Select Case True
                    Case sender Is LookUpEdit4
                        ' Whitespace-only text counts as blank. Tag is used both as the label in
                        ' the prompt and as the catalogue key passed to the existence check.
                        If Trim(CStr(sender.Text)) = "" Then
                            MsgBox("Vui lòng nhập " & sender.Tag, MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        ' The insert runs only when the trimmed value is not already present. Both
                        ' LookUpEdit4 and BranchLookUp are then rebound, whichever editor raised
                        ' the key, so both lists show the new entry.
                        If AppSettings.Column_ValueExists(CStr(sender.Tag), Trim(CStr(sender.Text))) = False Then
                            RunNamedQuery(CStr(sender.Tag), Trim(CStr(sender.Text)))
                            MsgBox(sender.Text & " đã được thêm vào danh mục.", MsgBoxStyle.Information)
                            BindLookUpShort(LookUpEdit4, "IDNOIDI", "NOIDI")
                            BindLookUpShort(BranchLookUp, "ID", "TenKhach")
                            LookUpEdit4.ShowPopup()
                        Else
                            MsgBox(sender.Tag & " đã có trong danh mục.", MsgBoxStyle.Information)
                        End If

                    ' Same add flow as above, but after rebinding it opens BranchLookUp's popup.
                    Case sender Is BranchLookUp
                        If Trim(CStr(sender.Text)) = "" Then
                            MsgBox("Vui lòng nhập " & sender.Tag, MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        If AppSettings.Column_ValueExists(CStr(sender.Tag), Trim(CStr(sender.Text))) = False Then
                            RunNamedQuery(CStr(sender.Tag), Trim(CStr(sender.Text)))
                            MsgBox(sender.Text & " đã được thêm vào danh mục.", MsgBoxStyle.Information)
                            BindLookUpShort(LookUpEdit4, "IDNOIDI", "NOIDI")
                            BindLookUpShort(BranchLookUp, "ID", "TenKhach")
                            BranchLookUp.ShowPopup()
                        Else
                            MsgBox(sender.Tag & " đã có trong danh mục.", MsgBoxStyle.Information)
                        End If
                End Select

            ' Each F5 case rebuilds the list from a fresh query and then opens the popup. The
            ' branch-scoped queries embed AppSettings.BranchId directly in the SQL text.
            Case Keys.F5
                Select Case True
                    Case sender Is BranchLookupEdit 'Mã Quản lý
                        BindLookUpBasic(BranchLookupEdit, "SELECT * FROM TBLQUANLY WHERE IDCN = " & CStr(AppSettings.BranchId) & " ORDER BY MAQL", "MAQL")
                        BranchLookupEdit.ShowPopup()
                    Case sender Is LookUpEdit9
                        BindLookUpWide(LookUpEdit9, "SELECT * FROM TBLXE ORDER BY BIENSO", "BIENSO")
                        LookUpEdit9.ShowPopup()
                    Case sender Is LookUpEdit4
                        BindLookUpShort(LookUpEdit4, "IDNOIDI", "NOIDI")
                        LookUpEdit4.ShowPopup()
                    Case sender Is BranchLookUp
                        BindLookUpShort(BranchLookUp, "ID", "TenKhach")
                        BranchLookUp.ShowPopup()
                    Case sender Is CustomerLookup
                        BindLookUpWithFilter(CustomerLookup, "SELECT * FROM TBLKHACHHANG WHERE IDCN = " & CStr(AppSettings.BranchId) & " AND SUDUNG = 1", "TenKhach")
                        CustomerLookup.ShowPopup()
                    Case sender Is LookUpEdit1
                        BindLookUpWithFilter(LookUpEdit1, "SELECT * FROM TBLTAIXE WHERE IDCN = " & CStr(AppSettings.BranchId) & " AND SUDUNG = 1", "TENTX")
                        LookUpEdit1.ShowPopup()
                    Case sender Is CategoryLookUp
                        BindLookUpWithFilter(CategoryLookUp, "SELECT * FROM TBLLOAIHANG WHERE IDCN = " & CStr(AppSettings.BranchId) & " ORDER BY TENLOAI", "TENLOAI")
                        CategoryLookUp.ShowPopup()
                    Case sender Is _lookupCategory
                        BindLookUpWithFilter(_lookupCategory, "SELECT * FROM TBLHANGXE WHERE IDCN = " & CStr(AppSettings.BranchId) & " ORDER BY HANGXE", "HANGXE")
                        _lookupCategory.ShowPopup()
                End Select
        End Select
    End Sub

    Private Sub RefreshGridData(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The flag check ignores case. Inside the parentheses, And (not AndAlso) evaluates all
        ' three conditions. The customer id must be above 0, the destination must not be blank,
        ' and iLoai must be 1.
        If UCase(AppSettings.AutoPriceByCustomerDestination) = "YES" AndAlso (CDbl(CustomerLookup.EditValue) > 0 And Trim(BranchLookUp.Text) <> "" And iLoai = 1) Then
            ' Single quotes are doubled so the text fits inside the N'' literal, for example
            ' O'Hara becomes O''Hara.
            sSQL = "SELECT DONGIA FROM TBLDONGIAKH WHERE IDKH = " & CStr(CDbl(CustomerLookup.EditValue)) & " AND NOIDEN = N'" & Replace(Trim(BranchLookUp.Text), "'", "''") & "'"
            GridView1.SetFocusedRowCellValue("DONGIA", iSQL.SQLExcuteScalar(sSQL))
            ' Distance is filled only when the city box has a numeric value of 0. Val("") gives 0,
            ' and Val("12km") gives 12, which skips this step.
            If Val(CityTextBox.Text) = 0 Then
                sSQL = "SELECT SOKM FROM TBLNOIDEN WHERE NOIDEN = N'" & Replace(Trim(BranchLookUp.Text), "'", "''") & "'"
                GridView1.SetFocusedRowCellValue("SOKM", iSQL.SQLExcuteScalar(sSQL))
            End If
        End If
        ' The blocks run in order and each one overwrites DONGIA. When several flags are on, route
        ' pricing overrides category pricing, which overrides destination pricing.
        If UCase(AppSettings.AutoPriceByCategory) = "YES" Then
            sSQL = "SELECT DONGIA FROM TBLDONGIAVT WHERE HANGXE = " & CStr(CDbl(_lookupCategory.EditValue)) & " AND NOIDI = N'" & Replace(Trim(LookUpEdit4.Text), "'", "''") & "' AND NOIDEN = N'" & Replace(Trim(BranchLookUp.Text), "'", "''") & "'"
            GridView1.SetFocusedRowCellValue("DONGIA", CDbl(iSQL.SQLExcuteScalar(sSQL)))
        End If
        If UCase(AppSettings.AutoPriceByCustomerRoute) = "YES" Then
            sSQL = "SELECT DONGIA FROM TBLDONGIAKH WHERE IDKH = " & CStr(CDbl(CustomerLookup.EditValue)) & " AND NOIDI = N'" & Replace(Trim(LookUpEdit4.Text), "'", "''") & "' AND NOIDEN = N'" & Replace(Trim(BranchLookUp.Text), "'", "''") & "'"
            GridView1.SetFocusedRowCellValue("DONGIA", CDbl(iSQL.SQLExcuteScalar(sSQL)))
        End If
        ' Route distance and cost are queried on every validation, whatever the flags. Distance
        ' goes to Label2 and cost goes to the CHIVT cell.
        sSQL = "SELECT SOKM FROM TBLTUYEN WHERE NOIDI = N'" & Replace(Trim(LookUpEdit4.Text), "'", "''") & "' AND NOIDEN = N'" & Replace(Trim(BranchLookUp.Text), "'", "''") & "'"
        Label2.Text = CStr(CDbl(iSQL.SQLExcuteScalar(sSQL)))
        sSQL = "SELECT CHIPHI FROM TBLTUYEN WHERE NOIDI = N'" & Replace(Trim(LookUpEdit4.Text), "'", "''") & "' AND NOIDEN = N'" & Replace(Trim(BranchLookUp.Text), "'", "''") & "'"
        GridView1.SetFocusedRowCellValue("CHIVT", CDbl(iSQL.SQLExcuteScalar(sSQL)))
    End Sub

    ''' <summary>
    ''' Enables the sender and selects its first item if nothing is selected. With an empty item
    ''' list, the selection stays at -1.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.Enabled = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    Private Sub ReloadOnActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.Refresh()
    End Sub

    ''' <summary>
    ''' Looks through the popup's direct children for the search popup, then through that popup's
    ''' children for a LayoutControl, and returns its "teFind" control. It returns at the first
    ''' LayoutControl it finds, and yields Nothing if that control is missing or is not a TextEdit.
    ''' </summary>
    Private Function FindSearchTextEdit(ByVal popupForm As PopupBaseForm) As TextEdit
        Dim SearchLookUpEditPopup As SearchEditLookUpPopup
        Dim layout As LayoutControl
        For Each item As Object In popupForm.Controls
            SearchLookUpEditPopup = TryCast(item, SearchEditLookUpPopup)
            If SearchLookUpEditPopup IsNot Nothing Then
                For Each child As Object In SearchLookUpEditPopup.Controls
                    layout = TryCast(child, LayoutControl)
                    If layout IsNot Nothing Then
                        Return TryCast(layout.GetControlByName("teFind"), TextEdit)
                    End If
                Next
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Acts only on Enter. With empty text it just closes the popup.
    ''' </summary>
    Private Sub HandleSearchKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Return AndAlso TryCast(sender, TextEdit).Text = String.Empty Then
            SearchLookUpEdit1.ClosePopup()
        End If
        If e.KeyCode = Keys.Return AndAlso TryCast(sender, TextEdit).Text <> String.Empty Then
            ' The offer appears only when the filtered view has no rows. The default button is No,
            ' so pressing Enter twice does not create a record.
            If SearchLookUpEdit1.Properties.View.DataRowCount < 1 AndAlso XtraMessageBox.Show("Không tìm thấy """ & TryCast(sender, TextEdit).Text & """. Bạn có muốn thêm mới không?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                AppSettings.EditorKey = "KHACHHANG"
                ' Opens the editor with the KHACHHANG key and the typed text, then rebinds the
                ' customer search after the dialog closes.
                Using editorForm As New PageEditorForm2(AppSettings.EditorKey, TryCast(sender, TextEdit).Text)
                    editorForm.ShowDialog()
                End Using
                BindCustomerSearch()
            End If
            ' Runs whether or not a record was added, so the popup closes with the first filtered
            ' row focused.
            SearchLookUpEdit1.Properties.View.FocusedRowHandle = 0
            SearchLookUpEdit1.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Stores the grid's focused-row ID before the popup opens.
    ''' </summary>
    Private Sub OnLookUpEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        SearchLookUpEdit1 = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit)
        vBanNgay = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ID")
        Dim SearchLookUpEditPopup As PopupBaseForm = TryCast(TryCast(sender, DevExpress.Utils.Win.IPopupControl).PopupWindow, PopupBaseForm)
        Dim TextEditObj As TextEdit = FindSearchTextEdit(SearchLookUpEditPopup)
        If TextEditObj IsNot Nothing Then
            ' Removing the handler before adding it keeps repeated entries from attaching it more
            ' than once. RemoveHandler does nothing if the handler is not attached.
            RemoveHandler TextEditObj.KeyDown, AddressOf HandleSearchKeyDown
            AddHandler TextEditObj.KeyDown, AddressOf HandleSearchKeyDown
        End If
    End Sub

    ''' <summary>
    ''' Writes the picked row's ID and NgayThuc into the focused grid row's ID_LICH and NgayThuc
    ''' cells. It then sends TAB to move focus on.
    ''' </summary>
    Private Sub LoadSelectedValues(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mSetLookupEdit As DevExpress.XtraEditors.SearchLookUpEdit
        Try
            mSetLookupEdit = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit)
            vKhoaLich = mSetLookupEdit.Properties.View.GetFocusedRowCellValue("ID")
            Dim vNgay = mSetLookupEdit.Properties.View.GetFocusedRowCellValue("NgayThuc")
            GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "ID_LICH", vKhoaLich)
            GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "NgayThuc", vNgay)
            ' Any exception in the block is discarded, so the grid row can stay unchanged without
            ' any message.
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub
End Class
