' Handles the detail-line grid of a transaction entry form: selecting a row loads it and switches
' the toolbar buttons, editing quantity or price cells recomputes line amounts and form totals,
' and certain columns open a modal lookup. It also deletes the header record or single lines
' against t_trn and t_trn_detail, and prints documents chosen from the register view. Every SQL
' statement is built into the shared _commandText field and run through _dataGateway, so each
' handler overwrites that field before using it. AppSettings values such as LookupOperation,
' ClickChar and OpenMode are set immediately before the matching dialog is shown.
Imports System.ComponentModel

Partial Public Class EntryForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enabled by each row-load handler below, while Button9 is disabled; Button9 also takes focus
    ''' when Escape is pressed outside RETURN mode.
    ''' </summary>
    Friend Button6 As System.Windows.Forms.Button
    Friend Button9 As System.Windows.Forms.Button

    ''' <summary>
    ''' Prints only when exactly one grid row is selected and its code matches the numeric value of
    ''' CurrentIdLabel. Every report call passes that id together with a key read from one of the
    ''' first four register rows.
    ''' </summary>
    Private Sub PrintSelected(sender As Object, e As EventArgs)
        If _gridView.SelectedRowsCount <> 1 Then Exit Sub
        ' Val turns the label text into a number, so a label such as "15abc" compares as 15 and a
        ' blank label compares as 0.
        If _gridView.GetFocusedRowCellValue("code") = Val(CurrentIdLabel.Text) Then
            Dim ds As DataSet = New DataSet()
            _commandText = "select * from v_register where doc_type=5"
            _dataGateway.FillDataSet(_commandText, ds)
            ' This reads rows 0 to 3 of the register result, so v_register must return at least
            ' four rows for doc_type 5. The default answer "1" selects document 1.
            Dim choice As String = InputBox(CStr("Document 1: " & ds.Tables(0).Rows(0)("code") & vbCrLf & "Document 2: " & ds.Tables(0).Rows(1)("doc_no") & vbCrLf & "Document 3: " & ds.Tables(0).Rows(2)("doc_date") & vbCrLf & "Document 4: " & ds.Tables(0).Rows(3)("musrif_code") & vbCrLf & "All documents"), "Print", CStr(1), -1, -1)
            ' The typed answer picks one register row. The "All documents" case runs four reports
            ' in row order 0 to 3.
            Select Case choice
                Case "L", "1"
                    CallReportWithTrnkey(CInt(Val(CurrentIdLabel.Text)), False, False, AppSettings.ReportOpenMode, CStr(ds.Tables(0).Rows(0)("code")), True)
                Case "LopnsorajoviLei8ioro lhopoPitoji ", "2"
                    CallReportWithTrnkey(CInt(Val(CurrentIdLabel.Text)), False, False, AppSettings.ReportOpenMode, CStr(ds.Tables(0).Rows(1)("code")), True)
                Case "A4", "3"
                    CallReportWithTrnkey(CInt(Val(CurrentIdLabel.Text)), False, False, AppSettings.ReportOpenMode, CStr(ds.Tables(0).Rows(2)("trn_key")), True)
                Case "Pvoucher", "4"
                    CallReportWithTrnkey(CInt(Val(CurrentIdLabel.Text)), False, False, AppSettings.ReportOpenMode, CStr(ds.Tables(0).Rows(3)("doc_no")), True)
                Case "All", "All documents"
                    CallReportWithTrnkey(CInt(Val(CurrentIdLabel.Text)), False, False, AppSettings.ReportOpenMode, CStr(ds.Tables(0).Rows(0)("trn_key")), True)
                    CallReportWithTrnkey(CInt(Val(CurrentIdLabel.Text)), False, False, AppSettings.ReportOpenMode, CStr(ds.Tables(0).Rows(1)("musrif_code")), True)
                    CallReportWithTrnkey(CInt(Val(CurrentIdLabel.Text)), False, False, AppSettings.ReportOpenMode, CStr(ds.Tables(0).Rows(2)("trn_key")), True)
                    CallReportWithTrnkey(CInt(Val(CurrentIdLabel.Text)), False, False, AppSettings.ReportOpenMode, CStr(ds.Tables(0).Rows(3)("musrif_code")), True)
                ' Any other answer, including the empty string returned on Cancel, prints
                ' nothing.
                Case Else
                    MsgBox("document is not register ! Please Select document. ", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("Your Data Not Found !", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnEmptyValidating(sender As Object, e As CancelEventArgs)
    End Sub

    Private Sub ValidateStock(sender As Object, e As CancelEventArgs)
        ' VB's And does not short-circuit, so all three conditions are evaluated. The lookup runs
        ' only for a positive Label16 value, a non-blank TextBox10 and _editMode 1.
        If Val(Me.Label16.Text) > 0 And Trim(Me.TextBox10.Text) <> "" And _editMode = 1 Then
            ' Single quotes in TextBox10 are doubled so the text stays inside one SQL string
            ' literal; for example O'Neil becomes O''Neil.
            _commandText = "select fsum(" & Val(Me.Label16.Text) & ", '" & Replace(Trim(Me.TextBox10.Text), "'", "''") & "')"
            Me.TextBox2.Text = CStr(_dataGateway.ExecScalar(_commandText))
            ' When the first database function returns zero (or something Val reads as zero),
            ' TextBox2 is overwritten with the result of fksu for the same text.
            If Val(Me.TextBox2.Text) = 0 Then
                _commandText = "select fksu('" & Replace(Trim(Me.TextBox10.Text), "'", "''") & "')"
                Me.TextBox2.Text = CStr(_dataGateway.ExecScalar(_commandText))
            End If
        End If
    End Sub

    Private Sub ValidateEmpty(sender As Object, e As CancelEventArgs)
    End Sub

    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        ' Writes the current grid contents to export.xls, a relative path resolved against the
        ' process working directory.
        _gridView.ExportToXls("export.xls")
    End Sub

    Private Sub OnClearClick(sender As Object, e As EventArgs)
        SaveRecord("", "clear")
    End Sub

    Private Sub OnDeleteClick(sender As Object, e As EventArgs)
        If MsgBox("Delete this record?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The header is deleted only when no t_trn_detail rows point at it. Otherwise the user
            ' is told the record is in use and the form is reset without deleting anything.
            _commandText = "select count(*) from t_trn_detail where trn_id=" & Val(CurrentIdLabel.Text)
            If _dataGateway.ExecScalar(_commandText) = 0 Then
                _commandText = "delete from t_trn where id=" & Val(CurrentIdLabel.Text)
                _dataGateway.ExecuteSQL(_commandText)
                ' After a successful delete, SaveRecord receives the default filter before the
                ' reset. This is the same call shape OnClearClick uses with "clear".
                SaveRecord(AppSettings.DefaultFilter, "")
                ResetForm()
                Exit Sub
            End If
            MsgBox("This record is in use and cannot be deleted.", MsgBoxStyle.Information)
            ResetForm()
        End If
    End Sub

    Private Sub OnGridChanged(sender As Object, e As EventArgs)
        ' Rows are loaded only while something is selected. The button pattern is shared with
        ' OnResetClick and OnGridKeyUp: BtnNew, Button6 and _deleteButton on, Button9 and
        ' BtnDelete off.
        If _gridView.GetSelectedRows().Length <> 0 Then
            LoadFocusedRow()
            BtnNew.Enabled = True
            Button6.Enabled = True
            _deleteButton.Enabled = True
            Button9.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike the grid handlers, this loads the focused row and switches the buttons without
    ''' checking the selection. The "edit" right is checked only after that, so a user without the
    ''' right still sees the row and the button changes, but SetBrowseMode is skipped.
    ''' </summary>
    Private Sub OnResetClick(sender As Object, e As EventArgs)
        LoadFocusedRow()
        BtnNew.Enabled = True
        Button6.Enabled = True
        _deleteButton.Enabled = True
        Button9.Enabled = False
        BtnDelete.Enabled = False
        If Not AppSettings.HasRight("edit") Then
            MsgBox("You do not have permission for this operation!", MsgBoxStyle.Information)
            Exit Sub
        End If
        SetBrowseMode()
    End Sub

    Private Sub OnGridKeyUp(sender As Object, e As KeyEventArgs)
        If _gridView.GetSelectedRows().Length <> 0 Then
            LoadFocusedRow()
            BtnNew.Enabled = True
            Button6.Enabled = True
            _deleteButton.Enabled = True
            Button9.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    Private Sub OnCellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' CurrentCell must be set. Only the name_kode and namekod columns open the lookup, each
        ' with its own LookupOperation value; other columns do nothing.
        Dim columnName As String = DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name
        Select Case columnName
            Case "name_kode"
                AppSettings.LookupOperation = "Art"
                My.Forms.LookupForm.ShowDialog()
            Case "namekod"
                AppSettings.LookupOperation = "Art_G"
                My.Forms.LookupForm.ShowDialog()
        End Select
    End Sub

    Private Sub OnKeyPressFilter(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' And binds tighter than Or in VB, so the test accepts exactly the ASCII ranges A-Z
        ' (65-90), a-z (97-122) and 0-9 (48-57). Any other key, such as a space (32), leaves
        ' without opening a lookup.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            ' The typed character is stored before the dialog opens, so it is already in
            ' AppSettings when LookupForm is shown.
            AppSettings.ClickChar = CStr(e.KeyChar)
            Dim columnName As String = DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name

            Select Case columnName
                Case "name_kode"
                    AppSettings.LookupOperation = "Art"
                    My.Forms.LookupForm.ShowDialog()
                Case "namekod"
                    AppSettings.LookupOperation = "Art_G"
                    My.Forms.LookupForm.ShowDialog()
            End Select
        Else
            Exit Sub
        End If
    End Sub

    Private Sub OnGridKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                If MsgBox("Delete the selected row?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' A line whose id is 0 exists only in the grid, so it is removed locally
                    ' without SQL. A saved line is deleted by id from t_trn_detail and then the
                    ' form is reset.
                    If Val(DataGridView1.CurrentRow.Cells("id").Value) = 0 Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentCell.RowIndex)
                        Exit Sub
                    End If

                    _commandText = "delete from t_trn_detail where id=" & Val(DataGridView1.CurrentRow.Cells("id").Value)
                    _dataGateway.ExecuteSQL(_commandText)
                    ResetForm()
                End If
                Exit Sub

            ' F1 opens the same column-dependent lookup as a cell click or a typed letter.
            Case Keys.F1
                Dim columnName As String = DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name

                Select Case columnName
                    Case "name_kode"
                        AppSettings.LookupOperation = "Art"
                        My.Forms.LookupForm.ShowDialog()
                    Case "namekod"
                        AppSettings.LookupOperation = "Art_G"
                        My.Forms.LookupForm.ShowDialog()
                End Select

            ' Case e.KeyCode always matches, so every key other than Delete and F1 reaches this
            ' branch, where only Escape and Enter do anything.
            Case e.KeyCode
                If e.KeyCode = Keys.Escape Then
                    If Me.ComboBox1.Text = "RETURN" Then
                        Me.TextBox23.Focus()
                    Else
                        Me.Button9.Focus()
                    End If
                End If
                If e.KeyCode = Keys.Enter Then
                    ' Enter is suppressed and replaced by a Tab, so focus moves on instead of the
                    ' grid going down a row.
                    e.SuppressKeyPress = True
                    SendKeys.Send("{tab}")
                End If
        End Select
    End Sub

    Private Sub OnCellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
        ' The column comes from e, so values this handler writes into other cells are dispatched
        ' by the column that changed.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim columnName As String = DataGridView1.Columns(e.ColumnIndex).Name
        Select Case columnName
            Case "namekod"
                DataGridView1.CurrentRow.Cells("name").Value = DataGridView1.CurrentRow.Cells("namekod").Value
                DataGridView1.CurrentRow.Cells("umumiy_raqam").Value = DataGridView1.CurrentRow.Cells("namekod").Value

            Case "name"
                DataGridView1.CurrentRow.Cells("umumiy_raqam").Value = DataGridView1.CurrentRow.Cells("narxi").Value

            Case "umumiy_raqam", "asllaqam", "narxi", "qbosh"
                ' Which price pair is used depends on whether sotish_narxi equals narxi. When they
                ' are equal, narxi 2, umumiy_raqam 3 and asllaqam 5 give summa 6 and sotishsumma
                ' 10, formatted with AppSettings.DecimalPlace.
                If DataGridView1.CurrentRow.Cells("sotish_narxi").Value <> DataGridView1.CurrentRow.Cells("narxi").Value Then
                    ' The comparison is late-bound on raw cell values, so the outcome depends on
                    ' the runtime types in qbosh and name.
                    If DataGridView1.CurrentRow.Cells("qbosh").Value > DataGridView1.CurrentRow.Cells("name").Value Then
                        DataGridView1.CurrentRow.Cells("summa").Value = Format(Val(DataGridView1.CurrentRow.Cells("name").Value) * Val(DataGridView1.CurrentRow.Cells("narxi").Value), AppSettings.DecimalPlace)
                        DataGridView1.CurrentRow.Cells("sotishsumma").Value = Format(Val(DataGridView1.CurrentRow.Cells("sotish_narxi").Value) * Val(DataGridView1.CurrentRow.Cells("asllaqam").Value), AppSettings.DecimalPlace)
                    Else
                        DataGridView1.CurrentRow.Cells("summa").Value = Format(Val(DataGridView1.CurrentRow.Cells("sotish_narxi").Value) * Val(DataGridView1.CurrentRow.Cells("umumiy_raqam").Value), AppSettings.DecimalPlace)
                        DataGridView1.CurrentRow.Cells("sotishsumma").Value = Format(Val(DataGridView1.CurrentRow.Cells("sotish_narxi").Value) * Val(DataGridView1.CurrentRow.Cells("asllaqam").Value), AppSettings.DecimalPlace)
                    End If
                Else
                    DataGridView1.CurrentRow.Cells("summa").Value = Format(Val(DataGridView1.CurrentRow.Cells("narxi").Value) * Val(DataGridView1.CurrentRow.Cells("umumiy_raqam").Value), AppSettings.DecimalPlace)
                    DataGridView1.CurrentRow.Cells("sotishsumma").Value = Format(Val(DataGridView1.CurrentRow.Cells("narxi").Value) * Val(DataGridView1.CurrentRow.Cells("asllaqam").Value), AppSettings.DecimalPlace)
                End If
                ' BuildSummary runs before BuildTotal after every amount change in the listed
                ' columns.
                Call BuildSummary()
                Call BuildTotal()
        End Select
    End Sub

    Private Sub ValidateRows(sender As Object, e As CancelEventArgs)
        If UCase(AppSettings.PriceOption) = "FBU1" Then
            If Val(Me.Label16.Text) > 0 And Trim(Me.TextBox10.Text) <> "" And _editMode = 1 Then
                _commandText = "select fbu1(" & Val(Me.Label16.Text) & ",'" & Replace(Trim(Me.TextBox10.Text), "'", "''") & "')"
                ' These results always go into the first grid row (index 0), whichever row is
                ' current, so the grid needs at least one row.
                Me.DataGridView1.Rows(0).Cells("narxi").Value = _dataGateway.ExecScalar(_commandText)
                If Val(Me.TextBox2.Text) = 0 Then
                    _commandText = "select fksu('" & Replace(Trim(Me.TextBox10.Text), "'", "''") & "')"
                    Me.DataGridView1.Rows(0).Cells("umumiy_raqam").Value = _dataGateway.ExecScalar(_commandText)
                End If
            End If
        End If
        ' Each of the three options is checked on its own, so more than one database function can
        ' run. A later result overwrites an earlier one in the same cell; for example FBU2
        ' replaces the narxi set under FBU1.
        If UCase(AppSettings.SumOption) = "FBU" Then
            _commandText = "select fbu(" & Val(Me.Label23.Text) & ",'" & Replace(Trim(Me.TextBox6.Text), "'", "''") & "','" & Replace(Trim(Me.TextBox10.Text), "'", "''") & "')"
            Me.DataGridView1.Rows(0).Cells("summa").Value = _dataGateway.ExecScalar(_commandText)
        End If
        If UCase(AppSettings.CostOption) = "FBU2" Then
            _commandText = "select fbu2(" & Val(Me.Label16.Text) & ",'" & Replace(Trim(Me.TextBox6.Text), "'", "''") & "','" & Replace(Trim(Me.TextBox10.Text), "'", "''") & "')"
            Me.DataGridView1.Rows(0).Cells("narxi").Value = _dataGateway.ExecScalar(_commandText)
        End If
    End Sub

    Private Sub OnShown(sender As Object, e As EventArgs)
        ' sender is late-bound and must expose KeyPreview. SelectedIndex and Items are used only
        ' when sender is a ComboBox.
        sender.KeyPreview = True
        ' An empty ComboBox keeps SelectedIndex -1, because the Count check stops the assignment.
        If TypeOf sender Is ComboBox AndAlso sender.SelectedIndex = -1 AndAlso sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    Private Sub RecalcTotals(sender As Object, e As CancelEventArgs)
        Dim sum, sum1 As Double
        Dim i As Integer
        sum1 = 0
        sum = 0
        ' Cell values are added late-bound, so each summa and sotishsumma cell must convert to
        ' Double.
        For i = 0 To Me.DataGridView1.Rows.Count - 1 Step 1
            sum = sum + Me.DataGridView1.Rows(i).Cells("summa").Value
            sum1 = sum1 + Me.DataGridView1.Rows(i).Cells("sotishsumma").Value
        Next
        ' Example: summa cells 10.5 and 4 give TextBox20 "14.5". TextBox2 then becomes 14.5 plus
        ' the numeric values of TextBox23, TextBox22 and TextBox21, and StatusBox shows the
        ' sotishsumma total in the same number format.
        Me.TextBox20.Text = CStr(Val(sum))
        Me.TextBox2.Text = Format(Val(Me.TextBox20.Text) + Val(Me.TextBox23.Text) + Val(Me.TextBox22.Text) + Val(Me.TextBox21.Text), AppSettings.DecimalPlace)
        Me.StatusBox.Text = Format(Val(sum1), AppSettings.DecimalPlace)
    End Sub

    Private Sub OnLookUpLoad(sender As Object, e As EventArgs)
        LookUpCustomer.ShowPopup()
    End Sub

    Private Sub OnLookUpKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub OnRefreshKey(sender As Object, e As KeyEventArgs)
        If (e.KeyCode = Keys.F5) Then
            ' F5 rebinds the customer lookup to t_sana rows for the current session, with code
            ' cast to an 11-character string and NOMI as the display column, and then reopens the
            ' popup.
            Call BindLookUp(Me.LookUpCustomer,
             "select cast(code as char(11)) as [code], nomi from t_sana where ses_id=" & AppSettings.SessionId & vbCrLf & "  and tb_optionname='t_sana'", "NOMI")
            LookUpCustomer.ShowPopup()
        End If
    End Sub

    Private Sub OnOpenGridMenu(sender As Object, e As EventArgs)
        AppSettings.WinAction(_gridView, "Vx_G", Me)
    End Sub

    Private Sub OnBackClick(sender As Object, e As EventArgs)
        ' OpenMode is assigned before ShowDialog so the value is already set when the modal browse
        ' form opens.
        AppSettings.OpenMode = "Trn_Vx"
        My.Forms.BrowseForm.ShowDialog()
    End Sub

    Private Sub OnLoadDefaults(sender As Object, e As CancelEventArgs)
        ' Only the IN and OUT document types copy defaults. Any other type leaves Label16 and
        ' NameBox unchanged.
        Select Case AppSettings.DocumentType
            Case "IN"
                Me.Label16.Text = Me.Label13.Text
                Me.NameBox.Text = Me.DescriptionBox.Text
                ' TabStop is turned off so tabbing skips NameBox once it is filled from another
                ' control.
                Me.NameBox.TabStop = False
            Case "OUT"
                Me.Label16.Text = Me.Label4.Text
                Me.NameBox.Text = Me.ItemCodeBox.Text
                Me.NameBox.TabStop = False
        End Select
    End Sub
End Class
