Partial Public Class RecordEntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text copied into LabelSetB.bnwx when OnAddFirstButtonPressed opens that dialog.
    ''' </summary>
    Private _primaryFilter As String
    ''' <summary>
    ''' Text copied into cirn.ajmy when OnEditThirdButtonPressed opens that dialog.
    ''' </summary>
    Private _categoryFilter As String
    ''' <summary>
    ''' Its text, read through Val, is the current record id used by saving, the dialog handlers,
    ''' approve, post and reject. Val gives 0 for empty or non-numeric text, so the handlers that
    ''' require a value above 0 do nothing until an id is shown.
    ''' </summary>
    Friend RecordIdLabel As System.Windows.Forms.Label
    Friend NewButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Reloaded and reassigned by OnAddFirstButtonPressed; OnPostClick concatenates its EditValue
    ''' into its queries.
    ''' </summary>
    Friend PrimaryLookup As DevExpress.XtraEditors.LookUpEdit
    Friend NoteLookup As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Tab on the last visible column of the last data row moves focus to SaveButton instead of
    ''' leaving it in the grid. Example: with 5 data rows and 4 visible columns, this fires only at
    ''' row handle 4 and visible index 3. Setting e.Handled stops the grid from also processing the
    ''' key.
    ''' </summary>
    Private Sub HandleDetailTabKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Tab Then
            Dim isLastRow As Boolean = _detailGridView.FocusedRowHandle = _detailGridView.DataRowCount - 1
            If _detailGridView.FocusedColumn.VisibleIndex = _detailGridView.VisibleColumns.Count - 1 And isLastRow Then
                e.Handled = True
                SaveButton.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' F2 prompts for a new caption for MainGridView's focused column, prefilled with its field
    ''' name. InputBox returns an empty string on Cancel, so cancelling or clearing the box leaves
    ''' the caption unchanged.
    ''' </summary>
    Private Sub OnF2RenameColumn(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("New Uom :", "Master Barang", Me.MainGridView.FocusedColumn.FieldName, -1, -1)
            If newCaption <> "" Then Me.MainGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    ''' <summary>
    ''' Acts only when focus reaches the column named "MdnCode". Any exception inside is swallowed,
    ''' so a failure here never interrupts column navigation.
    ''' </summary>
    Private Sub OnFocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs)
        Try
            If e.FocusedColumn.Name = "MdnCode" Then
                System.Windows.Forms.SendKeys.Send("")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Marks the form as changed. OnCellValueChanged22 and OnCellValueChanged3 do exactly the same,
    ''' so every view wired to any of them sets the one shared _hasChanges flag.
    ''' </summary>
    Private Sub OnCellValueChanged2(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        _hasChanges = True
    End Sub

    Private Sub OnCellValueChanged22(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        _hasChanges = True
    End Sub

    Private Sub OnCellValueChanged3(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        _hasChanges = True
    End Sub

    ''' <summary>
    ''' Validates type, then category, then the products field. Each failure shows a message,
    ''' focuses the offending control and returns before any database work. Only then does it count
    ''' matches, call SaveRecord and run the after-save flow.
    ''' </summary>
    Private Sub OnSaveClick3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ChoiceBox05.SelectedIndex = -1 Then
            MsgBox("Silahkan pilih salah satu Type !", MsgBoxStyle.Information)
            ChoiceBox05.Focus()
            Return
        End If
        If ChoiceBox04.SelectedIndex = -1 Then
            MsgBox("Silahkan pilih salah satu Category !", MsgBoxStyle.Information)
            ChoiceBox04.Focus()
            Return
        End If
        ' Val gives 0 for "", for non-numeric text and for "0", so all three block the save.
        If Val(InputBox28.Text) = 0 Then
            MsgBox("Data Products belum diisi !", MsgBoxStyle.Information)
            InputBox28.Focus()
            Return
        End If

        Dim statz As String = ""
        ' Extra filter: yo.modul must equal the period start and yo.Keterangan must contain the
        ' period end, both formatted with SqlDateFormat.
        statz = " AND yo.modul='" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "' AND ( yo.Keterangan LIKE '%" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "%')"

        Dim jjg As Integer = 0

        ' Counts rows whose BrgName equals _codeLength within that period, excluding rows whose
        ' productsId equals AppSettings.BranchNo. The count is passed to SaveRecord as jjg.
        _sqlText = "SELECT count(*) AS AdaData FROM products_product WHERE  BrgName='" & _codeLength & "' " & statz & " AND  productsId !=" & AppSettings.BranchNo
        jjg = CInt(DbHelper.byob(_sqlText))

        ' Arguments in order: the code value, type id, category id, match count, record id (0 if
        ' the label is not numeric) and the picker date formatted with DbDateFormat.
        SaveRecord(_codeLength, CInt(ChoiceBox05.SelectedValue), CInt(ChoiceBox04.SelectedValue), jjg, CInt(Val(RecordIdLabel.Text)), Format(DatePicker11.Value, AppSettings.DbDateFormat))

        MsgBox("Tambah Barang Sukses ", MsgBoxStyle.Information)
        ' Only when the chosen type equals AppSettings.bwjv and bwju is "e" or "E" (UCase makes
        ' the test case-insensitive). It clears bvyo and then opens cisj modally.
        If ChoiceBox05.SelectedValue = AppSettings.bwjv AndAlso UCase(AppSettings.bwju) = "E" Then
            AppSettings.bvyo = ""
            My.Forms.cisj.ShowDialog()
        End If

        ' Both inputs are cleared before branching, so every path below starts with empty fields.
        InputBox28.Clear()
        InputBox27.Clear()
        ' When bwjt is "E", Yes reloads the report and the details and keeps working on the same
        ' record. No, and any other bwjt value, reload the report, reset the fields and move focus
        ' to NewButton. Every path calls RunReport with DefaultFilter and the current record id.
        If UCase(AppSettings.bwjt) = "E" Then
            If MsgBox("Maintain another one?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                RunReport(AppSettings.DefaultFilter, CInt(Val(RecordIdLabel.Text)))
                LoadRecordDetails()
                InputBox28.Focus()
            Else
                RunReport(AppSettings.DefaultFilter, CInt(Val(RecordIdLabel.Text)))
                ResetFields()
                NewButton.Focus()
            End If
        Else
            RunReport(AppSettings.DefaultFilter, CInt(Val(RecordIdLabel.Text)))
            ResetFields()
            NewButton.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When IsDuplicateRecord returns True it shows a critical message and focuses InputBox17.
    ''' e.Cancel is left unchanged, so this handler does not itself stop the close.
    ''' </summary>
    Private Sub OnFormClosing3(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If IsDuplicateRecord() Then
            MsgBox("Detail on edit Products not complete", MsgBoxStyle.Critical)
            InputBox17.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the record id is above 0. It sets AppSettings.bvys to "57" before ShowDialog,
    ''' so the value is already in place when cisy opens.
    ''' </summary>
    Private Sub OnShowFilterDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(RecordIdLabel.Text) > 0 Then
            ' Integer division is not used here. For example, X = 301 gives 150.5, which converts
            ' to 150 under banker's rounding, so pointX is 550.
            Dim pointX As Integer = (MyBase.Location.X / 2) + 400
            Dim pointY As Integer = (MyBase.Location.Y / 2) + 120
            Dim positifPoint As New Point(pointX, pointY)
            AppSettings.bvys = "57"
            My.Forms.cisy.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the filter dialog, but it sets AppSettings.bvyv to "5A" and opens cisx.
    ''' </summary>
    Private Sub OnShowSortDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(RecordIdLabel.Text) > 0 Then
            Dim pointX As Integer = (MyBase.Location.X / 2) + 400
            Dim pointY As Integer = (MyBase.Location.Y / 2) + 120
            Dim positifPoint As New Point(pointX, pointY)
            AppSettings.bvyv = "5A"
            My.Forms.cisx.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same guard again; it sets AppSettings.currentMode to "54" and opens cisw.
    ''' </summary>
    Private Sub OnShowExportDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(RecordIdLabel.Text) > 0 Then
            Dim pointX As Integer = (MyBase.Location.X / 2) + 400
            Dim pointY As Integer = (MyBase.Location.Y / 2) + 120
            Dim positifPoint As New Point(pointX, pointY)
            AppSettings.currentMode = "54"
            My.Forms.cisw.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' F5 refresh. Select Case True runs the first case whose sender matches: ChoiceBox03 reloads
    ''' districts and ChoiceBox04 reloads cities with an empty argument. ChoiceBox05 matches an
    ''' empty case, so F5 there does nothing.
    ''' </summary>
    Private Sub OnRefreshKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            Select Case True
                Case sender Is ChoiceBox03
                    LoadDistricts()
                Case sender Is ChoiceBox05
                Case sender Is ChoiceBox04
                    LoadCities("")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Any button on the editor triggers this, since it has no button-index check unlike the
    ''' handlers below. It sets bvyx to "53" and shows cisd.
    ''' </summary>
    Private Sub OnSearchButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        AppSettings.bvyx = "53"
        My.Forms.cisd.ShowDialog()
    End Sub

    ''' <summary>
    ''' Button 1 only. It closes LabelSetB first, then sets add mode, AddCaller "1" and the
    ''' prefilled text and focus before showing it modally. Each of these dialog handlers uses its
    ''' own AddCaller value, 1 to 6.
    ''' </summary>
    Private Sub OnAddFirstButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetB.Close()
            AppSettings.StartInAddMode = True
            AppSettings.AddCaller = "1"
            My.Forms.LabelSetB.bnwx.Text = _primaryFilter
            My.Forms.LabelSetB.ActiveControl = My.Forms.LabelSetB.bnwy
            My.Forms.LabelSetB.ShowDialog()

            ' The lookup is reloaded only after ShowDialog returns, so it reflects the database at
            ' that point. Its selection then comes from the MASTER row for the current BranchNo.
            InitLookUpFull(PrimaryLookup, "SELECT tipe from groups_user where fullname='Administrator'", "tipe")
            _sqlText = "SELECT modul from groups_user where type='MASTER'" & _
            " AND GroupId=" & AppSettings.BranchNo
            PrimaryLookup.EditValue = DbHelper.byob(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Button 2 opens cirn with AddCaller "2" and _codeFilter, then refreshes SelectionLookup06.
    ''' </summary>
    Private Sub OnAddSecondButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 2 Then
            My.Forms.cirn.Close()
            AppSettings.StartInAddMode = True
            AppSettings.AddCaller = "2"
            My.Forms.cirn.ajmy.Text = _codeFilter
            My.Forms.cirn.ActiveControl = My.Forms.cirn.ajmi
            My.Forms.cirn.ShowDialog()
            InitLookUpOptional(SelectionLookup06, "" & AppSettings.BranchNo & "", "")
            _sqlText = "SELECT modul from groups_user where type='PRODUK-SC'" & _
            " AND GroupId=" & AppSettings.BranchNo
            SelectionLookup06.EditValue = DbHelper.byob(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Also uses button 2 and cirn, but with AddCaller "4" and _certificateNumber, then refreshes
    ''' ColorLookup. StartInAddMode is still set to True.
    ''' </summary>
    Private Sub OnEditSecondButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 2 Then
            My.Forms.cirn.Close()
            AppSettings.StartInAddMode = True
            AppSettings.AddCaller = "4"
            My.Forms.cirn.ajmy.Text = _certificateNumber
            My.Forms.cirn.ActiveControl = My.Forms.cirn.ajmi
            My.Forms.cirn.ShowDialog()
            InitLookUpOptional(ColorLookup, "" & AppSettings.BranchNo & "", "")
            _sqlText = "SELECT modul from groups_user where type='PRODUK-SC'" & _
            " AND GroupId=" & AppSettings.BranchNo
            ColorLookup.EditValue = DbHelper.byob(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Button 1 opens LabelSetD with AddCaller "3" and _noteFilter, then refreshes NoteLookup
    ''' through InitLookUpBasic.
    ''' </summary>
    Private Sub OnEditFirstButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetD.Close()
            AppSettings.StartInAddMode = True
            AppSettings.AddCaller = "3"
            My.Forms.LabelSetD.arjy.Text = _noteFilter
            My.Forms.LabelSetD.ActiveControl = My.Forms.LabelSetD.arji
            My.Forms.LabelSetD.ShowDialog()
            InitLookUpBasic(NoteLookup, "" & AppSettings.BranchNo & "", "")
            _sqlText = "SELECT modul from groups_user where type='PRODUK-SC'" & _
            " AND GroupId=" & AppSettings.BranchNo
            NoteLookup.EditValue = DbHelper.byob(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Button 1 reopens cirn with AddCaller "5" and _categoryFilter, then refreshes CategoryLookUp.
    ''' </summary>
    Private Sub OnEditThirdButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.cirn.Close()
            AppSettings.StartInAddMode = True
            AppSettings.AddCaller = "5"
            My.Forms.cirn.ajmy.Text = _categoryFilter
            My.Forms.cirn.ActiveControl = My.Forms.cirn.ajmi
            My.Forms.cirn.ShowDialog()
            InitLookUpOptional(CategoryLookUp, "" & AppSettings.BranchNo & "", "")
            _sqlText = "SELECT modul from groups_user where type='PRODUK-SC'" & _
            " AND GroupId=" & AppSettings.BranchNo
            CategoryLookUp.EditValue = DbHelper.byob(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Button 1 opens LabelSetC with AddCaller "6" and _billingCode. AccountLookup is then reloaded
    ''' with administrator full names in ascending order.
    ''' </summary>
    Private Sub OnDeleteButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetC.Close()
            AppSettings.StartInAddMode = True
            AppSettings.AddCaller = "6"
            My.Forms.LabelSetC.blrt.Text = _billingCode
            My.Forms.LabelSetC.ActiveControl = My.Forms.LabelSetC.blrd
            My.Forms.LabelSetC.ShowDialog()
            ' The column name "Fullname" is passed as written, differing only in case from the
            ' query's FullName.
            InitLookUpOptional(AccountLookup, "SELECT FullName FROM groups_user WHERE tipe='Administrator' ORDER BY fullname ASC", "Fullname")
            _sqlText = "" & AppSettings.BranchNo
            AccountLookup.EditValue = DbHelper.byob(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected and its MdnCode equals the record id. A result of
    ''' 0 asks for confirmation, then sets bwld True and bvyy "27" and opens ciut. A result of 1 or
    ''' more shows a message instead.
    ''' </summary>
    Private Sub OnApproveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount = 1 AndAlso MainGridView.GetFocusedRowCellValue("MdnCode") = Val(RecordIdLabel.Text) Then
            _sqlText = "SELECT * FROM JurnalUmum WHERE JurnalUmumId =" & Val(RecordIdLabel.Text)
            Dim result As Object = DbHelper.byob(_sqlText)
            If result = 0 Then
                If MsgBox("Hapus Akun  ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    AppSettings.bwld = True
                    AppSettings.bvyy = "27"
                    My.Forms.ciut.ShowDialog()
                End If
            ElseIf result >= 1 Then
                MsgBox("Data tidak dapat diDELETE", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike approve and reject, there is no selection check. Posting continues only if the first
    ''' result is 0 and the second is exactly 1. The third result, postCount, goes into the
    ''' confirmation prompt and the executed statement.
    ''' </summary>
    Private Sub OnPostClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _sqlText = "" & Val(RecordIdLabel.Text)
        Dim result As Object = DbHelper.byob(_sqlText)
        If result = 0 Then
            _sqlText = "" & PrimaryLookup.EditValue & ""
            If DbHelper.byob(_sqlText) = 1 Then
                _sqlText = "" & PrimaryLookup.EditValue & ""
                Dim postCount As Integer = CInt(DbHelper.byob(_sqlText))
                If MsgBox("" & postCount & "", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _sqlText = "" & postCount & "" & Val(RecordIdLabel.Text)
                    DbHelper.ExecuteNonQuery(_sqlText)
                End If
            End If
        ElseIf result > 0 Then
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same selection guard as approve. A result of 0 only shows a message. Above 0, bwld is set
    ''' False in both branches: a non-null focused cell requires confirmation and uses bvyy "1",
    ''' while a null cell opens ciut directly with "53".
    ''' </summary>
    Private Sub OnRejectClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount = 1 AndAlso MainGridView.GetFocusedRowCellValue("MdnCode") = Val(RecordIdLabel.Text) Then
            _sqlText = "" & Val(RecordIdLabel.Text)
            Dim result As Object = DbHelper.byob(_sqlText)
            If result = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            ElseIf result > 0 Then
                If Not IsDBNull(MainGridView.GetFocusedRowCellValue("")) Then
                    MsgBox("", MsgBoxStyle.Information)
                    If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        AppSettings.bwld = False
                        AppSettings.bvyy = "1"
                        My.Forms.ciut.ShowDialog()
                    End If
                Else
                    AppSettings.bwld = False
                    AppSettings.bvyy = "53"
                    My.Forms.ciut.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' BeginInvoke queues ShowPopupForActiveEditor on the grid's UI thread, so it runs after the
    ''' current event has finished.
    ''' </summary>
    Private Sub OnDelayedRefresh(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim popup As New ActiveEditorPopup()
        popup.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        popup.GridView.GridControl.BeginInvoke(New MethodInvoker(AddressOf popup.ShowPopupForActiveEditor))
    End Sub

    ''' <summary>
    ''' Row indicators show 1-based numbers, so row handle 0 displays "1".
    ''' </summary>
    Private Sub OnRowIndicatorCustomDraw(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs)
        If e.Info.IsRowIndicator Then
            e.Info.DisplayText = CStr(e.RowHandle + 1)
        End If
    End Sub

    ''' <summary>
    ''' Single quotes in SelectionLookup11's text are doubled, so "a'b" becomes "a''b" inside the
    ''' SQL literal. The handler never sets e.Cancel; it only refreshes CodePrefixBox.
    ''' </summary>
    Private Sub RefreshNotesText(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        _sqlText = "" & Trim(SelectionLookup11.Text).Replace("'", "''") & "" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "" & AppSettings.BranchNo
        CodePrefixBox.Text = DbHelper.byob(_sqlText)
    End Sub
End Class
