' Event handlers for a gate-pass form: printing, expense deletion, field validation, lookup
' filling and opening related dialogs. Three print handlers share one flow. They need exactly one
' selected grid row whose code matches the number in TotalLabel, then fill a DataSet through
' _command by a named command and let the text returned from InputBoxText choose how PrintReport
' is called. The form fields _sqlText and _command are shared; each handler overwrites _sqlText
' just before _command uses it. Lookup handlers copy values between editors depending on
' AppSettings.WeightMode and AppSettings.CompanyCode.
Partial Public Class ReportForm6
    Inherits Form

    ''' <summary>
    ''' Prints the miscellaneous gate pass for the focused row; the PrintReport calls here pass
    ''' False as the second argument and False as the last.
    ''' </summary>
    Private Sub PrintSummary(sender As Object, e As EventArgs)
        ' Any selection count other than one leaves silently, so the message at the bottom is
        ' shown only when one row is selected but its code differs from TotalLabel.
        If GetSelectedRowsCount(ItemGridView) <> 1 Then Exit Sub
        ' The focused GATE_PASS_CODE cell is compared with TotalLabel's text parsed as a number,
        ' so the label acts as the key of the record open on the form.
        If ObjectsEqual(GetFocusedCellValue(ItemGridView, "GATE_PASS_CODE"), ParseNumber(GetControlText(TotalLabel)), False) Then
            Dim dt As DataSet = CreateDataSet()
            ' The command name goes into the shared _sqlText field first, and FillDataSet then
            ' reads it from there.
            _sqlText = "GateInOutMiscReceivedPrint"
            _command.FillDataSet(_sqlText, dt)
            ' The twelve nested ConcatObjects calls build one string left to right. SQL fragments
            ' alternate with field values from rows 0, 1, 2 and 3 of the DataSet's first table, so
            ' the text depends on the data just loaded. The returned text is matched against the
            ' five format names below.
            Select Case InputBoxText(ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects("Select ICP.PARTY_NAME, ", GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "PARTY_NAME")), " AS [bill_to], "), "ifnull(GPT.PLATE_NO1,'') || '-' || ifnull(GPT.PLATE_NO2,'') || '-' || ifnull(GPT.PLATE_NO3,'')"), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "GATE_PASS_DATE")), " || ' ' || "), "ifnull(GPT.GATE_PASS_TIME,'') AS [passDate], "), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "GATE_PASS_CODE")), " || ' ' || "), "ifnull(GPT.GATE_PASS_NO,'') AS [passNO2], "), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "PARTY_NAME")), " AS [other], "), "ifnull(GPT.WEIGHT1,0.0)'|'ifnull(GPT.WEIGHT2,0.0) AS [Weight]")), "2", IntToText(1), -1, -1)
                ' Every branch derives the first PrintReport argument the same way: TotalLabel
                ' parsed, passed through RoundValue, truncated toward zero by Fix, then converted
                ' by CInt. The fifth argument is one row/column value from the first table, and
                ' which one differs per format.
                Case Is = "No_Format" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "PrintName_1")), False)
                Case Is = "PrintNameAndLogo_A4" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "PrintName_2")), False)
                Case Is = "TerminalPrintFormat_1" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "PARTY_NAME")), False)
                Case Is = "fenrorexPrintFormat_1" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "GATE_PASS_DATE")), False)
                ' Calls PrintReport four times in sequence, once for each of rows 0 to 3, each
                ' with a different column. The number, printer and flags stay the same.
                Case Is = "DualScreenPrint" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "GATE_PASS_DATE")), False) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "PARTY_NAME")), False) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "PARTY_NAME")), False) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "PrintName_1")), False)
                ' Any returned text other than the five names prints nothing.
                Case Else : Call ShowMessageBox("Printing Format Not Setting....! Set Printing Format In Default Setting Form...!", MsgBoxStyle.Information, Nothing)
            End Select
        Else
            Call ShowMessageBox("Please Select Only One Print Request For Printing...", MsgBoxStyle.Information, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as PrintSummary, but keyed on IMPORT_CODE and using the container command.
    ''' PrintReport receives True as its second argument and False as its last.
    ''' </summary>
    Private Sub PrintDetails(sender As Object, e As EventArgs)
        If GetSelectedRowsCount(ItemGridView) <> 1 Then Exit Sub
        ' The key column here is IMPORT_CODE; the other two print handlers check GATE_PASS_CODE
        ' and EXP_IMPORT_CODE.
        If ObjectsEqual(GetFocusedCellValue(ItemGridView, "IMPORT_CODE"), ParseNumber(GetControlText(TotalLabel)), False) Then
            Dim dt As DataSet = CreateDataSet()
            _sqlText = "GateInOutContainerReceivedPrint"
            _command.FillDataSet(_sqlText, dt)
            ' This prompt string is built from the same four rows, but mostly from the
            ' GATE_PASS_CODE column and with container-table fragments.
            Select Case InputBoxText(ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects("Select ICP.PARTY_NAME, ", GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "GATE_PASS_CODE")), " || ' ' || "), "ifnull(CT.TRUNK_NO,'') AS [plateNO], "), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "GATE_PASS_CODE")), " || ' ' || "), "ifnull(CT.GATE_PASS_TIME,'') AS [passDate], "), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "GATE_PASS_CODE")), " || ' ' || "), "CT.GATE_PASS_NO AS [passNO2], "), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "GATE_PASS_CODE")), " AS [bill_to], "), "ifnull(GPT.WEIGHT1,0.0)'|'ifnull(GPT.WEIGHT2,0.0) AS [Weight]")), "2", IntToText(1), -1, -1)
                Case Is = "No_Format" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), True, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "PrintName_1")), False)
                Case Is = "PrintNameAndLogo_A4" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), True, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "GATE_PASS_CODE")), False)
                Case Is = "TerminalPrintFormat_1" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), True, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "GATE_PASS_CODE")), False)
                Case Is = "fenrorexPrintFormat_1" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), True, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "PARTY_NAME")), False)
                ' Four PrintReport calls, one for each of rows 0 to 3. The second-argument flag is
                ' True, as in every other branch of this handler.
                Case Is = "DualScreenPrint" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), True, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "PARTY_NAME")), False) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), True, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "GATE_PASS_CODE")), False) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), True, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "PrintName_2")), False) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), True, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "PARTY_NAME")), False)
                Case Else : Call ShowMessageBox("Printing Format Not Setting....! Set Printing Format In Default Setting Form...!", MsgBoxStyle.Information, Nothing)
            End Select
        Else
            Call ShowMessageBox("Please Select Only One Print Request For Printing...", MsgBoxStyle.Information, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Export variant of the print flow. Its PrintReport calls pass False as the second argument
    ''' and True as the last, which is the only handler of the three that sets the last flag.
    ''' </summary>
    Private Sub PrintLabels(sender As Object, e As EventArgs)
        If GetSelectedRowsCount(ItemGridView) <> 1 Then Exit Sub
        ' The selected row is matched on EXP_IMPORT_CODE against TotalLabel's number.
        If ObjectsEqual(GetFocusedCellValue(ItemGridView, "EXP_IMPORT_CODE"), ParseNumber(GetControlText(TotalLabel)), False) Then
            Dim dt As DataSet = CreateDataSet()
            _sqlText = "GateInOutExportReceivedPrint"
            _command.FillDataSet(_sqlText, dt)
            ' The fragments used here read EST.WEIGHT as a single value, while the other two
            ' handlers combine WEIGHT1 and WEIGHT2.
            Select Case InputBoxText(ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects("Select ICP.PARTY_NAME, ", GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "PARTY_NAME")), " AS [bill_to], "), "ifnull(GPT.PLATE_NO1,'') || '-' || ifnull(GPT.PLATE_NO2,'') || '-' || ifnull(GPT.PLATE_NO3,'')"), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "GATE_PASS_DATE")), " AS [other], "), "ifnull(CT.GATE_PASS_TIME,'') AS [passDate], "), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "GATE_PASS_CODE")), " AS [bill_to], "), "ifnull(GPT.GATE_PASS_NO,'') AS [passNO2], "), GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "PrintName_1")), " AS [other], "), "ifnull(EST.WEIGHT,0.0) AS [Weight]")), "2", IntToText(1), -1, -1)
                Case Is = "No_Format" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "PrintName_1")), True)
                Case Is = "PrintNameAndLogo_A4" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "PARTY_NAME")), True)
                Case Is = "TerminalPrintFormat_1" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "PrintName_1")), True)
                Case Is = "fenrorexPrintFormat_1" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "GATE_PASS_DATE")), True)
                ' Four calls across rows 0 to 3, each taking its fifth argument from a different
                ' column.
                Case Is = "DualScreenPrint" : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 0), "PrintName_2")), True) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 1), "PrintName_1")), True) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 2), "GATE_PASS_CODE")), True) : PrintReport(CInt(Fix(RoundValue(ParseNumber(GetControlText(TotalLabel))))), False, True, AppSettings.PrinterName, ObjectToText(GetRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(dt), 0)), 3), "PrintName_2")), True)
                Case Else : Call ShowMessageBox("Printing Format Not Setting....! Set Printing Format In Default Setting Form...!", MsgBoxStyle.Information, Nothing)
            End Select
        Else
            Call ShowMessageBox("Please Select Only One Print Request For Printing...", MsgBoxStyle.Information, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Recalculates both totals, first then second. The handler below does the same work in the
    ''' same order.
    ''' </summary>
    Private Sub ResetStateOnClosing(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Call RecalculateFirstTotals()
        Call RecalculateSecondTotals()
    End Sub
    ''' <summary>
    ''' Takes CancelEventArgs like the closing handler and runs the identical recalculation.
    ''' </summary>
    Private Sub ResetStateOnClosed(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Call RecalculateFirstTotals()
        Call RecalculateSecondTotals()
    End Sub
    ''' <summary>
    ''' Deletes the current expense when Z is pressed, the balance is positive and the user
    ''' confirms.
    ''' </summary>
    Private Sub ConfirmDeleteOnKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' AndAlso short-circuits left to right, so the Yes/No box appears only after the key and
        ' balance checks pass. For example, with BalanceBox showing 0 no question is asked.
        If GetKeyCode(e) = Keys.Z AndAlso ParseNumber(GetControlText(BalanceBox)) > 0 AndAlso ShowMessageBox("Do You Want Delete Expense...??", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ' The command text is the delete command name joined with AmountLabel's number
            ' rendered as text. For example, an amount of 15 appends the text for 15.
            _sqlText = ConcatText("GateInOutExpenseDelete", NumberToText(ParseNumber(GetControlText(AmountLabel))))
            _command.ExecuteCommand(_sqlText)
            ' After the delete runs, the form is put back in its ready state and SaveRecord is
            ' called with the default filter and 0.
            Call ShowReadyState()
            Call SaveRecord(AppSettings.DefaultFilter, 0)
        End If
    End Sub
    ''' <summary>
    ''' BackColor is set by late binding, so any sender that exposes a settable BackColor property
    ''' works. A sender without one fails only at run time.
    ''' </summary>
    Private Sub ApplyAquamarineHighlight(sender As Object, e As EventArgs)
        Call LateSetMember(sender, Nothing, "BackColor", New Object() {Color.Aquamarine}, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Counterpart of the aquamarine handler: restores a white background through the same
    ''' late-bound call.
    ''' </summary>
    Private Sub ApplyWhiteHighlight(sender As Object, e As EventArgs)
        Call LateSetMember(sender, Nothing, "BackColor", New Object() {Color.White}, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Checks the expense code only while TotalLabel parses to 0. Problems are reported by a
    ''' message and refocusing QuantityTextBox; the event's Cancel flag is not touched.
    ''' </summary>
    Private Sub ValidateCodeText(sender As Object, e As System.ComponentModel.CancelEventArgs)
        If ParseNumber(GetControlText(TotalLabel)) <> 0 Then Exit Sub
        ' A non-blank QuantityTextBox is checked for an existing entry, and a blank one produces
        ' the message below.
        If CompareText(TrimText(GetControlText(QuantityTextBox)), "", False) <> 0 Then
            ' When the company code compares equal to "GPRNC" the duplicate check is skipped and
            ' any non-blank value is accepted.
            If CompareText(AppSettings.CompanyCode, "GPRNC", False) <> 0 Then
                If HasMatchingEntry() Then
                    Call ShowMessageBox("Expense Code Already Generated...!", MsgBoxStyle.Information, Nothing)
                    Call FocusControl(QuantityTextBox)
                End If
            End If
        Else
            Call ShowMessageBox("Fix Expense Code...!", MsgBoxStyle.Information, Nothing)
            Call FocusControl(QuantityTextBox)
        End If
    End Sub
    ''' <summary>
    ''' Applies the layout stored under "Received" to the item grid. The detail handler below uses
    ''' "Instructions" for the detail grid.
    ''' </summary>
    Private Sub OpenGridLayout(sender As Object, e As EventArgs)
        Call AppSettings.ApplyGridLayout(ItemGridView, "Received", Me)
    End Sub
    Private Sub OpenDetailLayout(sender As Object, e As EventArgs)
        Call AppSettings.ApplyGridLayout(DetailGridView, "Instructions", Me)
    End Sub
    ''' <summary>
    ''' Opens the import view after checks for permission and selection.
    ''' </summary>
    Private Sub RunImportCheck(sender As Object, e As EventArgs)
        ' A role index of 0 bypasses the edit-permission test. Because `And` does not
        ' short-circuit, CanEdit("GIOM") is still evaluated for that role.
        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.CanEdit("GIOM") Then
            Call ShowMessageBox("You Do Not Have Edit Permission...!", MsgBoxStyle.Information, Nothing)
        ElseIf Not AppSettings.CanAdd("GIOM") Then
            Call ShowMessageBox("You Do Not Have Add New Permission...!", MsgBoxStyle.Information, Nothing)
        ElseIf GetSelectedRowsCount(ItemGridView) = 1 Then
            If ObjectsEqual(GetFocusedCellValue(ItemGridView, "IMPORT_CODE"), ParseNumber(GetControlText(TotalLabel)), False) Then
                ' ViewName is set before the dialog opens, so it is already in AppSettings while
                ' ImportView is shown.
                AppSettings.ViewName = "VIEW_GIO_M"
                Call ShowFormDialog(My.Forms.ImportView)
            Else
                Call ShowMessageBox("Close This Tabbing and Try Again...!", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills dependent editors after validation. The branch depends on the weight mode and the
    ''' company code, and the handler ends with a duplicate-code check.
    ''' </summary>
    Private Sub InitializeLookUps(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' "Veh. Weight" copies from CategoryEdit and "Cont. Qty" from CustomerEdit; both take
        ' PeriodLookUp out of the tab order. Any other mode leaves PeriodLookUp unchanged.
        Select Case AppSettings.WeightMode
            Case Is = "Veh. Weight" : Call SetEditValue(PeriodLookUp, GetObjectValue(GetEditValue(CategoryEdit))) : Call SetEditTabStop(PeriodLookUp, False)
            Case Is = "Cont. Qty" : Call SetEditValue(PeriodLookUp, GetObjectValue(GetEditValue(CustomerEdit))) : Call SetEditTabStop(PeriodLookUp, False)
        End Select
        If CompareText(AppSettings.CompanyCode, "MPMC", False) = 0 Then
            Try
                ' The code is built from the prefix formatted with "-", then the customer lookup's
                ' Name column, then a zero fill, then the trimmed _selectedName. The fill count is
                ' 5 minus that trimmed length; for "42" it is 3.
                Call SetControlText(ResultCodeBox, ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(FormatValue(AppSettings.CodePrefix, "-"), GetLookUpColumnValue(CustomerEdit, "Name")), RepeatText(5 - GetStringLength(TrimText(_selectedName)), "0")), TrimText(_selectedName))))
            Catch
                ' If building the code throws, it is rebuilt with the same prefix and zero-fill
                ' count, but PriceTextBox's current text becomes the tail. That text is still the
                ' old one, because PriceTextBox is overwritten only afterwards.
                Call SetControlText(ResultCodeBox, ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(FormatValue(AppSettings.CodePrefix, "-"), GetLookUpColumnValue(CustomerEdit, "Name")), RepeatText(5 - GetStringLength(TrimText(_selectedName)), "0")), TrimText(GetControlText(PriceTextBox)))))
            End Try
            ' PriceTextBox receives _selectedName parsed as a number and rendered back as text.
            Call SetControlText(PriceTextBox, NumberToText(ParseNumber(_selectedName)))
        Else
            ' Only empty fields are filled, so values already typed into CurrencyLookup or
            ' CodeEdit are kept.
            If CompareText(GetControlText(CurrencyLookup), "", False) = 0 Then Call SetControlText(CurrencyLookup, ObjectToText(GetLookUpColumnValue(CustomerEdit, "Name")))
            If CompareText(GetControlText(CodeEdit), "", False) = 0 Then Call SetControlText(CodeEdit, ObjectToText(GetLookUpColumnValue(CategoryEdit, "Name")))
        End If
        ' Runs for every company code, after the generated or copied values are in place.
        If HasDuplicateCode() Then
            Call ShowMessageBox("Miscellaneous Postion 1 Already Generated...!!", MsgBoxStyle.Critical, Nothing)
            Call FocusControl(ResultCodeBox)
        End If
    End Sub
    ''' <summary>
    ''' Same weight-mode copying and empty-field filling as InitializeLookUps, but the MPMC code
    ''' generation and the duplicate check are absent.
    ''' </summary>
    Private Sub RefreshLookUps(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Select Case AppSettings.WeightMode
            Case Is = "Veh. Weight" : Call SetEditValue(PeriodLookUp, GetObjectValue(GetEditValue(CategoryEdit))) : Call SetEditTabStop(PeriodLookUp, False)
            Case Is = "Cont. Qty" : Call SetEditValue(PeriodLookUp, GetObjectValue(GetEditValue(CustomerEdit))) : Call SetEditTabStop(PeriodLookUp, False)
        End Select
        If CompareText(AppSettings.CompanyCode, "MPMC", False) <> 0 Then
            If CompareText(GetControlText(CurrencyLookup), "", False) = 0 Then Call SetControlText(CurrencyLookup, ObjectToText(GetLookUpColumnValue(CustomerEdit, "Name")))
            If CompareText(GetControlText(CodeEdit), "", False) = 0 Then Call SetControlText(CodeEdit, ObjectToText(GetLookUpColumnValue(CategoryEdit, "Name")))
        End If
    End Sub
    Private Sub StartExport(sender As Object, e As EventArgs)
        ' The mode is set before the modal ExportView opens, so it is already in AppSettings while
        ' that dialog is shown.
        AppSettings.ImportMode = "IMPORT_EXP"
        Call ShowFormDialog(My.Forms.ExportView)
    End Sub
    ''' <summary>
    ''' Prepares _dialogOpen with the "Expense Slip" filter and a cleared file name, then shows it.
    ''' The chosen file is not read in this handler.
    ''' </summary>
    Private Sub ChooseImportFile(sender As Object, e As EventArgs)
        Call SetFileFilter(_dialogOpen, "Expense Slip")
        Call SetFileName(_dialogOpen, "")
        Call ShowCommonDialog(_dialogOpen)
    End Sub
End Class
