' Event handlers for a record-entry form that loads rows into GridOne, checks an entered quantity
' against the grid totals, and opens lookup and master-data forms. Most handlers branch on
' ModeCombo.Text to choose which query to run, which labels to show, or which title to put in
' AppSettings before opening List_Data_Master. The field Q holds the last built query text;
' SaveEntries and ConfirmPostedEntry each overwrite it before passing it to _database. Add, edit
' and delete actions are gated on AppSettings permission checks. The save path checks its inputs
' one by one, focusing the first bad control and stopping there.
Partial Public Class RecordEntryForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared query buffer, overwritten on every SaveEntries or ConfirmPostedEntry run, so it holds
    ''' only the most recent query.
    ''' </summary>
    Dim Q As String

    ''' <summary>
    ''' Shadows hides the inherited Form.CancelButton property, so CancelButton inside this class
    ''' means this Button field and not the form's Escape-key button.
    ''' </summary>
    Friend Shadows CancelButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Hidden until OnBeginEditClick has loaded the grid, and then made visible together with
    ''' Txt_Keterangan.
    ''' </summary>
    Friend Lbl_Total_Pembayaran_Pengembalian As System.Windows.Forms.Label
    ''' <summary>
    ''' SaveEntries reads this text even while the box is hidden; any non-empty text becomes a
    ''' numeric filter through Val.
    ''' </summary>
    Friend Txt_Keterangan As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reloads GridOne from the database for the current ModeCombo and StatusCombo pair. If no case
    ''' matches, nothing is cleared or queried, but the focus step at the end still runs on the
    ''' existing rows.
    ''' </summary>
    Public Sub SaveEntries()
        Select Case ModeCombo.Text
            Case "", "", ""
                Select Case StatusCombo.Text
                    Case ""
                        ' The grid and the dataset are cleared first so that the row appended for
                        ' record i is also grid row i; stale rows would shift the indexes.
                        GridOne.Rows.Clear()
                        Dim i As Integer = 0
                        _resultSet.Clear()
                        Dim filter As String = ""
                        If Txt_Keterangan.Text <> "" Then
                            ' Val keeps only the leading number, so "12abc" gives 12 and "abc"
                            ' gives 0; free text never reaches the query as text.
                            filter = filter & "" & Val(Txt_Keterangan.Text)
                        End If
                        Q = "" & Val(DateLabel.Text) & "" & filter & ""
                        ' Rows are added and then addressed by the same index i, which holds only
                        ' because GridOne was emptied above. This branch copies twelve columns per
                        ' row.
                        _database.FillDataSet(Q, _resultSet)
                        i = 0
                        For i = 0 To _resultSet.Tables(0).Rows.Count - 1
                            GridOne.Rows.Add()
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                        Next
                    Case ""
                        GridOne.Rows.Clear()
                        Dim i As Integer = 0
                        _resultSet.Clear()
                        Dim filter As String = ""
                        If Txt_Keterangan.Text <> "" Then
                            filter = filter & "" & Val(Txt_Keterangan.Text) & ""
                        End If
                        Q = "" & Val(DateLabel.Text) & "" & filter & ""
                        _database.FillDataSet(Q, _resultSet)
                        i = 0
                        ' This branch copies nine columns per row, fewer than the other branches,
                        ' so the remaining grid columns stay empty.
                        For i = 0 To _resultSet.Tables(0).Rows.Count - 1
                            GridOne.Rows.Add()
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                        Next
                End Select
            Case "Supplier", "", ""
                Select Case StatusCombo.Text
                    Case ""
                        GridOne.Rows.Clear()
                        Dim i As Integer = 0
                        _resultSet.Clear()
                        Dim filter As String = ""
                        If Txt_Keterangan.Text <> "" Then
                            filter = filter & "" & Val(Txt_Keterangan.Text)
                        End If
                        Q = "" & Val(DateLabel.Text) & "" & filter & ""
                        _database.FillDataSet(Q, _resultSet)
                        i = 0
                        For i = 0 To _resultSet.Tables(0).Rows.Count - 1
                            GridOne.Rows.Add()
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _resultSet.Tables(0).Rows(i)("")
                        Next
                    Case "", ""
                        GridOne.Rows.Clear()
                        Dim i As Integer = 0
                        ' This branch fills _lookupResults instead of _resultSet. A later reader
                        ' of _resultSet will still see its previous contents here.
                        _lookupResults.Clear()
                        Dim filter As String = ""
                        If Txt_Keterangan.Text <> "" Then
                            filter = filter & "" & Val(Txt_Keterangan.Text)
                        End If
                        Q = "" & Val(DateLabel.Text) & "" & filter & ""
                        _database.FillDataSet(Q, _lookupResults)
                        i = 0
                        ' Eleven columns are copied per row from _lookupResults.
                        For i = 0 To _lookupResults.Tables(0).Rows.Count - 1
                            GridOne.Rows.Add()
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                            GridOne.Rows(i).Cells("").Value = _lookupResults.Tables(0).Rows(i)("")
                        Next
                End Select
        End Select
        ' The first row's cell is selected only when the query returned rows; on an empty result,
        ' focus stays where it was.
        If GridOne.Rows.Count > 0 Then
            GridOne.Focus()
            GridOne.Rows(0).Cells("").Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Runs a direct update only in non-edit mode (_editMode 0), with a positive numeric HintLabel,
    ''' and when the caller passes the date picker itself as sender. Any other sender does nothing,
    ''' even if it is the same kind of control.
    ''' </summary>
    Public Sub ConfirmPostedEntry(sender As System.Object)
        If _editMode = 0 And Val(HintLabel.Text) > 0 AndAlso sender Is _datePicker Then
            ' The picker date is formatted twice with AppSettings.DateFormat. The reference text
            ' is trimmed and region text is inserted with each single quote doubled, so an
            ' embedded quote does not end the SQL string literal. HintLabel goes through Val like
            ' the other numeric parts.
            Q = "" & Format(_datePicker.Value, AppSettings.DateFormat) & "" & Format(_datePicker.Value, AppSettings.DateFormat) & "" & Replace(Trim(_referenceBox.Text), "'", "''") & "" & Replace(RegionCombo.Text, "'", "''") & "" & Val(HintLabel.Text)
            _database.ExecuteQuery(Q)
            MsgBox("", MsgBoxStyle.Information)
            ' After the update, the display is reset and the list is reloaded with the default
            ' filter, so the form shows the changed record.
            ResetDisplay()
            RefreshResults(AppSettings.DefaultFilter)
        End If
    End Sub

    Private Sub ApplyDateDefaults(sender As System.Object, e As System.EventArgs)
        ' MinDate is set before MaxDate. DateTimePicker rejects a MinDate later than the current
        ' MaxDate, so this order assumes the new minimum does not exceed the old maximum.
        _datePicker.MinDate = AppSettings.MinimumDate
        _datePicker.MaxDate = AppSettings.MaximumDate
        LoadLookups()
    End Sub

    Private Sub OnPrintLedgerClick(sender As System.Object, e As System.EventArgs)
        ' The add right is checked before BeginAdd; without it only a message appears and the form
        ' stays unchanged.
        If Not AppSettings.CanAdd("Transaksi/Tambah") Then
            MsgBox("You don't have access to this features !", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginAdd()
    End Sub

    Private Sub OnExportClick(sender As System.Object, e As System.EventArgs)
        ' Needs the edit right; BeginEdit is reached only when CanEdit grants it.
        If Not AppSettings.CanEdit("Transaksi/Simpan") Then
            MsgBox("You don't have access to this features !", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginEdit()
    End Sub

    ''' <summary>
    ''' Checks mode, period, note, quantity and region in turn, then compares the quantity with the
    ''' summed grid amounts before saving. Each failed check focuses its control and ends the
    ''' handler, so later checks run only on earlier success.
    ''' </summary>
    Private Sub OnValidateAndSaveClick(sender As System.Object, e As System.EventArgs)
        If ModeCombo.SelectedIndex = -1 Or ModeCombo.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ModeCombo.Focus()
            Exit Sub
        End If
        If _periodCombo.SelectedIndex = -1 Or _periodCombo.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _periodCombo.Focus()
            Exit Sub
        End If
        If Trim(NoteTextBox.Text) = "" Then
            MsgBox("Nama Supplier to search is empty ! ", MsgBoxStyle.Information)
            NoteTextBox.Focus()
            Exit Sub
        End If
        ' The blank check and the zero check are separate: "abc" is not blank but Val gives 0, so
        ' it fails the second one.
        If Trim(_quantityBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _quantityBox.Focus()
            Exit Sub
        End If
        If Val(_quantityBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            _quantityBox.Focus()
            Exit Sub
        End If
        If RegionCombo.SelectedIndex = -1 Or RegionCombo.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            RegionCombo.Focus()
            Exit Sub
        End If
        ' The selected period value may not equal the number shown in DateLabel; Val("7") = 7
        ' matching a SelectedValue of 7 stops the save.
        If _periodCombo.SelectedValue = Val(DateLabel.Text) Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim total As Double = 0
        ' WarningLabel is cleared before summing, so it only ever shows the difference computed in
        ' this run.
        WarningLabel.Text = ""
        For i As Integer = 0 To GridOne.Rows.Count - 1
            ' CDbl turns an empty (Nothing) cell into 0 but throws on a DBNull or non-numeric cell
            ' value, which would abort the save.
            total += CDbl(GridOne.Rows(i).Cells("").Value)
        Next
        For i As Integer = 0 To GridTwo.Rows.Count - 1
            total += CDbl(GridTwo.Rows(i).Cells("").Value)
        Next
        ' Quantity below the total is rejected outright. For example, quantity 400 against a total
        ' of 420 stops here.
        If Val(_quantityBox.Text) < total Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Quantity above the total needs confirmation. For example, 500 against 420 puts "80" in
        ' WarningLabel and asks Yes/No; any answer but Yes returns to the quantity box. Equal
        ' values pass silently.
        If Val(_quantityBox.Text) > total Then
            WarningLabel.Text = CStr(Val(_quantityBox.Text) - total)
            If MsgBox("" & WarningLabel.Text & "", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                _quantityBox.Focus()
                Exit Sub
            End If
        End If
        ' Edit mode 1 saves the existing record; every other mode value goes through
        ' PushPendingChanges. ResetAfterDelete runs after either path.
        If _editMode = 1 Then
            SaveRecord()
        Else
            PushPendingChanges()
        End If
        ResetAfterDelete()
    End Sub

    Private Sub OnDeleteClick(sender As System.Object, e As System.EventArgs)
        If Not AppSettings.CanDelete("Transaksi/Hapus") Then
            MsgBox("You don't have access to this features !", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Deletion needs both the delete right and a Yes answer; ApplyChanges and ResetAfterSave
        ' run only together.
        If MsgBox("Are you sure want to delete this data ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ApplyChanges()
            ResetAfterSave()
        End If
    End Sub

    Private Sub OnCancelClick(sender As System.Object, e As System.EventArgs)
        ResetDisplay()
    End Sub

    Private Sub OnRefreshClick(sender As System.Object, e As System.EventArgs)
        ConfirmClose()
    End Sub

    Private Sub OnBackClick(sender As System.Object, e As System.EventArgs)
        ' Reloads with an empty filter, unlike OnListClick, which passes
        ' AppSettings.DefaultFilter.
        RefreshResults("")
    End Sub

    ''' <summary>
    ''' Has the signature of a Validating handler but never sets e.Cancel, so focus is never held
    ''' back. It refills both combos with company-scoped lists and sets labels and visibility per
    ''' mode; an unmatched mode leaves the earlier setup in place.
    ''' </summary>
    Private Sub SetupFieldsForAction(sender As System.Object, e As System.ComponentModel.CancelEventArgs)
        Select Case ModeCombo.Text
            Case "Supplier"
                FillComboBox(_periodCombo, "" & AppSettings.CompanyId & "")
                FillComboBox(StatusCombo, "" & AppSettings.CompanyId & "")
                NoteLabel.Text = "Nama Supplier"
                ToLabel.Text = "Tanggal Transaksi"
                StockLabel.Visible = False
                AmountTextBox.Visible = False
            Case "Nama Pegawai"
                FillComboBox(_periodCombo, "" & AppSettings.CompanyId & "")
                FillComboBox(StatusCombo, "" & AppSettings.CompanyId & "")
                NoteLabel.Text = "Nama Supplier"
                ToLabel.Text = "Tanggal Transaksi"
                StockLabel.Visible = False
                AmountTextBox.Visible = False
            Case "Nomor Retur Order Pembelian"
                FillComboBox(_periodCombo, "" & AppSettings.CompanyId & "")
                FillComboBox(StatusCombo, "" & AppSettings.CompanyId & "")
                NoteLabel.Text = "Nomor Retur Order Pembelian"
                ToLabel.Text = "No. Order Pembelian"
                ' Only these two modes show StockLabel and AmountTextBox; every other listed mode
                ' hides them.
                StockLabel.Visible = True
                AmountTextBox.Visible = True
            Case "Tanggal Transaksi"
                FillComboBox(_periodCombo, "" & AppSettings.CompanyId & "")
                FillComboBox(StatusCombo, "" & AppSettings.CompanyId & "")
                NoteLabel.Text = "Nomor Retur Order Pembelian"
                ToLabel.Text = "No. Order Pembelian"
                StockLabel.Visible = True
                AmountTextBox.Visible = True
            Case ""
                FillComboBox(_periodCombo, "" & AppSettings.CompanyId & "")
                FillComboBox(StatusCombo, "" & AppSettings.CompanyId & "")
                NoteLabel.Text = ""
                ToLabel.Text = ""
                StockLabel.Visible = False
                AmountTextBox.Visible = False
            Case ""
                FillComboBox(_periodCombo, "" & AppSettings.CompanyId & "")
                FillComboBox(StatusCombo, "" & AppSettings.CompanyId & "")
                NoteLabel.Text = ""
                ToLabel.Text = ""
                StockLabel.Visible = False
                AmountTextBox.Visible = False
        End Select
    End Sub

    Private Sub HandleFunctionKeys(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                ' F1 stores the list title in AppSettings and then opens the list modally, so this
                ' handler waits until the dialog closes.
                AppSettings.StTitle = "Retur_Order_Pembelian"
                My.Forms.List_Data_Master.ShowDialog()
            Case Keys.F2
                AppSettings.IsAdd = True
                AppSettings.IsAddFrom = "Retur_Order_Pembelian"
                ' F2 sets the add flags and opens the master-data form as a modeless MDI child of
                ' SessionInfo, so this handler returns at once.
                My.Forms.Form_Data_Master.MdiParent = My.Forms.SessionInfo
                My.Forms.Form_Data_Master.Show()
        End Select
    End Sub

    Private Sub OnNewRecordClick(sender As System.Object, e As System.EventArgs)
        AppSettings.StTitle = "Supplier"
        My.Forms.List_Data_Master.ShowDialog()
    End Sub

    Private Sub OnSearchKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter is turned into a Tab to move to the next field; the key itself is not cancelled.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
        ' Only ASCII letters (65–90, 97–122) and digits (48–57) open a lookup. The typed character
        ' is stored in AppSettings.CariWord before the dialog opens.
        If (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            AppSettings.CariWord = e.KeyChar
            If sender Is NoteTextBox Then
                Select Case ModeCombo.Text
                    ' If no case matches, StTitle keeps whatever an earlier handler set, and the
                    ' dialog still opens with that title.
                    Case "", "Supplier"
                        AppSettings.StTitle = ""
                    Case "Nama Pegawai", ""
                        AppSettings.StTitle = "Pegawai"
                End Select
                My.Forms.List_Data_Master.ShowDialog()
            End If
            ' SizeTextBox always opens the Supplier list, whatever mode is selected.
            If sender Is SizeTextBox Then
                AppSettings.StTitle = "Supplier"
                My.Forms.List_Data_Master.ShowDialog()
            End If
        End If
    End Sub

    Private Sub OnTypeChanged(sender As System.Object, e As System.EventArgs)
        Select Case ModeCombo.Text
            Case "Supplier", ""
                AppSettings.StTitle = "Supplier"
            Case "Nama Pegawai", ""
                AppSettings.StTitle = "Pegawai"
        End Select
        ' The dialog opens on every call, including when ModeCombo matches no case and StTitle is
        ' left unchanged.
        My.Forms.List_Data_Master.ShowDialog()
    End Sub

    Private Sub OnGridKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            ' F1 picks a list title by mode and opens the list modally; F2 opens the master-data
            ' form for adding, as in HandleFunctionKeys.
            Case Keys.F1
                Select Case ModeCombo.Text
                    Case "", "Supplier"
                        AppSettings.StTitle = ""
                    Case "", ""
                        AppSettings.StTitle = ""
                    Case ""
                        AppSettings.StTitle = ""
                    Case ""
                        AppSettings.StTitle = ""
                End Select
                My.Forms.List_Data_Master.ShowDialog()
            Case Keys.F2
                AppSettings.IsAdd = True
                AppSettings.IsAddFrom = ""
                My.Forms.Form_Data_Master.MdiParent = My.Forms.SessionInfo
                My.Forms.Form_Data_Master.Show()
        End Select
    End Sub

    Private Sub OnBeginEditClick(sender As System.Object, e As System.EventArgs)
        ' The first tab is selected before validation, so any error message appears with that tab
        ' showing.
        MainTabs.SelectedTab = FirstTab
        If _periodCombo.SelectedIndex = -1 Or _periodCombo.Text = "" Then
            MsgBox("Nama Pegawai is not valid ! ", MsgBoxStyle.Information)
            _periodCombo.Focus()
            Exit Sub
        End If
        If ModeCombo.SelectedIndex = -1 Or ModeCombo.Text = "" Then
            MsgBox("Supplier is not valid !   ", MsgBoxStyle.Information)
            ModeCombo.Focus()
            Exit Sub
        End If
        If Trim(NoteTextBox.Text) = "" Then
            MsgBox("Nama Supplier to search is empty ! ", MsgBoxStyle.Information)
            NoteTextBox.Focus()
            Exit Sub
        End If
        ' The grid is loaded only after period, mode and note pass their checks. The total label
        ' and note box become visible only after a successful load.
        SaveEntries()
        Lbl_Total_Pembayaran_Pengembalian.Visible = True
        Txt_Keterangan.Visible = True
    End Sub

    ''' <summary>Ctrl+S in the date picker confirms the posted entry (ConfirmPostedEntry).</summary>
    Private Sub OnDateKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' Equality with Keys.Control means Ctrl must be the only modifier: Ctrl+Shift+S does not
        ' match. The sender is passed on because ConfirmPostedEntry acts only when it is the date
        ' picker.
        If Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.S Then
            ConfirmPostedEntry(sender)
        End If
    End Sub

    Private Sub OnTextBoxEnter(sender As System.Object, e As System.EventArgs)
        ' Late-bound, so any control that has a BackColor property can share this handler;
        ' OnTextBoxLeave restores white.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub OnTextBoxLeave(sender As System.Object, e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

    Private Sub OnComboEnter(sender As System.Object, e As System.EventArgs)
        ' Opens the list on entry and, when nothing is selected, picks the first item. An empty
        ' list is left with no selection.
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    Private Sub OnEnterKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter sends a fixed key string through SendKeys; the Enter character itself is still
        ' delivered to the control.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub OnAmountKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        ' Backspace is let through untouched. Any other character that IsNumeric_ rejects is
        ' replaced with Chr(0), so nothing is typed.
        If e.KeyChar = Chr(8) Then
        ElseIf AppSettings.IsNumeric_(Asc(e.KeyChar)) = False Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Allows one decimal point per entry, tracked by the form-wide _hasDecimalPoint flag, which
    ''' every control using this handler shares.
    ''' </summary>
    Private Sub OnDecimalKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        If e.KeyChar = Chr(8) Then
        Else
            ' A late-bound property read and method call on the sender decide whether the flag
            ' resets; when the result is True, a new point is allowed.
            If CBool(CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "")) Then
                _hasDecimalPoint = False
            End If
            ' Typing "1.5." accepts the first point and sets the flag. The second point then falls
            ' through to the IsNumeric_ check like any other character.
            If e.KeyChar = "."c And _hasDecimalPoint = False Then
                _hasDecimalPoint = True
            ElseIf AppSettings.IsNumeric_(Asc(e.KeyChar)) = False Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub OnDebitCellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Switches to the second tab, refreshes the form, enables Add, Cancel and Remove, and
        ' disables Refresh and Close, so the user must finish or cancel before leaving.
        MainTabs.SelectedTab = SecondTab
        RefreshForm()
        AddButton.Enabled = True
        CancelButton.Enabled = True
        RemoveButton.Enabled = True
        RefreshButton.Enabled = False
        CloseButton.Enabled = False
    End Sub

    Private Sub OnDebitKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' Fires on any key in the grid, not only Enter, and gives the same tab and button switch
        ' as a cell click.
        MainTabs.SelectedTab = SecondTab
        RefreshForm()
        AddButton.Enabled = True
        CancelButton.Enabled = True
        RemoveButton.Enabled = True
        RefreshButton.Enabled = False
        CloseButton.Enabled = False
    End Sub

    Private Sub OnCreditCellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Same tab and button switch as the debit handlers, followed by the edit-right check
        ' below.
        MainTabs.SelectedTab = SecondTab
        RefreshForm()
        AddButton.Enabled = True
        CancelButton.Enabled = True
        RemoveButton.Enabled = True
        RefreshButton.Enabled = False
        CloseButton.Enabled = False
        ' The edit starts only when the "Transaksi/Simpan" right is granted. Otherwise only the
        ' message is shown, and the tab and buttons stay switched.
        If AppSettings.CanEdit("Transaksi/Simpan") = False Then
            MsgBox("Maaf, Anda Tidak Mempunyai Akses Untuk Menghapus !!!", MsgBoxStyle.Information)
        Else
            BeginEdit()
        End If
    End Sub

    Private Sub OnListClick(sender As System.Object, e As System.EventArgs)
        ' Reloads the list with AppSettings.DefaultFilter.
        RefreshResults(AppSettings.DefaultFilter)
    End Sub

    Private Sub OnHighlightClick(sender As System.Object, e As System.EventArgs)
        ' The mode and period must each have a real selection; typed text that matches no item
        ' still gives SelectedIndex -1 and is refused.
        If ModeCombo.SelectedIndex = -1 Then
            MsgBox("Nama Pegawai is not valid !", MsgBoxStyle.Information)
            ModeCombo.Focus()
            Exit Sub
        End If
        If _periodCombo.SelectedIndex = -1 Then
            MsgBox("Supplier is not valid !", MsgBoxStyle.Information)
            _periodCombo.Focus()
            Exit Sub
        End If
        ' Late-bound highlight of the clicked control, reached only when both selections are
        ' valid.
        sender.BackColor = Color.Aquamarine
    End Sub
End Class
