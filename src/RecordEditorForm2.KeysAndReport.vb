' Handles keyboard and input events for a record editor form, keeps the running totals in its text
' boxes in step with grid rows, and produces reports. Cell edits, row deletes and the total boxes'
' validation all write TotalBox, NotesBox and AmountLabel, and most of these paths end in
' RecalculateBalance. The print and export handlers check the focused main-grid row against
' StatusLabel, then call RenderReport. RenderReport sends the report either to a Stimulsoft viewer
' or to a Crystal document, which it prints or previews. _sqlText is shared: the delete handler
' and RenderReport both overwrite it, and RenderReport reuses the last value when keepQuery is
' True.
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraGrid.Views.Base
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class RecordEditorForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key filter for a numeric text box, received late-bound as e. Backspace always passes, and
    ''' Enter is also turned into a Tab keystroke. _isExporting records whether a decimal point has
    ''' already been accepted into the text.
    ''' </summary>
    Private Sub HandleNumericKeyPress(ByVal e As Object, ByVal as1 As System.Windows.Forms.KeyPressEventArgs)
        If Asc(as1.KeyChar) = 13 Then SendKeys.Send("{tab}")
        If Asc(as1.KeyChar) = 8 Then
        Else
            ' The flag is reset whenever the text holds no '.', so deleting the point allows a new
            ' one.
            If e.Text.IndexOf(".") = -1 Then
                _isExporting = False
            End If

            ' Only the first '.' is let through here. Any later '.' falls to the IsNumber test
            ' like every other key.
            If (Asc(as1.KeyChar) = 46) And (_isExporting = False) Then
                _isExporting = True
                Exit Sub
            End If

            If (Not AppSettings.IsNumber(CStr(as1.KeyChar))) Then
                ' Setting KeyChar to ChrW(0) cancels the keystroke, so it never reaches the box.
                as1.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on text change. It does nothing unless the focused main-grid cell shows text. Otherwise
    ''' it opens the edit page, reloads the records, and enables the buttons for an opened record
    ''' while disabling Edit and Add.
    ''' </summary>
    Private Sub RefreshOnTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If MainGrid.GetFocusedDisplayText().Length <> 0 Then
            DetailTabs.SelectedTabPage = EditPage
            ReloadRecords()
            CancelButton.Enabled = True
            DeleteButton.Enabled = True
            PrintButton.Enabled = True
            EditButton.Enabled = False
            AddButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same steps as RefreshOnTextChanged, run on key release.
    ''' </summary>
    Private Sub RefreshOnKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If MainGrid.GetFocusedDisplayText().Length <> 0 Then
            DetailTabs.SelectedTabPage = EditPage
            ReloadRecords()
            CancelButton.Enabled = True
            DeleteButton.Enabled = True
            PrintButton.Enabled = True
            EditButton.Enabled = False
            AddButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the focused record like RefreshOnTextChanged, then enters view mode only if both
    ''' permission checks pass.
    ''' </summary>
    Private Sub ValidateAndSave(ByVal sender As Object, ByVal e As System.EventArgs)
        If MainGrid.GetFocusedDisplayText().Length <> 0 Then
            DetailTabs.SelectedTabPage = EditPage
            ReloadRecords()
            CancelButton.Enabled = True
            DeleteButton.Enabled = True
            PrintButton.Enabled = True
            EditButton.Enabled = False
            AddButton.Enabled = False
            ' At role index 0 the role-right test is skipped, and only the general permission
            ' below applies. Because this is a non-short-circuit And, HasRoleRight is still called
            ' in that case.
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRoleRight("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.HasPermission("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterViewMode()
        End If
    End Sub

    ''' <summary>
    ''' Checks ActionCombo2 first, then CategoryCombo. It stops at the first empty one and focuses
    ''' it, so the user fixes one field at a time.
    ''' </summary>
    Private Sub ValidateComboSelections(ByVal sender As Object, ByVal e As System.EventArgs)
        If ActionCombo2.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            ActionCombo2.Focus()
            Exit Sub
        End If
        If CategoryCombo.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryCombo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After a cell edit, sets a derived field on the focused row and then rebuilds the totals from
    ''' both source tables. A negative focused handle means no data row is focused, so nothing runs.
    ''' </summary>
    Private Sub OnGridCellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        If ListGridView.FocusedRowHandle >= 0 Then
            ' The focused row gets the formatted difference of two of its own numeric fields.
            ListGridView.GetFocusedDataRow().Item("") = Format(CDbl(ListGridView.GetFocusedDataRow().Item("")) - CDbl(ListGridView.GetFocusedDataRow().Item("")), "")
            ListGridView.GetFocusedDataRow()
            Dim count As Integer = 0
            Dim total As Double = 0
            Dim primaryTable As DataTable = CType(PrimaryGrid.DataSource, DataTable)
            For i As Integer = 0 To primaryTable.Rows.Count - 1
                Dim row As DataRow = primaryTable.Rows(i)
                ' Each row goes through BeginEdit and EndEdit before its value is read and added.
                row.BeginEdit()
                row.EndEdit()
                total += CDbl(primaryTable.Rows(i).Item(""))
                count += 1
            Next
            Dim secondaryTable As DataTable = CType(SecondaryGrid.DataSource, DataTable)
            For i As Integer = 0 To secondaryTable.Rows.Count - 1
                Dim row As DataRow = secondaryTable.Rows(i)
                row.BeginEdit()
                row.EndEdit()
                total += CDbl(secondaryTable.Rows(i).Item(""))
                count += 1
            Next
            ' Example: primary rows of 10 and 20, a secondary row of 5 and NameBox 15 give
            ' TotalBox 35 and NotesBox 20.
            TotalBox.Text = CStr(total)
            NotesBox.Text = Format(Val(TotalBox.Text) - Val(NameBox.Text), "")
            ' In edit mode 1 the balance is fully recomputed. Otherwise a positive AmountLabel is
            ' reduced only by the focused row's value.
            If _editMode = 1 Then
                RecalculateBalance()
            ElseIf Val(AmountLabel.Text) > 0 Then
                AmountLabel.Text = CStr(Val(AmountLabel.Text) - CDbl(ListGridView.GetFocusedDataRow().Item("")))
            End If
            ' Warns, without blocking the edit, when ActionCombo has text, the checked column is
            ' not first, and the row's first value is below its second.
            If ActionCombo.Text <> "" AndAlso ListGridView.Columns("").VisibleIndex <> 0 AndAlso CDbl(ListGridView.GetFocusedDataRow().Item("")) < CDbl(ListGridView.GetFocusedDataRow().Item("")) Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' AmountLabel is set to TotalBox minus the column sums of ListGridView and DetailGrid.
    ''' Example: TotalBox 100, list rows 30 and 20, and a detail row of 10 give 40. Each cell goes
    ''' through CDbl, so a null or non-numeric cell throws.
    ''' </summary>
    Public Sub RecalculateBalance()
        AmountLabel.Text = TotalBox.Text
        Dim total As Double = 0
        For i As Integer = 0 To ListGridView.RowCount - 1
            total += CDbl(ListGridView.GetRowCellValue(i, ""))
        Next
        For i As Integer = 0 To DetailGrid.RowCount - 1
            total += CDbl(DetailGrid.GetRowCellValue(i, ""))
        Next
        AmountLabel.Text = CStr(Val(AmountLabel.Text) - total)
    End Sub

    ''' <summary>
    ''' Copies the trimmed quantity text into EmailBox. Blank input leaves EmailBox unchanged.
    ''' </summary>
    Private Sub FormatAmountLabel(ByVal sender As Object, ByVal e As CancelEventArgs)
        If Len(Trim(QuantityTextBox.Text)) > 0 Then
            EmailBox.Text = "" & Trim(QuantityTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' Works on the sender late-bound through CallByName, so any control exposing the named members
    ''' can share this handler. A read value of -1 is replaced by 0.
    ''' </summary>
    Private Sub InitializeSelection(ByVal sender As Object, ByVal e As System.EventArgs)
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

    ''' <summary>
    ''' Hides ActionCombo when ActionCombo2 shows either compared text, and shows it otherwise.
    ''' </summary>
    Private Sub UpdateNextButtonState(ByVal sender As Object, ByVal e As System.EventArgs)
        If ActionCombo2.Text = "" Or ActionCombo2.Text = "" Then
            ActionCombo.Visible = False
            Exit Sub
        End If
        ActionCombo.Visible = True
    End Sub

    ''' <summary>
    ''' Both grids are rebuilt before any caption is set, so the captions land on the columns the
    ''' rebuild produces. Select Case runs only the first matching branch. One branch disables
    ''' TotalBox instead of setting captions.
    ''' </summary>
    Private Sub ApplyTypeDefaults(ByVal sender As Object, ByVal e As System.EventArgs)
        BuildPrimaryGrid()
        BuildSecondaryGrid()
        Select Case ActionCombo.Text
            Case ""
                ListGridView.Columns("").Caption = ""
                ListGridView.Columns("").Caption = ""
                ListGridView.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
            Case ""
                ListGridView.Columns("").Caption = ""
                ListGridView.Columns("").Caption = ""
                ListGridView.Columns("").Caption = ""
                ListGridView.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
            Case "", ""
                ListGridView.Columns("").Caption = ""
                ListGridView.Columns("").Caption = ""
                ListGridView.Columns("").Caption = ""
                ListGridView.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
                DetailGrid.Columns("").Caption = ""
            Case ""
                TotalBox.Enabled = False
        End Select
    End Sub

    Private Sub HandleSaveShortcut(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' ModifierKeys must equal Control exactly, so Ctrl+Shift+S or Ctrl+Alt+S does not trigger
        ' a print.
        If Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.S Then
            PrintReceipt(sender)
        End If
    End Sub

    Private Sub SetPrintHeader(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' NextNumber is read right after LoadNextNumber, so the code label reflects the number
        ' loaded for this unit, source and date.
        AppSettings.LoadNextNumber(CInt(Val(UnitLabel.Text)), "", CInt(Val(_sourceLabel.Text)), AppSettings.CurrentUnit, _datePicker.Value)
        CodeLabel.Text = CStr(AppSettings.NextNumber) & "" & AppSettings.NumberSuffix
    End Sub

    Private Sub SetDetailHeader(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' The combo index is used as a row index into table 0, so the combo items must stay in
        ' that table's row order. With no selection (-1), nothing is updated.
        If CategoryCombo.SelectedIndex = -1 Then Exit Sub
        ' Table 0's row sets the category label, which is then passed back to LoadNextNumber. CDbl
        ' throws if SelectedValue is not numeric.
        _categoryLabel.Text = CStr(_auditSet.Tables(0).Rows(CategoryCombo.SelectedIndex).Item(""))
        AppSettings.LoadNextNumber(CInt(CDbl(CategoryCombo.SelectedValue)), "", CInt(Val(_categoryLabel.Text)), AppSettings.CurrentUnit, _datePicker.Value)
        TitleLabel.Text = CStr(AppSettings.NextNumber) & "" & AppSettings.NumberSuffix
    End Sub

    ''' <summary>
    ''' Delete runs the action-specific cleanup, removes the focused detail row, rebuilds the totals
    ''' and writes them back, then refreshes the view. F2 renames the focused column.
    ''' </summary>
    Private Sub HandleGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                Dim total As Double
                Select Case ActionCombo.Text
                    Case ""
                        Select Case ActionCombo2.Text
                            Case "", ""
                                DeleteAll()
                            Case "", ""
                                DeleteEntry()
                        End Select
                    Case ""
                        ArchiveAll()
                    Case ""
                        ' The record key goes through CDbl and CStr, so only its numeric form
                        ' reaches the command text.
                        _sqlText = "" & CStr(CDbl(DetailGrid.GetFocusedRowCellValue("")))
                        _dataGateway.ExecuteCommand(_sqlText)
                    Case "", ""
                        ArchiveEntry()
                End Select
                DetailGrid.DeleteRow(DetailGrid.FocusedRowHandle)
                DetailGrid.RefreshData()
                total = 0
                ' Unlike OnGridCellValueChanged, the total here comes from DetailGrid alone.
                ' Example: remaining rows of 40 and 25 with NameBox 15 give TotalBox 65 and
                ' NotesBox 50.
                For i As Integer = 0 To DetailGrid.RowCount - 1
                    total += CDbl(DetailGrid.GetRowCellValue(i, ""))
                Next
                TotalBox.Text = CStr(total)
                NotesBox.Text = CStr(Val(TotalBox.Text) - Val(NameBox.Text))
                RecalculateBalance()
                ' Every value is passed through Val before it is concatenated, so each is written
                ' as a number. A blank box becomes 0.
                _sqlText = "" & CStr(Val(NotesBox.Text)) & "" & CStr(Val(NotesBox.Text)) & "" & CStr(Val(TotalBox.Text)) & "" & CStr(Val(NameBox.Text)) & "" & CStr(Val(AmountLabel.Text)) & "" & CStr(Val(StatusLabel.Text))
                _dataGateway.ExecuteCommand(_sqlText)
                ResetView()
                RefreshGrid(AppSettings.DefaultFilter)
            Case Keys.F2
                ' A cancelled InputBox returns an empty string, which leaves the caption as it is.
                Dim newCaption As String = InputBox("", "", DetailGrid.FocusedColumn.Caption, -1, -1)
                If newCaption <> "" Then DetailGrid.FocusedColumn.Caption = newCaption
        End Select
    End Sub

    Private Sub ToggleControlsByMode(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The category label set by SetDetailHeader drives this: 12 enables the five inputs, 13
        ' disables them, and any other value leaves them as they are.
        Select Case Val(_categoryLabel.Text)
            Case 12
                _firstHintLabel.Enabled = True
                QuantityTextBox.Enabled = True
                ExtraInputBox.Enabled = True
                AddressBox.Enabled = True
                ExtraOptionBox.Enabled = True
            Case 13
                _firstHintLabel.Enabled = False
                QuantityTextBox.Enabled = False
                ExtraInputBox.Enabled = False
                AddressBox.Enabled = False
                ExtraOptionBox.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Shows or hides grid columns by action type. An action matching no branch leaves the current
    ''' visibility unchanged.
    ''' </summary>
    Private Sub UpdateControlAvailability(ByVal sender As Object, ByVal e As CancelEventArgs)
        Select Case ActionCombo.Text
            Case ""
                ListGridView.Columns("").Visible = True
                ListGridView.Columns("").Visible = True
                ListGridView.Columns("").Visible = False
                DetailGrid.Columns("").Visible = True
                DetailGrid.Columns("").Visible = True
                DetailGrid.Columns("").Visible = False
            Case ""
                ListGridView.Columns("").Visible = False
                ListGridView.Columns("").Visible = False
                ListGridView.Columns("").Visible = False
                ListGridView.Columns("").Visible = True
                DetailGrid.Columns("").Visible = False
                DetailGrid.Columns("").Visible = False
                DetailGrid.Columns("").Visible = False
                DetailGrid.Columns("").Visible = True
            Case "", ""
                ListGridView.Columns("").Visible = False
                ListGridView.Columns("").Visible = False
                ListGridView.Columns("").Visible = True
                DetailGrid.Columns("").Visible = False
                DetailGrid.Columns("").Visible = False
                DetailGrid.Columns("").Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Reformats both input boxes, recomputes NotesBox as their difference, then refreshes the
    ''' balance. Val reads the leading number in each box, and blank input counts as 0.
    ''' </summary>
    Private Sub RecalculateTotals(ByVal sender As Object, ByVal e As CancelEventArgs)
        TotalBox.Text = Format(Val(TotalBox.Text), "")
        NameBox.Text = Format(Val(NameBox.Text), "")
        NotesBox.Text = Format(Val(TotalBox.Text) - Val(NameBox.Text), "")
        RecalculateBalance()
    End Sub

    Private Sub ClearReportView(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshGrid("")
    End Sub

    ''' <summary>
    ''' Needs exactly one selected main-grid row, and that row's key must match StatusLabel. Both
    ''' branches print directly, one copy, through RenderReport.
    ''' </summary>
    Private Sub PrintSelectedRecord(ByVal sender As Object, ByVal e As System.EventArgs)
        If MainGrid.SelectedRowsCount <> 1 Then
            Exit Sub
        End If
        If MainGrid.GetFocusedRowCellValue("") = Val(StatusLabel.Text) Then
            Select Case ActionCombo2.Text
                Case "", ""
                    RenderReport(CInt(Val(StatusLabel.Text)), True, True, "", "", False)
                Case "", ""
                    RenderReport(CInt(Val(StatusLabel.Text)), True, True, "", "", False)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same guards as PrintSelectedRecord. Each action group previews its own configured report
    ''' file instead of printing.
    ''' </summary>
    Private Sub ExportSelectedRecord(ByVal sender As Object, ByVal e As System.EventArgs)
        If MainGrid.SelectedRowsCount <> 1 Then
            Exit Sub
        End If
        If MainGrid.GetFocusedRowCellValue("") = Val(StatusLabel.Text) Then
            Select Case ActionCombo2.Text
                Case "", ""
                    RenderReport(CInt(Val(StatusLabel.Text)), False, True, AppSettings.ExportReportFile, "", False)
                Case "", ""
                    RenderReport(CInt(Val(StatusLabel.Text)), False, True, AppSettings.ExportSummaryFile, "", False)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ShowDefaultReport(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshGrid(AppSettings.DefaultFilter)
    End Sub

    Private Sub OpenDetailEditor(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Hands the detail grid and this form to the shared grid tool.
        AppSettings.ShowGridTool(DetailGrid, "", Me)
    End Sub

    Private Sub OpenHeaderEditor(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.ShowGridTool(ListGridView, "", Me)
    End Sub

    ''' <summary>
    ''' A cancelled or empty InputBox answer keeps the current caption.
    ''' </summary>
    Private Sub EditHeaderOnF2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("", "", ListGridView.FocusedColumn.Caption, -1, -1)
            If newCaption <> "" Then ListGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    Private Sub EditItemOnF2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("", "", MainGrid.FocusedColumn.Caption, -1, -1)
            If newCaption <> "" Then MainGrid.FocusedColumn.Caption = newCaption
        End If
    End Sub

    Private Sub OpenSearchDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.ShowGridTool(MainGrid, "", Me)
    End Sub

    ''' <summary>
    ''' Chooses its path from the reportFile suffix. The Stimulsoft path ignores printDirect,
    ''' showReport and keepQuery and always opens a viewer. The Crystal path fills a typed dataset
    ''' from a query, then prints, previews or prompts.
    ''' </summary>
    Public Sub RenderReport(ByVal recordId As Integer, ByVal printDirect As Boolean, ByVal showReport As Boolean, ByVal reportFile As String, ByVal title As String, ByVal keepQuery As Boolean)
        Dim data As DataSet
        Dim reportData As TypedDataSet
        Dim lastRow As Integer
        Dim document As ReportDocument
        If reportFile.EndsWith("") Then
            Dim stiReport As New StiReport()
            ' The report path is built by trimming a fixed number of characters from the startup
            ' path and appending reportFile.
            stiReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
            stiReport.Compile()
            Dim codes As String
            Dim lastIndex As Integer
            ' Connection strings are set on the compiled report's SQL databases, since those are
            ' what Render uses.
            For Each database As StiSqlDatabase In stiReport.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next
            codes = ""
            lastIndex = DetailGrid.RowCount - 1
            For i As Integer = 0 To lastIndex
                ' The detail codes are joined into one delimited string. The first value is taken
                ' alone, so there is no leading separator.
                codes = If(codes <> "", CStr(codes & "" & DetailGrid.GetRowCellValue(i, "")), CStr(DetailGrid.GetRowCellValue(i, "")))
            Next
            stiReport("") = codes
            stiReport("") = DetailGrid.GetRowCellValue(0, "")
            stiReport("") = "" & CStr(recordId)
            stiReport.Render(False)
            stiReport.Dictionary.Synchronize()
            Dim viewer As New ReportViewerForm("", Nothing, "", False)
            viewer.StiViewer.Report = stiReport
            viewer.StiViewer.Refresh()
            ' The viewer opens as an MDI child of the session form.
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            Exit Sub
        End If
        data = New DataSet()
        ' With keepQuery True, the last _sqlText is reused as it stands, so the caller must have
        ' set it first.
        If Not keepQuery Then
            _sqlText = "" & CStr(recordId)
        End If
        _dataGateway.FillDataSet(_sqlText, data)
        reportData = New TypedDataSet()
        lastRow = data.Tables(0).Rows.Count - 1
        ' Cells are copied by ordinal position, so the typed report table must match the query's
        ' column order and have at least as many columns.
        For i As Integer = 0 To lastRow
            reportData.ReportTables("").Rows.Add()
            For j As Integer = 0 To data.Tables(0).Columns.Count - 1
                reportData.ReportTables("").Rows(i).Item(j) = data.Tables(0).Rows(i).Item(j)
            Next
        Next
        document = New ReportDocument()
        document.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        document.SetDataSource(reportData)
        If showReport Then
            ' Direct printing makes one copy and then releases the document. The preview path
            ' keeps the document open because the viewer still holds it.
            If printDirect Then
                document.PrintToPrinter(1, False, 0, 0)
                document.Close()
                document.Dispose()
                Exit Sub
            End If
            My.Forms.ReportConfig.CrystalViewer.ReportSource = document
            My.Forms.ReportConfig.CrystalViewer.Refresh()
            My.Forms.ReportConfig.Show()
            Exit Sub
        End If
        ' An empty or non-numeric answer reads as 0, so only 1 (print) and 2 (preview) do anything
        ' and every other answer closes without output.
        Select Case Math.Round(Val(InputBox("" & AppSettings.PrintCopies & "", "", "", -1, -1)))
            Case 1
                ' The copy count comes from AppSettings.PrintCopies, read through Val. After
                ' printing, the document is closed and disposed.
                document.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                document.Close()
                document.Dispose()
            Case 2
                My.Forms.ReportConfig.CrystalViewer.ReportSource = document
                My.Forms.ReportConfig.CrystalViewer.Refresh()
                My.Forms.ReportConfig.Show()
            Case Else
                document.Close()
                document.Dispose()
        End Select
    End Sub

End Class
