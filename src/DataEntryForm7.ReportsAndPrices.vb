' Holds the pricing, export, printing, key-handling and validation handlers for the data-entry
' form, working on two DevExpress grids: a master grid (MainGrid/MainGridView) and a detail grid
' (DetailGridView). Detail-row recalculation writes formatted amounts back into the row, then
' re-sums every row's NetValue into ItemSixTextBox and calls RecalculateTotals. The numeric value
' of _titleLabel serves as the current record ID: printing requires it to match the focused master
' row, deletion uses it, and validation treats 0 as unsaved. Several handlers build SQL in the
' shared _commandText field just before passing it to _dataAccess, so that field holds only the
' most recent query.
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPrinting

Partial Public Class DataEntryForm7
    Inherits Form

    ''' <summary>
    ''' Recomputes InvoiceValue, NetValue and TotalValue for the detail row e, then refreshes the
    ''' running NetValue sum and the form totals. Amounts are stored as formatted strings and parsed
    ''' back with CDbl in later steps.
    ''' </summary>
    Public Sub RecalculateRow(ByVal e As DataRow)
        ' The branch code comes from the focused grid row, not from e, so e should be the focused
        ' row for the two to agree.
        Dim SLSender As Object = DetailGridView.GetFocusedRowCellValue("UnitType")

        ' A code matching no Case leaves InvoiceValue as it already is, and the tax step below
        ' still runs on that existing value.
        Select Case SLSender
            Case "00007"
                ' Example: Qty 3 and SinglePrice 12.5 give 37.5, formatted with AmountFormat; the
                ' fixed UnitCode is written into the same row.
                e("InvoiceValue") = Format(CDbl(e("Qty")) * CDbl(e("SinglePrice")), AppSettings.AmountFormat)
                e("UnitCode") = "2001"

            Case "00112"
                e("InvoiceValue") = Format(CDbl(e("Qty")) * CDbl(e("SinglePrice")), AppSettings.AmountFormat)
                ' This case writes a fixed UnitType value back into e rather than a UnitCode.
                e("UnitType") = "11002"

            Case "00079"
                e("InvoiceValue") = Format(CDbl(e("Qty")) * CDbl(e("SinglePrice")), AppSettings.AmountFormat)
                e("UnitCode") = "2002"

            Case "00001"
                ' Qty is ignored here: a SinglePrice of 40 yields an InvoiceValue of 40 whatever
                ' the quantity.
                e("InvoiceValue") = Format(1 * CDbl(e("SinglePrice")), AppSettings.AmountFormat)
                e("UnitCode") = "00001"

            Case "1011"
                ' The D1/D2/D1Qty comparisons are late-bound Object comparisons on the focused
                ' row, while the arithmetic in each branch reads e.
                If DetailGridView.GetFocusedRowCellValue("D2") <> DetailGridView.GetFocusedRowCellValue("D1") Then
                    If DetailGridView.GetFocusedRowCellValue("D2") > DetailGridView.GetFocusedRowCellValue("D1Qty") Then
                        e("InvoiceValue") = Format(CDbl(e("Qty")) * CDbl(e("SinglePrice")), AppSettings.AmountFormat)
                    Else
                        ' Reached when D2 differs from D1 but does not exceed D1Qty; the price
                        ' then comes from D2Qty times D2Meters, not from SinglePrice.
                        e("InvoiceValue") = Format(CDbl(e("D2Qty")) * CDbl(e("D2Meters")), AppSettings.AmountFormat)
                    End If
                Else
                    e("InvoiceValue") = Format(CDbl(e("D1Qty")) * CDbl(e("SinglePrice")), AppSettings.AmountFormat)
                End If
                ' ProductType is set for every path through this case, after InvoiceValue is
                ' chosen.
                e("ProductType") = "1011"

            Case "1006"
                If DetailGridView.GetFocusedRowCellValue("D2") <> DetailGridView.GetFocusedRowCellValue("D1") Then
                    ' Example: with D2 different from D1, D1Meters 4 and D3Meters 6 select D1
                    ' times SinglePrice; D1Meters 6 and D3Meters 4 select D2 times MetersCount.
                    If DetailGridView.GetFocusedRowCellValue("D1Meters") < DetailGridView.GetFocusedRowCellValue("D3Meters") Then
                        e("InvoiceValue") = Format(CDbl(e("D1")) * CDbl(e("SinglePrice")), AppSettings.AmountFormat)
                    Else
                        e("InvoiceValue") = Format(CDbl(e("D2")) * CDbl(e("MetersCount")), AppSettings.AmountFormat)
                    End If
                Else
                    ' When D2 equals D1, the plain Qty times SinglePrice rule applies.
                    e("InvoiceValue") = Format(CDbl(e("Qty")) * CDbl(e("SinglePrice")), AppSettings.AmountFormat)
                End If
        End Select

        ' WithTax decides whether tax is subtracted for NetValue and added for TotalValue; these
        ' use two different columns, TaxValue and TaxAmount.
        If DetailGridView.GetFocusedRowCellValue("WithTax") = True Then
            ' Example: InvoiceValue 100, TaxValue 14 and TaxAmount 14 give NetValue 86.00 and
            ' TotalValue 114.00.
            e("NetValue") = Format(CDbl(e("InvoiceValue")) - CDbl(e("TaxValue")), "#,##0.00")
            e("TotalValue") = Format(CDbl(e("InvoiceValue")) + CDbl(e("TaxAmount")), "#,##0.00")
        Else
            ' Without tax, NetValue equals the invoice value.
            e("InvoiceValue") = Format(CDbl(e("InvoiceValue")), "#,##0.00")
            e("NetValue") = Format(CDbl(e("InvoiceValue")), "#,##0.00")
            e("TotalValue") = Format(CDbl(e("InvoiceValue")), "#,##0.00")
        End If

        ' Clearing first makes Val start from 0. Each row's NetValue is then added. Example: rows
        ' with 86.00 and 50.00 leave 136 in the box.
        ItemSixTextBox.Clear()
        For i As Integer = 0 To DetailGridView.RowCount - 1
            ' Every detail row is read, so a row whose NetValue is empty or non-numeric makes CDbl
            ' fail partway through the sum.
            ItemSixTextBox.Text = Val(ItemSixTextBox.Text) + CDbl(DetailGridView.GetRowCellValue(i, "NetValue"))
        Next
        ' Totals are recalculated only after ItemSixTextBox holds the new sum.
        RecalculateTotals()
    End Sub

    ''' <summary>
    ''' Refresh only recomputes totals; it does not re-run the per-row pricing.
    ''' </summary>
    Private Sub HandleRefresh(ByVal sender As Object, ByVal e As EventArgs)
        RecalculateTotals()
    End Sub

    ''' <summary>
    ''' Exports MainGrid to a user-chosen .xlsx file through a DevExpress composite link, disposing
    ''' the printing objects and the dialog whatever the outcome.
    ''' </summary>
    Private Sub ExportToExcel(ByVal sender As Object, ByVal e As EventArgs)
        Dim SaveExcel As SaveFileDialog = New SaveFileDialog
        Try
            SaveExcel.Filter = "Excel (.xlsx)|*.xlsx"
            If SaveExcel.ShowDialog = DialogResult.OK Then

                ' The printing system and composite link are created only after a file is chosen,
                ' and the inner Finally releases them even if the export fails.
                Dim ptls As PrintingSystemBase = New PrintingSystemBase()
                Dim Link As CompositeLinkBase = New CompositeLinkBase()
                Try
                Link.PrintingSystemBase = ptls
                Dim Link0 As PrintableComponentLinkBase = New PrintableComponentLinkBase()
                ' A single printable link wraps MainGrid; more links added to Link.Links would
                ' each get their own page.
                Link0.Component = MainGrid
                Link.Links.Add(Link0)
                Dim Options As XlsxExportOptions = New XlsxExportOptions()
                ' SingleFilePageByPage writes all pages into one workbook file.
                Options.ExportMode = XlsxExportMode.SingleFilePageByPage
                ' Pages must be created for the links before ExportToXlsx runs.
                Link.CreatePageForEachLink()
                Link.ExportToXlsx(SaveExcel.FileName, Options)
                Finally
                    Link.Dispose()
                    ptls.Dispose()
                End Try
            Else
                ' Cancelling leaves through the outer Finally, so the dialog is still disposed and
                ' no success message appears.
                Exit Sub
            End If
        Finally
            If SaveExcel IsNot Nothing Then
                SaveExcel.Dispose()
            End If
        End Try
        ' Shown only when the export finished without an exception, because an exception skips
        ' this line after the Finally blocks run.
        MsgBox("The Excel file has been created.", MsgBoxStyle.Information, Nothing)
    End Sub

    ''' <summary>
    ''' Offers the first four report names from the Reports table, or all four, and exports the
    ''' chosen ones for the current record. This layout passes False as the second and last
    ''' ExportReport arguments.
    ''' </summary>
    Private Sub PrintFirstLayout(ByVal sender As Object, ByVal e As EventArgs)
        ' With zero or several selected master rows the handler does nothing and shows no message.
        If MainGridView.SelectedRowsCount = 1 Then
            ' The focused row's ID must equal the ID shown in _titleLabel; otherwise the user is
            ' told to save first.
            If MainGridView.GetFocusedRowCellValue("ID") = Val(_titleLabel.Text) Then

                Dim ds As DataSet = New DataSet
                ' The menu indexes rows 0 to 3 directly, so the Reports table needs at least four
                ' rows ordered by ID.
                _commandText = "SELECT ReportName FROM Reports ORDER BY ID"
                _dataAccess.FillDataSet(_commandText, ds)
                ' The default answer is "1". Cancel returns an empty string, which matches no
                ' option and ends in the "Invalid choice" message.
                Dim choice As String = InputBox("1 - " & ds.Tables(0).Rows(0)("ReportName") & vbCrLf & "2 - " & ds.Tables(0).Rows(1)("ReportName") & vbCrLf & "3 - " & ds.Tables(0).Rows(2)("ReportName") & vbCrLf & "4 - " & ds.Tables(0).Rows(3)("ReportName") & vbCrLf & "5 - All", "Print", 1, -1, -1)
                If String.Equals(choice, "1") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(0)("ReportName")), False)
                ElseIf String.Equals(choice, "2") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(1)("ReportName")), False)
                ElseIf String.Equals(choice, "3") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(2)("ReportName")), False)
                ElseIf String.Equals(choice, "4") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(3)("ReportName")), False)
                ElseIf String.Equals(choice, "5") Then
                    ' Option 5 exports the four reports one after another, in the same ID order as
                    ' the menu.
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(0)("ReportName")), False)
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(1)("ReportName")), False)
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(2)("ReportName")), False)
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(3)("ReportName")), False)
                Else
                    MsgBox("Invalid choice", MsgBoxStyle.Information, Nothing)
                End If
            Else
                MsgBox("Save the record first", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same menu and checks as PrintFirstLayout; the only difference is True as the second
    ''' ExportReport argument.
    ''' </summary>
    Private Sub PrintSecondLayout(ByVal sender As Object, ByVal e As EventArgs)
        If MainGridView.SelectedRowsCount = 1 Then
            If MainGridView.GetFocusedRowCellValue("ID") = Val(_titleLabel.Text) Then

                Dim ds As DataSet = New DataSet
                _commandText = "SELECT ReportName FROM Reports ORDER BY ID"
                _dataAccess.FillDataSet(_commandText, ds)
                Dim choice As String = InputBox("1 - " & ds.Tables(0).Rows(0)("ReportName") & vbCrLf & "2 - " & ds.Tables(0).Rows(1)("ReportName") & vbCrLf & "3 - " & ds.Tables(0).Rows(2)("ReportName") & vbCrLf & "4 - " & ds.Tables(0).Rows(3)("ReportName") & vbCrLf & "5 - All", "Print", 1, -1, -1)
                If String.Equals(choice, "1") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(0)("ReportName")), False)
                ElseIf String.Equals(choice, "2") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(1)("ReportName")), False)
                ElseIf String.Equals(choice, "3") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(2)("ReportName")), False)
                ElseIf String.Equals(choice, "4") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(3)("ReportName")), False)
                ElseIf String.Equals(choice, "5") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(0)("ReportName")), False)
                    ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(1)("ReportName")), False)
                    ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(2)("ReportName")), False)
                    ExportReport(CInt(Val(_titleLabel.Text)), True, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(3)("ReportName")), False)
                Else
                    MsgBox("Invalid choice", MsgBoxStyle.Information, Nothing)
                End If
            Else
                MsgBox("Save the record first", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same menu and checks as PrintFirstLayout; the only difference is True as the last
    ''' ExportReport argument.
    ''' </summary>
    Private Sub PrintThirdLayout(ByVal sender As Object, ByVal e As EventArgs)
        If MainGridView.SelectedRowsCount = 1 Then
            If MainGridView.GetFocusedRowCellValue("ID") = Val(_titleLabel.Text) Then

                Dim ds As DataSet = New DataSet
                _commandText = "SELECT ReportName FROM Reports ORDER BY ID"
                _dataAccess.FillDataSet(_commandText, ds)
                Dim choice As String = InputBox("1 - " & ds.Tables(0).Rows(0)("ReportName") & vbCrLf & "2 - " & ds.Tables(0).Rows(1)("ReportName") & vbCrLf & "3 - " & ds.Tables(0).Rows(2)("ReportName") & vbCrLf & "4 - " & ds.Tables(0).Rows(3)("ReportName") & vbCrLf & "5 - All", "Print", 1, -1, -1)
                If String.Equals(choice, "1") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(0)("ReportName")), True)
                ElseIf String.Equals(choice, "2") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(1)("ReportName")), True)
                ElseIf String.Equals(choice, "3") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(2)("ReportName")), True)
                ElseIf String.Equals(choice, "4") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(3)("ReportName")), True)
                ElseIf String.Equals(choice, "5") Then
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(0)("ReportName")), True)
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(1)("ReportName")), True)
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(2)("ReportName")), True)
                    ExportReport(CInt(Val(_titleLabel.Text)), False, True, AppSettings.ReportFolder, CStr(ds.Tables(0).Rows(3)("ReportName")), True)
                Else
                    MsgBox("Invalid choice", MsgBoxStyle.Information, Nothing)
                End If
            Else
                MsgBox("Save the record first", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current record when Z is pressed, BalanceTextBox holds a positive value and the
    ''' user confirms. The conditions are tested left to right, so the prompt appears only after the
    ''' first two pass.
    ''' </summary>
    Private Sub HandleUndoKey(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Z AndAlso Val(BalanceTextBox.Text) > 0 AndAlso MsgBox("Delete this record?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ' The ID comes from Val of the title label, so an unsaved record (0) targets ID 0.
            _commandText = "DELETE FROM Transactions WHERE ID = " & Val(_titleLabel.Text)
            _dataAccess.ExecuteCommand(_commandText)
            ' The editor is reset before the grid reloads with the default filter and 0 as the
            ' second argument.
            ResetEditor()
            RefreshGridData(AppSettings.DefaultFilter, 0)
        End If
    End Sub

    Private Sub HighlightRow(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is late-bound, so any control with a BackColor property can share this handler.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub ClearHighlight(ByVal sender As Object, ByVal e As EventArgs)
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Validates only new records (title value 0): the code must be non-blank and not already used.
    ''' It only shows a message and moves focus back; e.Cancel is left unchanged.
    ''' </summary>
    Private Sub ValidateOnClose(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Val(_titleLabel.Text) = 0 Then
            If Trim(CodeTextBox.Text) <> "" Then
                ' The duplicate check runs only when a trimmed code is present; a blank code gets
                ' the "Enter the code" message instead.
                If IsDuplicateEntry() Then
                    MsgBox("This code already exists.", MsgBoxStyle.Information, Nothing)
                    CodeTextBox.Focus()
                End If
            Else
                MsgBox("Enter the code.", MsgBoxStyle.Information, Nothing)
                CodeTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub ShowGridLayout(ByVal sender As Object, ByVal e As EventArgs)
        ' The two layout handlers differ only in which grid view they pass and the key name used
        ' for it.
        AppSettings.OpenGridLayout(MainGridView, "MainGrid", Me)
    End Sub

    Private Sub ShowDetailLayout(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.OpenGridLayout(DetailGridView, "DetailGrid", Me)
    End Sub

    Private Sub ValidateLookUpsOnClose(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' In "Category" or "Branch" mode the region takes its value from that lookup and leaves
        ' the tab order; any other mode leaves RegionLookup unchanged.
        Select Case AppSettings.LookupMode
            Case "Category"
                RegionLookup.EditValue = _categoryLookUp.EditValue
                RegionLookup.TabStop = False
            Case "Branch"
                RegionLookup.EditValue = BranchLookup.EditValue
                RegionLookup.TabStop = False
        End Select
    End Sub

    Private Sub OpenSettings(ByVal sender As Object, ByVal e As EventArgs)
        ' CallerName is set before the modal settings form opens.
        AppSettings.CallerName = "Transport"
        My.Forms.SettingsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enter offers to add an unknown lookup name, F2 adds a class or customer record, and F5
    ''' rebinds lookups and reopens the sender's popup.
    ''' </summary>
    Private Sub HandleEnterAndFunctionKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                ' Select Case True runs the first branch whose sender test holds, so only one
                ' lookup is handled per key press.
                Select Case True
                    Case sender Is BranchLookup
                        ' AndAlso short-circuits: the value must be positive, the typed name must
                        ' not exist in Lookups (single quotes doubled for the SQL literal), and
                        ' the user must answer Yes, with No as the default button.
                        If CDbl(BranchLookup.EditValue) > 0 AndAlso _dataAccess.GetScalar("SELECT COUNT(*) FROM Lookups WHERE Name = N'" & Replace(BranchLookup.Text, "'", "''") & "'") <= 0 AndAlso MessageBox.Show("Add '" & TryCast(sender, DevExpress.XtraEditors.TextEdit).Text & "' to the list?", "Branch", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                            ' The typed text is stored in the shared _captionText field before the
                            ' button click is raised.
                            _captionText = TryCast(sender, DevExpress.XtraEditors.TextEdit).Text
                            FirstActionButton.PerformClick()
                        End If
                    Case sender Is _categoryLookUp
                        If CDbl(_categoryLookUp.EditValue) > 0 AndAlso _dataAccess.GetScalar("SELECT COUNT(*) FROM Lookups WHERE Name = N'" & Replace(_categoryLookUp.Text, "'", "''") & "'") <= 0 AndAlso MessageBox.Show("Add '" & TryCast(sender, DevExpress.XtraEditors.TextEdit).Text & "' to the list?", "Category", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                            _captionText = TryCast(sender, DevExpress.XtraEditors.TextEdit).Text
                            SecondActionButton.PerformClick()
                        End If
                    Case sender Is RegionLookup
                        If CDbl(RegionLookup.EditValue) > 0 AndAlso _dataAccess.GetScalar("SELECT COUNT(*) FROM Lookups WHERE Name = N'" & Replace(RegionLookup.Text, "'", "''") & "'") <= 0 AndAlso MessageBox.Show("Add '" & TryCast(sender, DevExpress.XtraEditors.TextEdit).Text & "' to the list?", "Region", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                            _captionText = TryCast(sender, DevExpress.XtraEditors.TextEdit).Text
                            ThirdActionButton.PerformClick()
                        End If
                End Select

            ' F2 adds a record to the table named by the sender's Tag when the trimmed text is
            ' non-blank and AppSettings.RecordExists reports no match.
            Case Keys.F2
                Select Case True
                    Case sender Is ClassLookUp
                        If Trim(sender.Text) = "" Then
                            MsgBox("Enter a value for " & sender.Tag, MsgBoxStyle.Information, Nothing)
                            Exit Sub
                        End If
                        If Not AppSettings.RecordExists(sender.Tag, Trim(sender.Text)) Then
                            RunQuery(sender.Tag, Trim(sender.Text))
                            MsgBox(sender.Tag & " has been added.", MsgBoxStyle.Information, Nothing)
                            ' Both class and customer lookups are rebound after any addition, then
                            ' only the sender's popup is opened.
                            BindSimpleLookup(ClassLookUp, "ID", "ClassName")
                            BindSimpleLookup(CustomerLookup, "ID", "CustomerName")
                            ClassLookUp.ShowPopup()
                            Exit Sub
                        End If
                        ' Reached only when the record already exists; the Exit Sub lines keep
                        ' each outcome to one message.
                        MsgBox(sender.Tag & " already exists.", MsgBoxStyle.Information, Nothing)
                        Exit Sub
                    Case sender Is CustomerLookup
                        If Trim(sender.Text) = "" Then
                            MsgBox("Enter a value for " & sender.Tag, MsgBoxStyle.Information, Nothing)
                            Exit Sub
                        End If
                        If Not AppSettings.RecordExists(sender.Tag, Trim(sender.Text)) Then
                            RunQuery(sender.Tag, Trim(sender.Text))
                            MsgBox(sender.Tag & " has been added.", MsgBoxStyle.Information, Nothing)
                            BindSimpleLookup(ClassLookUp, "ID", "ClassName")
                            BindSimpleLookup(CustomerLookup, "ID", "CustomerName")
                            CustomerLookup.ShowPopup()
                            Exit Sub
                        End If
                        MsgBox(sender.Tag & " already exists.", MsgBoxStyle.Information, Nothing)
                        Exit Sub
                End Select

            ' For the three Lookups-table editors, all three are rebound from the same
            ' company-filtered query with different third arguments, then only the sender's popup
            ' opens.
            Case Keys.F5
                Select Case True
                    Case sender Is ClassLookUp
                        BindSimpleLookup(ClassLookUp, "ID", "ClassName")
                        ClassLookUp.ShowPopup()
                    Case sender Is CustomerLookup
                        BindSimpleLookup(CustomerLookup, "ID", "CustomerName")
                        CustomerLookup.ShowPopup()
                    Case sender Is RegionLookup
                        BindLookup(RegionLookup, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Region")
                        BindLookup(BranchLookup, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Branch")
                        BindLookup(_categoryLookUp, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Category")
                        RegionLookup.ShowPopup()
                    Case sender Is BranchLookup
                        BindLookup(RegionLookup, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Region")
                        BindLookup(BranchLookup, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Branch")
                        BindLookup(_categoryLookUp, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Category")
                        BranchLookup.ShowPopup()
                    Case sender Is _categoryLookUp
                        BindLookup(RegionLookup, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Region")
                        BindLookup(BranchLookup, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Branch")
                        BindLookup(_categoryLookUp, "SELECT * FROM Lookups WHERE CompanyID = " & AppSettings.CompanyId & " ORDER BY Name", "Category")
                        _categoryLookUp.ShowPopup()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Fills SinglePrice on the focused detail row from price tables. When both modes are on, the
    ''' cost-mode price is written last and wins.
    ''' </summary>
    Private Sub RefreshCalculatedValues(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Inside the parentheses And does not short-circuit, so all three conditions are
        ' evaluated; pricing applies only when the region is positive, a customer name is given
        ' and _editMode is 1.
        If UCase(AppSettings.PriceMode) = "YES" AndAlso (CDbl(RegionLookup.EditValue) > 0 And Trim(CustomerLookup.Text) <> "" And _editMode = 1) Then
            _commandText = "SELECT Price FROM CustomerPrices WHERE RegionID = " & CDbl(RegionLookup.EditValue) & " AND CustomerName = N'" & Replace(Trim(CustomerLookup.Text), "'", "''") & "'"
            ' The region-and-customer price is written first.
            DetailGridView.SetFocusedRowCellValue("SinglePrice", _dataAccess.GetScalar(_commandText))
            ' When the running NetValue sum is 0, it is replaced by the customer's default price.
            If Val(ItemSixTextBox.Text) = 0 Then
                _commandText = "SELECT DefaultPrice FROM Customers WHERE CustomerName = N'" & Replace(Trim(CustomerLookup.Text), "'", "''") & "'"
                DetailGridView.SetFocusedRowCellValue("SinglePrice", _dataAccess.GetScalar(_commandText))
            End If
        End If
        ' Cost mode does not check region, customer or edit mode, and it replaces whatever price
        ' was set above.
        If UCase(AppSettings.CostMode) = "YES" Then
            _commandText = "SELECT Price FROM ClassPrices WHERE RegionID = " & CDbl(RegionLookup.EditValue) & " AND ClassName = N'" & Replace(Trim(ClassLookUp.Text), "'", "''") & "' AND CustomerName = N'" & Replace(Trim(CustomerLookup.Text), "'", "''") & "'"
            ' The ClassPrices price matches region, class and customer together and is converted
            ' with CDbl before being stored.
            DetailGridView.SetFocusedRowCellValue("SinglePrice", CDbl(_dataAccess.GetScalar(_commandText)))
        End If
    End Sub

    ''' <summary>
    ''' sender is late-bound and must expose Enabled, SelectedIndex and Items.
    ''' </summary>
    Private Sub OnFormShown(ByVal sender As Object, ByVal e As EventArgs)
        sender.Enabled = True
        ' The first item is selected only when nothing is selected yet and the list has at least
        ' one item; an empty list stays unselected.
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    Private Sub OnFormActivated(ByVal sender As Object, ByVal e As EventArgs)
        ' Focus goes to whichever control raised the event, through late binding.
        sender.Focus()
    End Sub

End Class
