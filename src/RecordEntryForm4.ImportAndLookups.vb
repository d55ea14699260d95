' Handles printing the record that is both loaded and focused in the grid, opening list and lookup
' dialogs, F2/F5 shortcuts on lookups, and rebuilding totals after grid edits. The main flow is a
' file import. OnClearClick stores a path in _openFileDialog. OnRowsValidating loads that file,
' checks every row against database code tables, then for each row calls HandleAddClick, fills the
' controls, calls HandleSaveClick, and makes up to two follow-up entries through SubmitEntries,
' logging each row to a file. Many methods reuse _sqlText as a scratch SQL buffer, so each one
' sets it right before it runs a query. The _hasChanges flag decides whether OnCellValueChanged
' recomputes at all.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Editors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraLayout

Partial Class RecordEntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Printing needs two checks to pass. The first fails only when the role index is non-zero and
    ''' CheckPermission is false; since VB's And does not short-circuit, CheckPermission is called
    ''' whatever the role. CheckAccess must also pass. After that, printing happens only when
    ''' exactly one grid row is selected and it is the record loaded in the form.
    ''' </summary>
    Private Sub OnSaveClick2(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CheckPermission("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CheckAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' If the selected row count is anything but 1, the method ends without showing any
        ' message.
        If MainGridView.SelectedRowsCount = 1 Then
            ' Val takes the leading number from the label, so "42" and "42 " both compare as 42
            ' against the focused row's key cell.
            If MainGridView.GetFocusedRowCellValue("") = Val(_idLabel.Text) Then
                AppSettings.PrintReportName = ""
                My.Forms.PrintForm.ShowDialog()
                Exit Sub
            End If
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' The category value is copied from one of two lookups, depending on FormMode. ColorLookup is
    ''' used in the Else branch and SelectionLookup06 in the inner branch. Any other mode leaves
    ''' CategoryLookUp unchanged. In both copying branches the field is removed from the tab order.
    ''' </summary>
    Private Sub UpdateButtonStates(sender As Object, e As CancelEventArgs)
        Dim mode As String = AppSettings.FormMode
        If mode <> "" Then
            If mode = "" Then
                CategoryLookUp.EditValue = SelectionLookup06.EditValue
                CategoryLookUp.TabStop = False
            End If
        Else
            CategoryLookUp.EditValue = ColorLookup.EditValue
            CategoryLookUp.TabStop = False
        End If
        ' GetColumnValue reads from whichever row is currently selected in each lookup, so these
        ' texts follow the selections made above and elsewhere.
        ClassLookup.Text = CStr(SelectionLookup06.GetColumnValue(""))
        ProductLookup.Text = CStr(ColorLookup.GetColumnValue(""))
    End Sub

    Private Sub OnCloseClick(sender As Object, e As EventArgs)
        ' The shared setting is written before ShowDialog, so it is already in place while the
        ' modal form runs.
        AppSettings.ListReportName = ""
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The dialog's result is not checked. Whatever is in _openFileDialog.FileName afterwards is
    ''' the path that OnRowsValidating imports from.
    ''' </summary>
    Private Sub OnClearClick(sender As Object, e As EventArgs)
        _openFileDialog.Filter = ""
        _openFileDialog.FileName = ""
        _openFileDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' The import marks the form dirty for its whole run. Every early Exit Sub in the validation
    ''' passes returns before the reset near the end, so _isDirty stays True in those cases.
    ''' </summary>
    Private Sub OnRowsValidating(sender As Object, e As CancelEventArgs)
        _isDirty = True
        Dim dsImport As New DataSet
        dsImport.Clear()
        ' The file is read into a fresh DataSet, and only Tables(0) is used from here on.
        DbHelper.FillFromFile("", dsImport, "" & _openFileDialog.FileName & "")
        Dim found As Boolean = False
        Dim dsCodes As New DataSet
        _sqlText = "" & CStr(AppSettings.CompanyId) & ""
        DbHelper.FillDataSet(_sqlText, dsCodes)
        ' Every import row is validated before any row is saved. The first row whose code has no
        ' match shows a message and stops the whole import, so nothing is written. The nested scan
        ' is linear: for example, 200 rows against 500 codes is up to 100,000 comparisons.
        For i As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            found = False
            For j As Integer = 0 To dsCodes.Tables(0).Rows.Count - 1
                If dsCodes.Tables(0).Rows(j)("") = dsImport.Tables(0).Rows(i)("") Then
                    found = True
                    Exit For
                End If
            Next
            If Not found Then
                MsgBox("" & dsImport.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' dsUnits is loaded once here and reused by this pass and the four passes after it. Each
        ' pass checks its own import column against the same table.
        Dim found2 As Boolean = False
        Dim dsUnits As New DataSet
        _sqlText = "" & CStr(AppSettings.CompanyId) & ""
        DbHelper.FillDataSet(_sqlText, dsUnits)
        For i As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            found2 = False
            For j As Integer = 0 To dsUnits.Tables(0).Rows.Count - 1
                If dsUnits.Tables(0).Rows(j)("") = dsImport.Tables(0).Rows(i)("") Then
                    found2 = True
                    Exit For
                End If
            Next
            If Not found2 Then
                MsgBox("" & dsImport.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        Dim found3 As Boolean = False
        For i As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            found3 = False
            For j As Integer = 0 To dsUnits.Tables(0).Rows.Count - 1
                If dsUnits.Tables(0).Rows(j)("") = dsImport.Tables(0).Rows(i)("") Then
                    found3 = True
                    Exit For
                End If
            Next
            If Not found3 Then
                MsgBox("" & dsImport.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        Dim found4 As Boolean = False
        For i As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            found4 = False
            For j As Integer = 0 To dsUnits.Tables(0).Rows.Count - 1
                If dsUnits.Tables(0).Rows(j)("") = dsImport.Tables(0).Rows(i)("") Then
                    found4 = True
                    Exit For
                End If
            Next
            If Not found4 Then
                MsgBox("" & dsImport.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        Dim found5 As Boolean = False
        For i As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            found5 = False
            For j As Integer = 0 To dsUnits.Tables(0).Rows.Count - 1
                If dsUnits.Tables(0).Rows(j)("") = dsImport.Tables(0).Rows(i)("") Then
                    found5 = True
                    Exit For
                End If
            Next
            If Not found5 Then
                MsgBox("" & dsImport.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        Dim found6 As Boolean = False
        For i As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            found6 = False
            For j As Integer = 0 To dsUnits.Tables(0).Rows.Count - 1
                If dsUnits.Tables(0).Rows(j)("") = dsImport.Tables(0).Rows(i)("") Then
                    found6 = True
                    Exit For
                End If
            Next
            If Not found6 Then
                MsgBox("" & dsImport.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' The log file is deleted at the start of each run, so it holds only this import's rows.
        Dim logPath As String = Application.StartupPath & ""
        If File.Exists(logPath) Then
            File.Delete(logPath)
        End If
        Dim savedCount As Integer = 0
        For k As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            ' The id label is reset to 0 for each row before HandleAddClick, so no id left from
            ' the previous row's save remains in it.
            _idLabel.Text = CStr(0)
            HandleAddClick(sender, e)
            ' IIf evaluates both branches, and a DBNull cell becomes empty text before the
            ' conversion.
            InputBox17.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            DatePicker08.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            CodePrefixBox.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            _orderDatePicker.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            PartnerLookup.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            ' Ids are resolved by scalar queries on the trimmed text with single quotes doubled,
            ' for example A'B becomes A''B, so the value stays one SQL string literal.
            PartnerLookup.EditValue = DbHelper.ExecuteScalar("" & Replace(Trim(PartnerLookup.Text), "'", "''") & "")
            SelectionLookup07.EditValue = DbHelper.ExecuteScalar("" & Replace(Trim(PartnerLookup.Text), "'", "''") & "")
            ' AccountLookup always mirrors the value just resolved for SelectionLookup07.
            AccountLookup.EditValue = SelectionLookup07.EditValue
            Dim colorCode As String = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            ColorLookup.EditValue = DbHelper.ExecuteScalar("" & Replace(Trim(colorCode), "'", "''") & "")
            Dim selectionCode As String = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            SelectionLookup06.EditValue = DbHelper.ExecuteScalar("" & Replace(Trim(selectionCode), "'", "''") & "")
            CategoryLookUp.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            CategoryLookUp.EditValue = DbHelper.ExecuteScalar("" & Replace(Trim(CategoryLookUp.Text), "'", "''") & "")
            ClassLookup.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            ProductLookup.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            Dim warehouseCode As String = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            SelectionLookup08.EditValue = DbHelper.ExecuteScalar("" & Replace(Trim(warehouseCode), "'", "''") & "")
            BaseValueBox.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            Dim adjustment As String = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            ' An empty adjustment is replaced with a fixed default. The value then goes into
            ' detail row 0 only and into AdjustmentBox before RecalculateBalances runs.
            If String.IsNullOrEmpty(adjustment) Then
                adjustment = ""
            End If
            _detailGridView.SetRowCellValue(0, "", adjustment)
            AdjustmentBox.Text = adjustment
            RecalculateBalances()
            InputBox10.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            DatePicker05.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            InputBox11.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            InputBox12.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            InputBox13.Text = CStr(IIf(IsDBNull(dsImport.Tables(0).Rows(k)("")), "", dsImport.Tables(0).Rows(k)("")))
            ' These values are captured before HandleSaveClick and put back after it. The log line
            ' and the follow-up entries below then see the file's values in the controls.
            Dim entryCode As String = InputBox17.Text
            Dim partnerText As String = PartnerLookup.Text
            Dim categoryValue As Object = CategoryLookUp.EditValue
            Dim partnerValue As Object = PartnerLookup.EditValue
            Dim classText As String = ClassLookup.Text
            Dim productText As String = ProductLookup.Text
            Dim prefixText As String = CodePrefixBox.Text
            HandleSaveClick(sender, e)
            PartnerLookup.Text = partnerText
            PartnerLookup.EditValue = partnerValue
            CategoryLookUp.EditValue = categoryValue
            ClassLookup.Text = classText
            ProductLookup.Text = productText
            CodePrefixBox.Text = prefixText
            ' This writes the first part of the row's log line without a newline. The newline is
            ' appended after the follow-up results are added.
            File.AppendAllText(logPath, entryCode & "" & partnerText)
            Dim logLine As String = ""
            ' Follow-up entries are made only when InputBox13 does not contain the marker text,
            ' compared case-insensitively.
            If InputBox13.Text.IndexOf("", StringComparison.OrdinalIgnoreCase) < 0 Then
                ' Val turns the entry code into a number, so "00123" is looked up as 123. The
                ' result fills RecordIdBox, which SubmitEntries reads.
                _sqlText = "" & CStr(Val(entryCode))
                RecordIdBox.Text = CStr(DbHelper.ExecuteScalar(_sqlText))
                Dim choiceText As String = If(dsImport.Tables(0).Rows(k)("") Is DBNull.Value, "", dsImport.Tables(0).Rows(k)("").ToString())
                ' FindString returns -1 when no item starts with the text. SubmitEntries then
                ' returns at its first check without saving.
                ChoiceBox03.SelectedIndex = ChoiceBox03.FindString(choiceText)
                Dim noteText As String = If(dsImport.Tables(0).Rows(k)("") Is DBNull.Value, "", dsImport.Tables(0).Rows(k)("").ToString())
                logLine = ""
                Dim firstAmount As String = If(dsImport.Tables(0).Rows(k)("") Is DBNull.Value, "", dsImport.Tables(0).Rows(k)("").ToString())
                ' Each of the two amount columns creates its own entry, only when its text passes
                ' both checks. Before each call the amount, date and note controls are loaded,
                ' because SubmitEntries reads its inputs from them.
                If firstAmount <> "" AndAlso firstAmount <> "" Then
                    AmountBox.Text = firstAmount
                    DatePicker.Text = If(dsImport.Tables(0).Rows(k)("") Is DBNull.Value, "", dsImport.Tables(0).Rows(k)("").ToString())
                    ' The first note is prefixed and then has only trailing spaces trimmed. The
                    ' second note is trimmed on both sides.
                    InputBox25.Text = ("" & noteText).TrimEnd()
                    logLine = logLine & SubmitEntries()
                End If
                logLine = logLine & ""
                Dim secondAmount As String = If(dsImport.Tables(0).Rows(k)("") Is DBNull.Value, "", dsImport.Tables(0).Rows(k)("").ToString())
                If secondAmount <> "" AndAlso secondAmount <> "" Then
                    AmountBox.Text = secondAmount
                    DatePicker.Text = If(dsImport.Tables(0).Rows(k)("") Is DBNull.Value, "", dsImport.Tables(0).Rows(k)("").ToString())
                    InputBox25.Text = noteText.Trim()
                    logLine = logLine & SubmitEntries()
                End If
            End If
            File.AppendAllText(logPath, logLine & Environment.NewLine)
            ' The lookups and prefix are cleared after each row, so the next row's values come
            ' only from the file.
            PartnerLookup.Text = ""
            PartnerLookup.EditValue = 0
            CategoryLookUp.EditValue = 0
            ClassLookup.Text = ""
            ProductLookup.Text = ""
            CodePrefixBox.Text = ""
            ' This counts every row that reaches this point, including rows whose follow-up
            ' entries were skipped or rejected.
            savedCount += 1
        Next
        _isDirty = False
        MsgBox("" & CStr(savedCount), MsgBoxStyle.Information)
        ' After the import, the list is refreshed with the default filter.
        RunReport(AppSettings.DefaultFilter, 0)
    End Sub

    ''' <summary>
    ''' The entry is built from form controls, not parameters, so callers must first set
    ''' ChoiceBox03, AmountBox, RecordIdBox, DatePicker, InputBox25 and InputBox17. Every exit
    ''' returns a string, which the import appends to its log line. Each guard that fails returns
    ''' before SaveRecord is called.
    ''' </summary>
    Private Function SubmitEntries() As String
        If ChoiceBox03.SelectedIndex = -1 Then
            Return ""
        End If
        ' Val of non-numeric text is 0, so text such as "abc" is skipped here just like a zero
        ' amount.
        If Val(AmountBox.Text) = 0 Then
            Return ""
        End If
        _sqlText = "" & CStr(Val(RecordIdBox.Text))
        ' This overwrites AmountTextBox with the queried available value. OnCellValueChanged also
        ' writes that box, so whichever runs last decides its content.
        AmountTextBox.Text = CStr(DbHelper.ExecuteScalar(_sqlText))
        ' The amount cap applies only under one CheckStockSetting value. For example, an amount of
        ' 15 against 10 available returns without saving.
        If AppSettings.CheckStockSetting = "" AndAlso Val(AmountBox.Text) > Val(AmountTextBox.Text) Then
            Return ""
        End If
        Dim condition As String = ""
        ' The condition text embeds the configured from and to dates, formatted with DateFormat.
        ' The record date passed below uses SqlDateFormat instead.
        condition = "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & ""
        Dim accountId As Integer = LookupIdByCode("")
        ' An account id of 0 means the code lookup found nothing, and no record is saved.
        If accountId = 0 Then
            Return ""
        End If
        SaveRecord(CInt(Val(RecordIdBox.Text)), accountId, InputBox17.Text, condition, Format(DatePicker.Value, AppSettings.SqlDateFormat))
        ' The amount and note are cleared after a save, so a later call cannot reuse them by
        ' accident.
        AmountBox.Clear()
        InputBox25.Clear()
        Return ""
    End Function

    Private Sub OnFormClosing2(sender As Object, e As CancelEventArgs)
        ' When a partner is chosen, SelectionLookup07 is reloaded with a filter built from the
        ' partner id. Item index 1, the second row, is then selected and copied to AccountLookup.
        ' SetupGrids runs whether or not a partner is set.
        If PartnerLookup.EditValue > 0 Then
            InitLookUpOptional(SelectionLookup07, "" & CStr(CDbl(PartnerLookup.EditValue)) & "", "")
            SelectionLookup07.ItemIndex = 1
            AccountLookup.EditValue = SelectionLookup07.EditValue
        End If
        SetupGrids()
    End Sub

    ''' <summary>
    ''' Properties are read by name through CallByName, so the sender's members are resolved at run
    ''' time. F2 on ClassLookup or ProductLookup adds the typed code if it is new. F5 reloads the
    ''' sender's list and opens its popup.
    ''' </summary>
    Private Sub OnShortcutKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2
                Select Case True
                    Case sender Is ClassLookup
                        If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                            MsgBox("" & CallByName(sender, "", CallType.Get), MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        ' If the code is not found, ExecuteUpdate adds it. Both ClassLookup and
                        ' ProductLookup are then reloaded so the new code appears in either list,
                        ' and the sender's popup is reopened.
                        If Not AppSettings.CodeExists(CStr(CallByName(sender, "", CallType.Get)), Trim(CStr(CallByName(sender, "", CallType.Get)))) Then
                            ExecuteUpdate(CStr(CallByName(sender, "", CallType.Get)), Trim(CStr(CallByName(sender, "", CallType.Get))))
                            MsgBox(CallByName(sender, "", CallType.Get) & "", MsgBoxStyle.Information)
                            InitLookUpShort(ClassLookup, "", "")
                            InitLookUpShort(ProductLookup, "", "")
                            ClassLookup.ShowPopup()
                            Exit Sub
                        End If
                        ' This message is reached only when the code already exists, and nothing
                        ' is changed.
                        MsgBox(CallByName(sender, "", CallType.Get) & "", MsgBoxStyle.Information)
                        Exit Sub
                    Case sender Is ProductLookup
                        If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                            MsgBox("" & CallByName(sender, "", CallType.Get), MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        If Not AppSettings.CodeExists(CStr(CallByName(sender, "", CallType.Get)), Trim(CStr(CallByName(sender, "", CallType.Get)))) Then
                            ExecuteUpdate(CStr(CallByName(sender, "", CallType.Get)), Trim(CStr(CallByName(sender, "", CallType.Get))))
                            MsgBox(CallByName(sender, "", CallType.Get) & "", MsgBoxStyle.Information)
                            InitLookUpShort(ClassLookup, "", "")
                            InitLookUpShort(ProductLookup, "", "")
                            ProductLookup.ShowPopup()
                            Exit Sub
                        End If
                        MsgBox(CallByName(sender, "", CallType.Get) & "", MsgBoxStyle.Information)
                        Exit Sub
                End Select
            Case Keys.F5
                Select Case True
                    Case sender Is SelectionLookup08
                        ' The warehouse, category, selection, color and account lists are filtered
                        ' by the current company id. Partner, class and product lists get no
                        ' company filter here.
                        InitLookUpBasic(SelectionLookup08, "" & CStr(AppSettings.CompanyId) & "", "")
                        SelectionLookup08.ShowPopup()
                        Exit Sub
                    Case sender Is PartnerLookup
                        InitLookUpFull(PartnerLookup, "", "")
                        PartnerLookup.ShowPopup()
                        Exit Sub
                    Case sender Is ClassLookup
                        InitLookUpShort(ClassLookup, "", "")
                        ClassLookup.ShowPopup()
                        Exit Sub
                    Case sender Is ProductLookup
                        InitLookUpShort(ProductLookup, "", "")
                        ProductLookup.ShowPopup()
                        Exit Sub
                    Case sender Is CategoryLookUp
                        InitLookUpOptional(CategoryLookUp, "" & CStr(AppSettings.CompanyId) & "", "")
                        CategoryLookUp.ShowPopup()
                        Exit Sub
                    Case sender Is SelectionLookup06
                        InitLookUpOptional(SelectionLookup06, "" & CStr(AppSettings.CompanyId) & "", "")
                        SelectionLookup06.ShowPopup()
                        Exit Sub
                    Case sender Is ColorLookup
                        InitLookUpOptional(ColorLookup, "" & CStr(AppSettings.CompanyId) & "", "")
                        ColorLookup.ShowPopup()
                        Exit Sub
                    ' This is the last case, so leaving out Exit Sub has the same effect as the
                    ' other cases.
                    Case sender Is AccountLookup
                        InitLookUpOptional(AccountLookup, "" & CStr(AppSettings.CompanyId) & "", "")
                        AccountLookup.ShowPopup()
                End Select
        End Select
    End Sub

    Private Sub UpdateSummaryText(sender As Object, e As CancelEventArgs)
        ' Both texts are trimmed and have their quotes doubled before being placed in the query.
        ' CDbl then converts the scalar result for display in Caption58.
        _sqlText = "" & Replace(Trim(ClassLookup.Text), "'", "''") & "" & Replace(Trim(ProductLookup.Text), "'", "''") & ""
        Caption58.Text = CStr(CDbl(DbHelper.ExecuteScalar(_sqlText)))
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs)
        ' Every member here is reached through CallByName, so this handler works for any sender
        ' that exposes the named members. A misspelled name fails only when the event fires.
        CallByName(sender, "", CallType.Let, True)
        ' The reset to 0 happens only when the first property reads -1 and a property of a nested
        ' object is greater than 0.
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

    Private Sub OnFormActivated(sender As Object, e As EventArgs)
        ' This invokes a method on the sender by name, late-bound in the same way as the load
        ' handler.
        CallByName(sender, "", CallType.Method)
    End Sub

    ''' <summary>
    ''' The search only goes two levels deep: popup form, then SearchEditLookUpPopup, then
    ''' LayoutControl. It returns at the first LayoutControl found, even when the named control is
    ''' missing or is not a TextEdit; in both cases Nothing comes back.
    ''' </summary>
    Private Function FindPopupTextEdit(popupForm As PopupBaseForm) As TextEdit
        For Each ctrl As Object In popupForm.Controls
            Dim popup As SearchEditLookUpPopup = TryCast(ctrl, SearchEditLookUpPopup)
            If popup IsNot Nothing Then
                For Each child As Object In popup.Controls
                    Dim layout As LayoutControl = TryCast(child, LayoutControl)
                    If layout IsNot Nothing Then
                        Return TryCast(layout.GetControlByName(""), TextEdit)
                    End If
                Next
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Enter with empty search text just closes ActiveSearchLookup's popup. Enter with text and no
    ''' matching rows asks whether to open PageEditorForm2 with the typed text, and No is the
    ''' default button. ActiveSearchLookup must already point to the lookup that owns this editor.
    ''' </summary>
    Private Sub OnSearchKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Return AndAlso TryCast(sender, TextEdit).Text = String.Empty Then
            ActiveSearchLookup.ClosePopup()
        End If
        If e.KeyCode = Keys.Return AndAlso TryCast(sender, TextEdit).Text <> String.Empty Then
            If ActiveSearchLookup.Properties.View.DataRowCount < 1 AndAlso MessageBox.Show("" & TryCast(sender, TextEdit).Text & "", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                AppSettings.EditorKey = ""
                Using editorForm As New PageEditorForm2(AppSettings.EditorKey, TryCast(sender, TextEdit).Text)
                    editorForm.ShowDialog()
                End Using
            End If
            ' The first row is focused before the popup closes, whether or not the editor form was
            ' opened.
            ActiveSearchLookup.Properties.View.FocusedRowHandle = 0
            ActiveSearchLookup.ClosePopup()
        End If
    End Sub

    Private Sub OnPreviewKeyUp(sender As Object, e As KeyEventArgs)
    End Sub

    ''' <summary>
    ''' Recomputation runs only while _hasChanges is set, and the flag is cleared at the end. Each
    ''' set of the flag therefore produces one rebuild of the totals.
    ''' </summary>
    Private Sub OnCellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        If _hasChanges Then
            Dim totalOut As Double = 0
            Dim totalIn As Double = 0
            For i As Integer = 0 To _detailGridView.RowCount - 1
                Dim outValue As Object = _detailGridView.GetRowCellValue(i, "")
                ' DBNull cells are written back as 0, so later reads and the Double conversions
                ' below see numbers.
                If outValue Is DBNull.Value Then
                    outValue = 0
                    _detailGridView.SetRowCellValue(i, "", outValue)
                End If
                Dim inValue As Object = _detailGridView.GetRowCellValue(i, "")
                If inValue Is DBNull.Value Then
                    inValue = 0
                    _detailGridView.SetRowCellValue(i, "", inValue)
                End If
                Dim outAmount As Double = CDbl(outValue)
                Dim inAmount As Double = CDbl(inValue)
                ' Rows whose text column contains the marker have positive amounts negated, both
                ' in the grid and in the sums. For example, out values 5 and 3 with the second row
                ' marked give totalOut = 5 + (-3) = 2.
                If _detailGridView.GetRowCellValue(i, "").ToString().Contains("") Then
                    If outAmount > 0 Then
                        outAmount = -outAmount
                        _detailGridView.SetRowCellValue(i, "", outAmount)
                    End If
                    If inAmount > 0 Then
                        inAmount = -inAmount
                        _detailGridView.SetRowCellValue(i, "", inAmount)
                    End If
                End If
                totalOut += outAmount
                totalIn += inAmount
            Next
            ' The two totals feed two chains. AreaBox = Base + Extra, InputBox19 = Area +
            ' Adjustment, and AmountTextBox = InputBox19 − InputBox18. For example, 100 + 20 =
            ' 120, then 120 + 2 = 122, then 122 − 30 = 92. The same pattern gives InputBox03,
            ' GrossBox and ResultBox. Each line reads text written by the line before it, so the
            ' order matters.
            AdjustmentBox.Text = CStr(totalOut)
            DiscountBox.Text = CStr(totalIn)
            AreaBox.Text = CStr(Val(BaseValueBox.Text) + Val(ExtraValueBox.Text))
            InputBox19.Text = Format(Val(AreaBox.Text) + Val(AdjustmentBox.Text), AppSettings.NumberFormat)
            AmountTextBox.Text = CStr(Val(InputBox19.Text) - Val(InputBox18.Text))
            InputBox03.Text = CStr(Val(BaseAmountBox.Text) + Val(InputBox02.Text))
            GrossBox.Text = Format(Val(InputBox03.Text) + Val(DiscountBox.Text), AppSettings.NumberFormat)
            ResultBox.Text = CStr(Val(GrossBox.Text) - Val(DepthBox.Text))
            _hasChanges = False
        End If
    End Sub

End Class
