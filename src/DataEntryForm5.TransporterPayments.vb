' Records a money entry against a selected customer or transporter, and prints, exports or deletes
' such entries for the record whose key is in AmountLabel. On save, OnSaveClicked validates the
' input and builds a period expression, then calls InsertRecord. InsertRecord resolves the party,
' calls InsertDetail (which runs ReplaceTokens first), runs the "TrnsprtrIdntMny" procedure,
' adjusts the stored amounts and rewrites one ledger row from grouped history. The three print
' handlers ask the user to pick among distinct PyTi values and call PrintReport once per pick.
' Each step writes its SQL text into the shared _currentCode field before passing it to
' _dataAccess, with table placeholders such as {0}.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class DataEntryForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with each grouped LdgHDt value in InsertRecord; the matching group gets only its
    ''' UntQty sum in the ledger update.
    ''' </summary>
    Dim _baseUnit As Integer
    ''' <summary>
    ''' Ledger type used in InsertRecord's LdgTyKyLnk filter; a value of 0 blocks saving.
    ''' </summary>
    Dim _ledgerType As Integer
    Dim _descriptionText As String

    Friend MainGrid As DevExpress.XtraGrid.GridControl
    Friend MainView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend DetailView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend UnitLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend GroupLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend NumberBox As System.Windows.Forms.TextBox
    Friend ProfitBox As System.Windows.Forms.TextBox

    Private Sub OnSaveClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Each check shows a message, moves focus to the control at fault and leaves before
        ' anything is written.
        If TypeCombo.SelectedIndex = -1 Then MsgBox("", MsgBoxStyle.Information) : TypeCombo.Focus() : Exit Sub
        ' Val gives 0 for empty or non-numeric text, so blank, "abc" and "0" are all rejected
        ' here.
        If Val(QuantityBox.Text) = 0 Then MsgBox("", MsgBoxStyle.Information) : QuantityBox.Focus() : Exit Sub
        If TypeCombo.SelectedIndex = -1 And Val(QuantityBox.Text) > 0 Then MsgBox("", MsgBoxStyle.Information) : TypeCombo.Focus() : Exit Sub

        ' Reads the per-unit profit figure (ValErPrct - ValSplied - BuyPrice) for the product
        ' whose key is shown in AmountLabel.
        _currentCode = "Select (ValErPrct-ValSplied)-BuyPrice As ProfitForUnit from {0} Where PrdKy=" & Val(AmountLabel.Text)
        ProfitBox.Text = _dataAccess.ExecuteScalar(_currentCode)
        ' When ProfitCheckMode is "0" the amount may not exceed that figure: with a profit of 150,
        ' an amount of 200 is rejected and 150 is accepted, because the test is strictly greater.
        If AppSettings.ProfitCheckMode = "0" Then
            If Val(QuantityBox.Text) > Val(ProfitBox.Text) Then
                MsgBox("", MsgBoxStyle.Information) : QuantityBox.Focus() : Exit Sub
            End If
        End If

        Dim periodText As String = ""
        ' Builds SQL CASE text that picks BketCnt when DptKyLnk equals the period start date and
        ' CrTnCnt when it equals the period end date; any other date yields NULL. InsertRecord
        ' pastes this text into its VisDy filter.
        periodText = "Case when DptKyLnk= '" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "' then BketCnt When DptKyLnk='" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "' then CrTnCnt end"
        ' An Integer compared with Nothing is compared with 0, so an unset ledger type stops the
        ' save here.
        If _ledgerType = Nothing Then MsgBox("", MsgBoxStyle.Information) : Exit Sub

        ' The date is passed as text in DisplayDateFormat; InsertDetail sends that text as
        ' DateTime parameters.
        InsertRecord(CInt(Val(AmountLabel.Text)), _ledgerType, periodText, Format(DatePicker.Value, AppSettings.DisplayDateFormat))


        MsgBox("", MsgBoxStyle.Information)
        ' Inputs are cleared only after the insert, so InsertRecord and InsertDetail still read
        ' the amount and remark from the boxes.
        QuantityBox.Clear()
        RemarkBox.Clear()
        SaveReportRecord(AppSettings.DefaultFilter, Val(AmountLabel.Text))

        MainGrid.Focus()
        PopulateControls()
    End Sub

    ''' <summary>
    ''' Runs the whole write for one entry, in a fixed order: resolve the party, insert the detail
    ''' row, find that row again by Max(IdntKy), link it through the stored procedure, adjust the
    ''' amounts, and rewrite the ledger row.
    ''' </summary>
    Public Sub InsertRecord(ByVal recordKey As Integer, ByVal ledgerType As Integer, ByVal periodText As String, ByVal dateText As String)
        ' Reads the unit key from the _lookupData row at the combo's selected index, which relies
        ' on the combo rows matching that table's row order.
        Dim unitKey = _lookupData.Tables(0).Rows(TypeCombo.SelectedIndex).Item("UntKyLnk")
        Dim customerKey = 0
        Dim accountType = 0
        Dim selectedKey = 0

        ' Unit keys 4 and 12 look the party up in the customer table and key 13 in the transporter
        ' table. Any other key leaves customerKey, accountType and selectedKey at 0, and the
        ' method goes on with those zeros.
        If (unitKey = 4) OrElse (unitKey = 12) Then
            _currentCode = "Select CstmrBsicCstmrKy From {0} Where CstmrKy=" & CInt(TypeCombo.SelectedValue)
            customerKey = _dataAccess.ExecuteScalar(_currentCode)
            accountType = AppSettings.DefaultAccountType
            selectedKey = TypeCombo.SelectedValue

        ElseIf unitKey = 13 Then
            _currentCode = "Select TrnsprtrBsicCstmrKy From {0} Where TrnsprtrKy=" & CInt(TypeCombo.SelectedValue)
            customerKey = _dataAccess.ExecuteScalar(_currentCode)
            accountType = AppSettings.DefaultAccountType
            selectedKey = TypeCombo.SelectedValue
        End If
        Dim contractType = 0

        ' isnull turns a NULL TutTyKyLnk into 0; periodText supplies the CASE expression built by
        ' OnSaveClicked.
        _currentCode = "Select isnull(TutTyKyLnk,0) From {0} Where CstmrKy=" & customerKey & " and VisDy=" & periodText & " and DptKyLnk=" & AppSettings.CompanyKey
        contractType = _dataAccess.ExecuteScalar(_currentCode)

        ' Must run before the Max(IdntKy) query below, which finds the row this call has just
        ' inserted.
        InsertDetail(customerKey, selectedKey, accountType, contractType, recordKey, dateText)

        ' Takes the newest row for this customer, contract type and company, narrowed to this
        ' computer and user so that entries from other sessions are not picked. Single quotes are
        ' doubled so that names containing ' stay literal.
        _currentCode = "Select Max(IdntKy) From {0} Where BuyCstmrKy=" & customerKey & " and CntrctTyKyLnk=" & contractType & " and CrprtKy=" & AppSettings.CompanyKey & " and CmptrNm='" & Replace(My.Computer.Name, "'", "''") & "' and UsrNm='" & Replace(AppSettings.UserName, "'", "''") & "'"
        Dim buyKey As Integer = _dataAccess.ExecuteScalar(_currentCode)

        ' Links the transfer record, the new row, the party and the amount; the fixed "Auto",
        ' "NoComment" and empty values fill the remaining inputs.
        _dataAccess.SetCommand("TrnsprtrIdntMny", CommandKind.StoredProcedure)
        _dataAccess.AddParameter("@TrnsferIdnt", SqlDataType.int, recordKey, ParamDirection.Input, True)
        _dataAccess.AddParameter("@BuyPrdcts", SqlDataType.int, buyKey, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TrnsprtrKy", SqlDataType.int, customerKey, ParamDirection.Input, True)
        _dataAccess.AddParameter("@TtlBuy", SqlDataType.varchar, "Auto", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Mny", SqlDataType.float, Val(QuantityBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Cmmnt", SqlDataType.varchar, "NoComment", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Sqnc", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()

        ' Moves the amount out of CrMny and into DbtMny: an amount of 50 turns CrMny 200 into 150
        ' and sets DbtMny to 50.
        _currentCode = "Update {0} Set CrMny-=" & Val(QuantityBox.Text) & ",DbtMny=" & Val(QuantityBox.Text) & " From {1} Where IdntKy=" & recordKey
        _dataAccess.ExecuteNonQuery(_currentCode)

        ' Finds the newest ledger credit key for the selected item and ledger type within the
        ' company; that key selects the history rows below and the ledger row that is updated.
        _currentCode = "Select Max(LdgCrdtIdnt) From {0} Where LgcTyKy=" & CDbl(ItemLookUp.EditValue) & " and LdgTyKyLnk=" & ledgerType & " and CrprtKy=" & AppSettings.CompanyKey
        Dim ledgerKey As Integer = _dataAccess.ExecuteScalar(_currentCode)


        Dim historyData As New DataSet
        ' Groups history by LdgHDt. Each LdgHDt value is then used as the column name on the left
        ' side of a Set assignment.
        _currentCode = "Select LdgHDt,sum(UntQty) as UntQty,sum(CrTnsctAmnt) as CrTnsctAmnt from {0} Where LdgCrdtIdnt=" & ledgerKey & " Group by LdgHDt"
        _dataAccess.FillDataSet(_currentCode, historyData)
        Dim updateText As String = ""
        ' Builds the Set list, adding a comma before every item after the first. The _baseUnit
        ' group gets UntQty; other groups get UntQty+CrTnsctAmnt, or just CrTnsctAmnt when UntQty
        ' is 0. With _baseUnit 5 and rows (5,2,30), (7,0,10) and (9,3,4), the result is "5=2 ,7=10
        ' ,9=3+4 ".
        For i As Integer = 0 To historyData.Tables(0).Rows.Count - 1
            If Not (historyData.Tables(0).Rows(i).Item("LdgHDt") = _baseUnit) Then
                If Not (historyData.Tables(0).Rows(i).Item("UntQty") = 0) Then
                    If Not i = 0 Then
                        updateText = updateText & "," & historyData.Tables(0).Rows(i).Item("LdgHDt") & "=" & historyData.Tables(0).Rows(i).Item("UntQty") & "+" & historyData.Tables(0).Rows(i).Item("CrTnsctAmnt") & " "
                    Else
                        updateText = historyData.Tables(0).Rows(i).Item("LdgHDt") & "=" & historyData.Tables(0).Rows(i).Item("UntQty") & "+" & historyData.Tables(0).Rows(i).Item("CrTnsctAmnt") & " "
                    End If
                Else
                    If Not i = 0 Then
                        updateText = updateText & "," & historyData.Tables(0).Rows(i).Item("LdgHDt") & "=" & historyData.Tables(0).Rows(i).Item("CrTnsctAmnt") & " "
                    Else
                        updateText = historyData.Tables(0).Rows(i).Item("LdgHDt") & "=" & historyData.Tables(0).Rows(i).Item("CrTnsctAmnt") & " "
                    End If
                End If
            Else
                If Not i = 0 Then
                    updateText = updateText & "," & historyData.Tables(0).Rows(i).Item("LdgHDt") & "=" & historyData.Tables(0).Rows(i).Item("UntQty") & " "
                Else
                    updateText = historyData.Tables(0).Rows(i).Item("LdgHDt") & "=" & historyData.Tables(0).Rows(i).Item("UntQty") & " "
                End If
            End If
        Next

        _currentCode = "Update {0} Set " & updateText & " Where LdgHIdnt=" & ledgerKey
        _dataAccess.ExecuteNonQuery(_currentCode)

    End Sub

    ''' <summary>
    ''' Rebuilds the description from its fixed template on every call, so earlier substitutions
    ''' never carry over.
    ''' </summary>
    Public Sub ReplaceTokens()
        _descriptionText = "[Product] [Group] [Unit]"
        Dim searchFrom As Integer = 0
        While _descriptionText.IndexOf("[", searchFrom) >= 0
            Dim openAt As Integer = _descriptionText.IndexOf("[", searchFrom)
            Dim closeAt As Integer = _descriptionText.IndexOf("]", openAt)
            ' An unmatched "[" ends the scan and leaves the rest of the text as it is.
            If closeAt < 0 Then Exit While
            ' Takes the text from the next "[" through the "]" after it. In "[Product] [Group]
            ' [Unit]" that is index 0 and length 8 - 0 + 1 = 9, giving "[Product]".
            Dim token As String = _descriptionText.Substring(openAt, closeAt - openAt + 1)
            Dim value As String = Nothing
            Select Case token
                Case "[Product]"
                    ' With ProductLookUp text "Bolt " and NumberBox "12", the value is "Bolt -
                    ' 12".
                    value = Trim(ProductLookUp.Text) & " - " & Val(NumberBox.Text)
                Case "[Group]"
                    value = Trim(CStr(GroupLookUp.EditValue))
                Case "[Unit]"
                    value = Trim(CStr(UnitLookUp.EditValue))
            End Select
            ' An unknown token is skipped by restarting the search one character past its "[".
            ' After a substitution the search resumes after the inserted text, so a "[" inside a
            ' value is never scanned again.
            If value Is Nothing Then
                searchFrom = openAt + 1
            Else
                _descriptionText = _descriptionText.Remove(openAt, token.Length).Insert(openAt, value)
                searchFrom = openAt + value.Length
            End If
        End While
    End Sub

    Public Sub InsertDetail(ByVal customerKey As Integer, ByVal selectedKey As Integer, ByVal accountType As Integer, ByVal contractType As Integer, ByVal recordKey As Integer, ByVal dateText As String)
        ReplaceTokens()
        _dataAccess.SetCommand("InsertDetail", CommandKind.StoredProcedure)
        _dataAccess.AddParameter("@FromDate", SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ToDate", SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        _dataAccess.AddParameter("@CustomerKey", SqlDataType.int, customerKey, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ContractType", SqlDataType.int, contractType, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ParentKey", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Quantity", SqlDataType.float, Val(QuantityBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@SelectedKey", SqlDataType.int, selectedKey, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Amount", SqlDataType.float, Val(QuantityBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@AccountType", SqlDataType.int, accountType, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Description", SqlDataType.varchar, _descriptionText, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Remark", SqlDataType.varchar, Trim(RemarkBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Reference", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Status", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@RecordKey", SqlDataType.int, recordKey, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Source", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Total", SqlDataType.float, Val(QuantityBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Discount", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Code", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@FirstFlag", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@SecondFlag", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Notes", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' An empty ApprovalMode stamps the approval date with the entry date; any other mode sends
        ' DBNull. The approval state is empty in both cases.
        If AppSettings.ApprovalMode = "" Then
            _dataAccess.AddParameter("@ApprovalState", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.AddParameter("@ApprovalDate", SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        Else
            _dataAccess.AddParameter("@ApprovalState", SqlDataType.varchar, "", ParamDirection.Input, True)
            _dataAccess.AddParameter("@ApprovalDate", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        End If
        _dataAccess.AddParameter("@ComputerName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The entry time is sent as text: the display date format followed by a 24-hour time.
        _dataAccess.AddParameter("@EntryTime", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DisplayDateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@UserName", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _dataAccess.AddParameter("@FirstExtra", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@SecondExtra", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@CompanyKey", SqlDataType.int, AppSettings.CompanyKey, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Kind", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Balance", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Currency", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Loads, compiles, parameterizes and renders a Stimulsoft report, then shows it in a viewer
    ''' that is an MDI child of SessionInfo. When exportFile is set, it also writes a PDF.
    ''' </summary>
    Public Sub PrintReport(ByVal recordKey As Integer, ByVal detailed As Boolean, ByVal preview As Boolean, ByVal reportFile As String, ByVal dateText As String, ByVal exportFile As Boolean)

        Dim report As New StiReport
        ' Drops the last 9 characters of the startup path before adding "Reports\":
        ' "X:\App\bin\Debug" (16 characters) becomes "X:\App\", so the file comes from
        ' "X:\App\Reports\".
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & reportFile)
        report.Compile()
        Dim viewer As ReportViewerForm

        ' Compiling first creates CompiledReport. Every database it declares is then pointed at
        ' the application's connection string, whatever connection the report file stores.
        For Each db As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
            db.ConnectionString = AppSettings.ConnectionString
        Next
        report("PersianDate") = AppSettings.CurrentDateText
        ' Filter fragments are passed as text; a recordKey of 42 gives TrnsfrIdnt "IdntKy=42".
        report("PrdCrCrp") = "CrprtKy=" & AppSettings.CompanyKey
        report("TrnsfrIdnt") = "IdntKy=" & recordKey
        report("BuyDate") = dateText
        report("USMny") = AppSettings.PrimaryCurrency
        report("RLMny") = AppSettings.SecondaryCurrency
        report("ITRLMny") = AppSettings.LocalCurrency

        ' Renders without the progress window, and before the report is given to the viewer.
        report.Render(False)
        report.Dictionary.Synchronize()

        viewer = New ReportViewerForm("", Nothing, "", False)
        viewer.ViewerControl.Report = report
        viewer.ViewerControl.Refresh()
        viewer.MdiParent = My.Forms.SessionInfo
        viewer.Show()

        If exportFile And exportFile Then

            ' The PDF is named from the NumberBox text and the date text, for example
            ' "17-<date>.pdf" in the Export folder under the startup path.
            If Not IO.Directory.Exists("\Export") Then IO.Directory.CreateDirectory(Application.StartupPath & "\Export")
            Dim fileName As String = Application.StartupPath & "\Export\" & NumberBox.Text & "-" & dateText & ".pdf"

            viewer.ViewerControl.Report = report
            viewer.ViewerControl.Refresh()
            report.ExportDocument(StiExportFormat.Pdf, fileName)

        End If

    End Sub

    ''' <summary>
    ''' Opens the edit view only when exactly one row is selected and its Pyd equals the key shown
    ''' in AmountLabel; a mismatch shows a message instead.
    ''' </summary>
    Private Sub EditSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainView.SelectedRowsCount = 1 Then
            If MainView.GetFocusedRowCellValue("Pyd") = Val(AmountLabel.Text) Then
                ShowReport(CInt(Val(AmountLabel.Text)), AppSettings.EditMode)
            Else : MsgBox("", MsgBoxStyle.Information)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills one amount from another according to the row's Exchange value, then refreshes the
    ''' totals. With Coin and TrfOut 2.5 × Number 4, TrfIn becomes 10 in NumberFormat. Dollar copies
    ''' MMoney into TrfIn, and other values change nothing.
    ''' </summary>
    Public Sub RecalculateRow(ByVal row As DataRow)
        Select Case row.Item("Exchange")

            Case "Coin"

                row.Item("TrfIn") = Format(CDbl(row.Item("TrfOut")) * CDbl(row.Item("Number")), AppSettings.NumberFormat)
            Case "Check"

                row.Item("TrfOut") = Format(CDbl(row.Item("TrfIn")) * CDbl(row.Item("Number")), AppSettings.NumberFormat)
            Case "Dollar"

                row.Item("TrfIn") = Format(1 * CDbl(row.Item("MMoney")), AppSettings.NumberFormat)
        End Select


        ' Marks the row unchanged, so the computed values are not held as pending edits.
        row.AcceptChanges()
        row.EndEdit()
        TotalBox.Clear()
        ' Sums TrfOut over every row in DetailView into TotalBox before RecalculateTotals runs;
        ' rows of 10 and 5 give 15.
        For i As Integer = 0 To DetailView.RowCount - 1
            TotalBox.Text = Val(TotalBox.Text) + CDbl(DetailView.GetRowCellValue(i, "TrfOut"))
        Next
        RecalculateTotals()
    End Sub


    Private Sub OnIdleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Wraps MainGrid in a printing link and writes it to one .xlsx file, page by page, then
    ''' disposes the link objects. The closing message appears whether or not a file was chosen.
    ''' </summary>
    Private Sub ExportToExcel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using saveDialog As New SaveFileDialog()
            saveDialog.Filter = "Excel Files (*.xlsx)|*.xlsx"
            If saveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim printingSystem As PrintingSystemBase = New PrintingSystemBase()
                Dim compositeLink As CompositeLinkBase = New CompositeLinkBase()
                compositeLink.PrintingSystemBase = printingSystem
                Dim gridLink As PrintableComponentLinkBase = New PrintableComponentLinkBase()
                gridLink.Component = MainGrid
                compositeLink.Links.Add(gridLink)
                Dim options As New XlsxExportOptions()
                options.ExportMode = XlsxExportMode.SingleFilePageByPage
                compositeLink.CreatePageForEachLink()
                compositeLink.ExportToXlsx(saveDialog.FileName, options)
                compositeLink.Dispose()
                gridLink.Dispose()
                printingSystem.Dispose()
            End If
        End Using
        MsgBox("", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Needs exactly one selected row whose Pyd matches AmountLabel. It lists the first four
    ''' distinct PyTi values as choices 1 to 4, so the query must return at least four rows; choice
    ''' 5 prints all four in order.
    ''' </summary>
    Private Sub PrintStandard(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainView.SelectedRowsCount <> 1 Then Exit Sub

        If MainView.GetFocusedRowCellValue("Pyd") = Val(AmountLabel.Text) Then

            Dim choices As New DataSet
            _currentCode = "Select Distinct PyTi From {0}"
            _dataAccess.FillDataSet(_currentCode, choices)
            ' The default answer is "1". Cancelling returns an empty string and falls to Case
            ' Else.
            Dim choice As String = InputBox("1- " & choices.Tables(0).Rows(0).Item("PyTi") & vbCrLf & "2- " & choices.Tables(0).Rows(1).Item("PyTi") & vbCrLf & "3- " & choices.Tables(0).Rows(2).Item("PyTi") & vbCrLf & "4- " & choices.Tables(0).Rows(3).Item("PyTi") & vbCrLf & "5- All", "", 1, -1, -1)
            Select Case choice
                Case "1"
                    ' Standard printing passes detailed False and exportFile False.
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(0).Item("PyTi")), False)
                Case "2"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(1).Item("PyTi")), False)
                Case "3"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(2).Item("PyTi")), False)
                Case "4"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(3).Item("PyTi")), False)
                Case "5"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(0).Item("PyTi")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(1).Item("PyTi")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(2).Item("PyTi")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(3).Item("PyTi")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)

            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as PrintStandard, but passes detailed True and no export.
    ''' </summary>
    Private Sub PrintDetailed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainView.SelectedRowsCount <> 1 Then Exit Sub

        If MainView.GetFocusedRowCellValue("Pyd") = Val(AmountLabel.Text) Then

            Dim choices As New DataSet
            _currentCode = "Select Distinct PyTi From {0}"
            _dataAccess.FillDataSet(_currentCode, choices)
            Dim choice As String = InputBox("1- " & choices.Tables(0).Rows(0).Item("PyTi") & vbCrLf & "2- " & choices.Tables(0).Rows(1).Item("PyTi") & vbCrLf & "3- " & choices.Tables(0).Rows(2).Item("PyTi") & vbCrLf & "4- " & choices.Tables(0).Rows(3).Item("PyTi") & vbCrLf & "5- All", "", 1, -1, -1)
            Select Case choice
                Case "1"
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(0).Item("PyTi")), False)
                Case "2"
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(1).Item("PyTi")), False)
                Case "3"
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(2).Item("PyTi")), False)
                Case "4"
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(3).Item("PyTi")), False)
                Case "5"
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(0).Item("PyTi")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(1).Item("PyTi")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(2).Item("PyTi")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(3).Item("PyTi")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as PrintStandard, but passes exportFile True, so each chosen report is also saved
    ''' as a PDF.
    ''' </summary>
    Private Sub PrintSummary(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainView.SelectedRowsCount <> 1 Then Exit Sub

        If MainView.GetFocusedRowCellValue("Pyd") = Val(AmountLabel.Text) Then
            Dim choices As New DataSet
            _currentCode = "Select Distinct PyTi From {0}"
            _dataAccess.FillDataSet(_currentCode, choices)


            Dim choice As String = InputBox("1- " & choices.Tables(0).Rows(0).Item("PyTi") & vbCrLf & "2- " & choices.Tables(0).Rows(1).Item("PyTi") & vbCrLf & "3- " & choices.Tables(0).Rows(2).Item("PyTi") & vbCrLf & "4- " & choices.Tables(0).Rows(3).Item("PyTi") & vbCrLf & "5- All", "", 1, -1, -1)
            Select Case choice
                Case "1"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(0).Item("PyTi")), True)
                Case "2"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(1).Item("PyTi")), True)
                Case "3"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(2).Item("PyTi")), True)
                Case "4"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(3).Item("PyTi")), True)
                Case "5"
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(0).Item("PyTi")), True)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(1).Item("PyTi")), True)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(2).Item("PyTi")), True)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.ReportFileName, CStr(choices.Tables(0).Rows(3).Item("PyTi")), True)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, loads the rows for the AmountLabel key that have a non-empty
    ''' PersianDate. No row shows a message, exactly one row is deleted along with its linked rows,
    ''' and more than one row does nothing.
    ''' </summary>
    Private Sub DeleteRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainView.SelectedRowsCount <> 1 Then Exit Sub

        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim records As New DataSet
            _currentCode = "Select * From {0} Where VisitOrders=" & Val(AmountLabel.Text) & " and PersianDate<>''"
            _dataAccess.FillDataSet(_currentCode, records)

            Select Case records.Tables(0).Rows.Count
                Case 0
                    MsgBox("", MsgBoxStyle.Information)
                Case 1

                    ' SQL AND binds tighter than OR, so this deletes where IdntKy=k, or where
                    ' ParentKy=k and VisitOrders matches.
                    _currentCode = "Delete From {0} Where IdntKy=" & records.Tables(0).Rows(0).Item("IdntKy") & " Or ParentKy=" & records.Tables(0).Rows(0).Item("IdntKy") & " and VisitOrders=" & Val(AmountLabel.Text)
                    _dataAccess.ExecuteNonQuery(_currentCode)

                    ' The ledger and contract keys were read into records before any delete ran,
                    ' so these later deletes still have their keys.
                    _currentCode = "Delete From {1} Where LdgCrdtIdnt=" & records.Tables(0).Rows(0).Item("LdgCrdtIdnt")
                    _dataAccess.ExecuteNonQuery(_currentCode)
                    _currentCode = "Delete From {2} Where BuyCntrctLdgIdnt=" & records.Tables(0).Rows(0).Item("BuyCntrctLdgIdnt")
                    _dataAccess.ExecuteNonQuery(_currentCode)


                    MsgBox("", MsgBoxStyle.Information)
                    ResetAndHide()

                    ' Called after ResetAndHide with an empty key, so nothing points at the
                    ' deleted record.
                    SaveReportRecord(AppSettings.DefaultFilter, "")
            End Select

        End If


    End Sub
End Class
