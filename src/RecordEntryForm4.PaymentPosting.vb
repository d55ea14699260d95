Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class RecordEntryForm4
    Inherits Form

    ''' <summary>
    ''' SaveRecord compares one column of each detail row with this value to choose which text
    ''' pattern that row adds to formulaText. Rows that match use a different pair of columns from
    ''' rows that don't.
    ''' </summary>
    Private _currentAccountId As Integer
    ''' <summary>
    ''' HandleSaveClick2 parses this label's text as a number and uses it as the record id. The
    ''' value is embedded in the balance query, and it is rounded to an Integer before it goes to
    ''' SaveRecord and RunReport.
    ''' </summary>
    Friend IdLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' After a save succeeds, HandleSaveClick2 moves focus to this grid before it reloads the
    ''' record details.
    ''' </summary>
    Friend RecordsGrid As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' RecalculateSecondaryTotals writes its last step here: GrossBox minus DepthBox, as
    ''' unformatted text.
    ''' </summary>
    Friend NetBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ResolveFormulaTokens replaces one template token with the trimmed display text of this
    ''' lookup, not its edit value.
    ''' </summary>
    Friend TypeLookup As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' In InsertSecondaryRecord, this check decides which of two parameters is added to the
    ''' stored-procedure call. It plays the same role that ActiveCheck plays in InsertDetailRecord.
    ''' </summary>
    Friend SecondaryActiveCheck As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Picks the report engine by whether reportName contains a fixed substring. The Stimulsoft
    ''' branch loads, compiles, repoints connections, sets variables, renders and opens an MDI
    ''' viewer. The Crystal branch runs five queries, copies their rows into a typed dataset, binds
    ''' it, sets one parameter and shows the shared ReportConfig form. Both branches read
    ''' CategoryLookUp and AccountLookup, so those must hold numeric values before this is called.
    ''' </summary>
    Sub ShowReport(ByVal recordId As Integer, ByVal reportName As String)
        If ContainsText(reportName, [Module].us(Of String)(1263046868UI)) Then
            '-------------------Stimulsoft report
            Dim stiRpt As StiReport = CreateStiReport()
            ' The report path is the startup path with its last nine characters removed, then a
            ' fixed folder fragment, then reportName. For a 30-character startup path, the first
            ' 21 characters are kept.
            LoadStiReport(stiRpt, ConcatenateThree(GetLeftText(GetStartupPath(), GetStringLength(GetStartupPath()) - 9), [Module].uq(Of String)(1467225831UI), reportName))
            ' Compilation must come before GetCompiledReport on the next line. The connection
            ' strings are changed on the compiled instance's dictionary, which is the one that
            ' renders.
            CompileStiReport(stiRpt)

            ' Each database in the compiled report's dictionary is cast to StiSqlDatabase and
            ' given the application's connection string. A database of any other type makes CType
            ' throw inside the loop.
            Dim databases As IEnumerator = GetEnumerator(GetDatabases(GetDictionary(GetCompiledReport(stiRpt))))
            Try
                While MoveNext(databases)
                    SetConnectionString(CType(GetCurrent(databases), StiSqlDatabase), AppSettings.ConnectionString)
                End While
            Finally
                ' The Finally block disposes the enumerator whenever it implements IDisposable,
                ' even if a cast or assignment in the loop throws. This matches what For Each
                ' does.
                Dim disposable As IDisposable = TryCast(databases, IDisposable)
                If disposable IsNot Nothing Then
                    DisposeComponent(disposable)
                End If
            End Try

            ' Sets the report's variables: first the company name, then the branch id and record
            ' id, each appended to a fixed fragment.
            SetReportValue(stiRpt, [Module].us(Of String)(1284527195UI), AppSettings.CompanyName)
            SetReportValue(stiRpt, [Module].uq(Of String)(1100898859UI), JoinStrings([Module].us(Of String)(2478169737UI), IntToString(AppSettings.BranchId)))
            SetReportValue(stiRpt, [Module].uq(Of String)(3499862391UI), JoinStrings([Module].ur(Of String)(1406255276UI), IntToString(recordId)))
            ' This variable and the next three are each built from four pieces: a fixed fragment,
            ' a lookup's edit value converted to Double and back to text, another fragment, then
            ' the record id. Two of them use CategoryLookUp and two use AccountLookup.
            SetReportValue(stiRpt, [Module].uq(Of String)(3791525619UI), ConcatenateFour([Module].uq(Of String)(3863623910UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp)))), [Module].us(Of String)(2364710811UI), IntToString(recordId)))
            ' This variable and the last of the four share the same leading fragment and the
            ' AccountLookup value. They differ only in the fragment placed before the record id.
            SetReportValue(stiRpt, [Module].ur(Of String)(1421203626UI), ConcatenateFour([Module].up(Of String)(71716879UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup)))), [Module].ut(Of String)(3110102505UI), IntToString(recordId)))
            SetReportValue(stiRpt, [Module].ur(Of String)(2597631878UI), ConcatenateFour([Module].up(Of String)(1728906167UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp)))), [Module].up(Of String)(3124839004UI), IntToString(recordId)))
            SetReportValue(stiRpt, [Module].us(Of String)(176293293UI), ConcatenateFour([Module].up(Of String)(71716879UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup)))), [Module].uq(Of String)(3553786907UI), IntToString(recordId)))

            ' Rendering happens only after every variable and connection string is set, so the
            ' rendered pages reflect all of them.
            RenderReport(stiRpt, False)
            ' The data dictionary is synchronized after rendering and before the report is handed
            ' to the viewer.
            SynchronizeDictionary(GetDictionary(stiRpt))

            ' A fresh viewer form is created on every call. It is shown as an MDI child of the
            ' default SessionInfo form instance.
            Dim viewerForm As New ReportViewerForm("", Nothing, "", False)
            SetViewerReport(viewerForm.StiViewer, stiRpt)
            RefreshControl(viewerForm.StiViewer)
            SetMdiParent(viewerForm, My.Forms.SessionInfo)
            ShowControl(viewerForm)
        Else
            '-------------------Crystal report
            Dim headerSet As DataSet = CreateDataSet()
            ' There is one empty DataSet per query. Each is filled once below, and only its first
            ' table is read.
            Dim categorySet As DataSet = CreateDataSet()
            Dim accountSet As DataSet = CreateDataSet()
            Dim accountSummarySet As DataSet = CreateDataSet()
            Dim categorySummarySet As DataSet = CreateDataSet()

            ' The shared _sqlText field is overwritten before each FillDataSet call, which
            ' consumes it immediately. Each query text therefore lives only until the next
            ' assignment.
            _sqlText = JoinStrings([Module].up(Of String)(2380483971UI), IntToString(recordId))
            DbHelper.FillDataSet(_sqlText, headerSet)
            ' The category query takes CategoryLookUp's value and the record id. The account query
            ' below takes AccountLookup's value and uses the same middle fragment as the account
            ' summary query.
            _sqlText = ConcatenateFour([Module].ut(Of String)(3358655554UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp)))), [Module].up(Of String)(3124839004UI), IntToString(recordId))
            DbHelper.FillDataSet(_sqlText, categorySet)
            _sqlText = ConcatenateFour([Module].ut(Of String)(2032131950UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup)))), [Module].us(Of String)(1776018083UI), IntToString(recordId))
            DbHelper.FillDataSet(_sqlText, accountSet)
            _sqlText = ConcatenateFour([Module].us(Of String)(578790173UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp)))), [Module].uq(Of String)(374942387UI), IntToString(recordId))
            DbHelper.FillDataSet(_sqlText, categorySummarySet)
            _sqlText = ConcatenateFour([Module].ut(Of String)(3126745342UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup)))), [Module].us(Of String)(1776018083UI), IntToString(recordId))
            DbHelper.FillDataSet(_sqlText, accountSummarySet)

            ' The Crystal report binds to this typed dataset. The five source sets are copied into
            ' its named tables, and the source sets themselves are never bound.
            Dim reportData As New TypedDataSet

            ' For each row of the header result, an empty row is added to the target table. That
            ' row is then read back by rowIndex and filled column by column, by ordinal position.
            ' This relies on the target table starting empty and having its columns in the same
            ' order as the query result. Example: 2 rows of 3 columns become 2 target rows through
            ' 6 value copies. An empty result adds nothing. The source must contain at least one
            ' table.
            For rowIndex As Integer = 0 To GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(headerSet), 0))) - 1
                AddDataRow(GetDataRows(GetDataTable(reportData.Tables, [Module].ut(Of String)(3187810037UI))), New Object() {})
                For colIndex As Integer = 0 To GetCollectionCount(GetDataColumns(GetTableAt(GetDataTables(headerSet), 0))) - 1
                    SetRowValue(GetDataRowAt(GetDataRows(GetDataTable(reportData.Tables, [Module].ut(Of String)(3187810037UI))), rowIndex), colIndex, GetObjectValue(GetRowValue(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(headerSet), 0)), rowIndex), colIndex)))
                Next
            Next

            ' The category rows are copied the same way: one new target row per source row, with
            ' values matched by column index.
            For rowIndex As Integer = 0 To GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(categorySet), 0))) - 1
                AddDataRow(GetDataRows(GetDataTable(reportData.Tables, [Module].ur(Of String)(2315732287UI))), New Object() {})
                For colIndex As Integer = 0 To GetCollectionCount(GetDataColumns(GetTableAt(GetDataTables(categorySet), 0))) - 1
                    SetRowValue(GetDataRowAt(GetDataRows(GetDataTable(reportData.Tables, [Module].ur(Of String)(2315732287UI))), rowIndex), colIndex, GetObjectValue(GetRowValue(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(categorySet), 0)), rowIndex), colIndex)))
                Next
            Next

            ' The account rows are copied with the same row-then-column pattern. The new row is
            ' read back by rowIndex from the table named at the write step.
            For rowIndex As Integer = 0 To GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(accountSet), 0))) - 1
                AddDataRow(GetDataRows(GetDataTable(reportData.Tables, [Module].us(Of String)(1107803668UI))), New Object() {})
                For colIndex As Integer = 0 To GetCollectionCount(GetDataColumns(GetTableAt(GetDataTables(accountSet), 0))) - 1
                    SetRowValue(GetDataRowAt(GetDataRows(GetDataTable(reportData.Tables, [Module].up(Of String)(1204915643UI))), rowIndex), colIndex, GetObjectValue(GetRowValue(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(accountSet), 0)), rowIndex), colIndex)))
                Next
            Next

            ' The category summary rows are copied by position into their typed table.
            For rowIndex As Integer = 0 To GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(categorySummarySet), 0))) - 1
                AddDataRow(GetDataRows(GetDataTable(reportData.Tables, [Module].ur(Of String)(2024964998UI))), New Object() {})
                For colIndex As Integer = 0 To GetCollectionCount(GetDataColumns(GetTableAt(GetDataTables(categorySummarySet), 0))) - 1
                    SetRowValue(GetDataRowAt(GetDataRows(GetDataTable(reportData.Tables, [Module].us(Of String)(537182944UI))), rowIndex), colIndex, GetObjectValue(GetRowValue(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(categorySummarySet), 0)), rowIndex), colIndex)))
                Next
            Next

            ' The account summary rows are copied by position. This is the last of the five
            ' copies, so the typed dataset is complete before the report is loaded.
            For rowIndex As Integer = 0 To GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(accountSummarySet), 0))) - 1
                AddDataRow(GetDataRows(GetDataTable(reportData.Tables, [Module].us(Of String)(1149834629UI))), New Object() {})
                For colIndex As Integer = 0 To GetCollectionCount(GetDataColumns(GetTableAt(GetDataTables(accountSummarySet), 0))) - 1
                    SetRowValue(GetDataRowAt(GetDataRows(GetDataTable(reportData.Tables, [Module].ur(Of String)(1704301009UI))), rowIndex), colIndex, GetObjectValue(GetRowValue(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(accountSummarySet), 0)), rowIndex), colIndex)))
                Next
            Next

            ' The Crystal path uses the same startup-path trimming as the Stimulsoft path, but a
            ' different folder fragment.
            Dim rptDoc As ReportDocument = CreateCrystalReport()
            LoadCrystalReport(rptDoc, ConcatenateThree(GetLeftText(GetStartupPath(), GetStringLength(GetStartupPath()) - 9), [Module].up(Of String)(1155875696UI), reportName))
            ' The data source is set before the parameter values are applied, and both are set
            ' before the viewer is given the document.
            SetCrystalDataSource(rptDoc, reportData)

            Dim paramValues As ParameterValues = CreateParameterValues()
            Dim discreteValue As ParameterDiscreteValue = CreateParameterDiscreteValue()
            SetDiscreteValue(discreteValue, AppSettings.CompanyName)
            ' The parameter field is looked up by name. Its current values are fetched, cleared,
            ' and replaced with a single discrete value holding the company name, so no earlier
            ' value remains.
            Dim paramField As ParameterFieldDefinition = GetParameterField(GetParameterFields(GetDataDefinition(rptDoc)), [Module].ut(Of String)(265755409UI))
            paramValues = GetCurrentValues(paramField)
            ClearArrayList(paramValues)
            AddParameterValue(paramValues, discreteValue)
            ApplyCurrentValues(paramField, paramValues)

            ' The viewer belongs to the default ReportConfig form instance, so each call replaces
            ' whatever report that shared form was showing.
            SetReportSource(My.Forms.ReportConfig.CrystalViewer, rptDoc)
            RefreshControl(My.Forms.ReportConfig.CrystalViewer)
            ShowControl(My.Forms.ReportConfig)
        End If
    End Sub

    ''' <summary>
    ''' Works entirely through late binding on the sender. It first sets one property to True. Then,
    ''' if a second property equals -1 and a value read through another member is greater than 0, it
    ''' sets that second property to 0. Any sender type that exposes these members at runtime works;
    ''' if a member is missing, late binding throws at runtime.
    ''' </summary>
    Private Sub HandleFormLoad2(ByVal sender As Object, ByVal e As System.EventArgs)
        LateSetValue(sender, Nothing, [Module].ut(Of String)(3532926417UI), New Object() {True}, Nothing, Nothing)
        ' AndObject is not short-circuiting, so the nested late-bound read runs even when the
        ' first comparison is already false.
        If ObjectToBool(AndObject(CompareObjectsEqual(LateGetValue(sender, Nothing, [Module].us(Of String)(2866002936UI), New Object() {}, Nothing, Nothing, Nothing), -1, False), CompareObjectGreater(LateGetValue(LateGetValue(sender, Nothing, [Module].uq(Of String)(2210829684UI), New Object() {}, Nothing, Nothing, Nothing), Nothing, [Module].us(Of String)(1448357491UI), New Object() {}, Nothing, Nothing, Nothing), 0, False))) Then
            LateSetValue(sender, Nothing, [Module].us(Of String)(2866002936UI), New Object() {0}, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' This is a three-step chain in which each step reads the text the previous step wrote, so the
    ''' order matters. Example: base 100 plus extra 20 gives an area of 120. Adding an adjustment of
    ''' 5 gives 125, formatted with NumberFormat. Subtracting 25 in InputBox18 puts 100 in
    ''' AmountTextBox. Because the formatted middle value is parsed again, any rounding done by
    ''' NumberFormat carries into the final amount.
    ''' </summary>
    Sub RecalculateBalances()
        SetControlText(AreaBox, DoubleToString(ParseDouble(GetControlText(BaseValueBox)) + ParseDouble(GetControlText(ExtraValueBox))))
        SetControlText(InputBox19, FormatValue(ParseDouble(GetControlText(AreaBox)) + ParseDouble(GetControlText(AdjustmentBox)), AppSettings.NumberFormat))
        SetControlText(AmountTextBox, DoubleToString(ParseDouble(GetControlText(InputBox19)) - ParseDouble(GetControlText(InputBox18))))
    End Sub

    ''' <summary>
    ''' This mirrors RecalculateBalances for the secondary fields. Base plus InputBox02 gives
    ''' InputBox03. Adding DiscountBox gives GrossBox, formatted. NetBox is GrossBox minus DepthBox.
    ''' Example: 200 + 50 = 250; adding 10 gives 260; subtracting 60 gives 200.
    ''' </summary>
    Sub RecalculateSecondaryTotals()
        SetControlText(InputBox03, DoubleToString(ParseDouble(GetControlText(BaseAmountBox)) + ParseDouble(GetControlText(InputBox02))))
        SetControlText(GrossBox, FormatValue(ParseDouble(GetControlText(InputBox03)) + ParseDouble(GetControlText(DiscountBox)), AppSettings.NumberFormat))
        SetControlText(NetBox, DoubleToString(ParseDouble(GetControlText(GrossBox)) - ParseDouble(GetControlText(DepthBox))))
    End Sub

    ''' <summary>
    ''' Checks run in this order: a choice must be selected, the amount must be non-zero, the
    ''' available balance is fetched and checked when that mode is on, and a code must resolve to an
    ''' id. Each failure shows a message and stops before any database write. Once all checks pass,
    ''' the record is saved, the inputs are cleared, the report is re-run and the details are
    ''' reloaded.
    ''' </summary>
    Private Sub HandleSaveClick2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A SelectedIndex of -1 means nothing is selected. SaveRecord indexes _districtDataSet
        ' with this index, so it must not run without a selection.
        If GetSelectedIndex(ChoiceBox03) = -1 Then
            ShowMessage([Module].uq(Of String)(2814771052UI), MsgBoxStyle.Information, Nothing)
            FocusControl(ChoiceBox03)
            Exit Sub
        End If

        ' An amount of exactly zero is rejected. Negative amounts pass this check.
        If ParseDouble(GetControlText(AmountBox)) = 0 Then
            ShowMessage([Module].ur(Of String)(3286338511UI), MsgBoxStyle.Information, Nothing)
            FocusControl(AmountBox)
            Exit Sub
        End If
        _sqlText = JoinStrings([Module].uq(Of String)(1717240643UI), DoubleToString(ParseDouble(GetControlText(IdLabel))))

        ' The value from the database replaces whatever RecalculateBalances put in AmountTextBox,
        ' so the comparison below uses the balance as stored.
        SetControlText(AmountTextBox, ObjectToString(DbHelper.ExecuteScalar(_sqlText)))

        ' The balance limit applies only when BalanceCheckMode matches one fixed value. Only an
        ' amount strictly greater than the fetched balance is blocked. Example: with a balance of
        ' 400, an amount of 500 is rejected and an amount of 400 is allowed.
        If CompareStrings(AppSettings.BalanceCheckMode, [Module].ut(Of String)(2024789746UI), False) = 0 AndAlso ParseDouble(GetControlText(AmountBox)) > ParseDouble(GetControlText(AmountTextBox)) Then
            ShowMessage([Module].ur(Of String)(169388721UI), MsgBoxStyle.Information, Nothing)
            FocusControl(AmountBox)
            Exit Sub
        End If

        Dim newStr As String = ""
        ' The note passed to SaveRecord wraps the period start and end dates, each formatted with
        ' ShortDateFormat, in fixed fragments. SaveRecord embeds it in the entry insert.
        newStr = ConcatenateStrings(New String() {[Module].us(Of String)(2528351475UI), FormatValue(AppSettings.PeriodStart, AppSettings.ShortDateFormat), [Module].ut(Of String)(2134043948UI), FormatValue(AppSettings.PeriodEnd, AppSettings.ShortDateFormat), [Module].ut(Of String)(477316574UI)})

        ' An id of 0 is treated as not found. The save stops here, before SaveRecord has written
        ' anything.
        Dim x As Integer = LookupIdByCode([Module].up(Of String)(416018224UI))
        If x = 0 Then
            ShowMessage([Module].uq(Of String)(2664142144UI), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        ' The label text is rounded before CInt, so a fractional value becomes a whole record id.
        ' The same conversion is repeated for RunReport below.
        SaveRecord(CInt(RoundValue(ParseDouble(GetControlText(IdLabel)))), x, GetControlText(InputBox17), newStr, FormatValue(GetPickerValue(DatePicker), AppSettings.DateFormat))
        ShowMessage([Module].ur(Of String)(1668070216UI), MsgBoxStyle.Information, Nothing)

        ' The amount and InputBox25 are cleared only after a successful save. Both are read inside
        ' SaveRecord and InsertDetailRecord, so clearing them earlier would post empty values.
        ClearTextBox(AmountBox)
        ClearTextBox(InputBox25)
        RunReport(AppSettings.DefaultFilter, CInt(RoundValue(ParseDouble(GetControlText(IdLabel)))))
        FocusControl(RecordsGrid)
        LoadRecordDetails()
    End Sub

    ''' <summary>
    ''' Performs a fixed sequence of dependent writes. It resolves the target ids from the selected
    ''' choice's kind, inserts an entry to get entryId, and inserts the detail row. It then inserts
    ''' a history row to get historyId, calls a stored procedure, rewrites three totals and the
    ''' amounts, fetches linkId, and stores a text built from the record's detail rows. Each step
    ''' uses ids from earlier steps, so the order cannot change.
    ''' </summary>
    Sub SaveRecord(ByVal recordId As Integer, ByVal accountId As Integer, ByVal codeText As String, ByVal note As String, ByVal dateText As String)
        ' The kind is read from the _districtDataSet row at ChoiceBox03's selected index. This
        ' assumes the choice box items line up one to one with that table's rows.
        Dim kindValue As Object = GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_districtDataSet), 0)), GetSelectedIndex(ChoiceBox03)), [Module].us(Of String)(773490888UI))
        ' All three ids default to 0. A kind that matches none of the branches below leaves them
        ' at 0, and the save still continues with those zeros.
        Dim targetId As Integer = 0
        Dim lookupId As Integer = 0
        Dim choiceId As Integer = 0

        ' Kinds 4 and 12 share one query for targetId, and kind 13 uses another. Both paths take
        ' lookupId from CategoryLookUp and choiceId from the selected value. Example: kind 12
        ' takes the first branch, while kind 7 skips every branch and keeps the zeros.
        If ObjectToBool(CompareObjectsEqual(kindValue, 4, False)) OrElse ObjectToBool(CompareObjectsEqual(kindValue, 12, False)) Then
            ' The selected value is appended directly to the query text, and the scalar result is
            ' converted to Integer.
            _sqlText = ObjectToString(ConcatenateObjects([Module].ur(Of String)(4128743678UI), GetSelectedValue(ChoiceBox03)))
            targetId = ObjectToInt(DbHelper.ExecuteScalar(_sqlText))
            lookupId = ObjectToInt(GetEditValue(CategoryLookUp))
            choiceId = ObjectToInt(GetSelectedValue(ChoiceBox03))
        ElseIf ObjectsEqualConditional(kindValue, 13, False) Then
            _sqlText = ObjectToString(ConcatenateObjects([Module].ur(Of String)(1907243816UI), GetSelectedValue(ChoiceBox03)))
            targetId = ObjectToInt(DbHelper.ExecuteScalar(_sqlText))
            lookupId = ObjectToInt(GetEditValue(CategoryLookUp))
            choiceId = ObjectToInt(GetSelectedValue(ChoiceBox03))
        ElseIf ObjectsEqualConditional(kindValue, 14, False) Then
            ' Kind 14 stops with a message before any insert, so nothing is written for it.
            ShowMessage([Module].up(Of String)(1151714394UI), MsgBoxStyle.Information, Nothing)
            FocusControl(ChoiceBox03)
            Exit Sub
        End If

        Dim entryId As Integer = 0
        ' The new entry row carries targetId, the period note and the branch. Its id comes back as
        ' a scalar and is needed by every later insert.
        _sqlText = ConcatenateStrings(New String() {[Module].us(Of String)(4016470018UI), IntToString(targetId), [Module].us(Of String)(4136593719UI), note, [Module].us(Of String)(2134454278UI), IntToString(AppSettings.BranchId)})
        entryId = ObjectToInt(DbHelper.ExecuteScalar(_sqlText))

        ' The detail insert must follow the entry insert because it passes entryId. It also
        ' resolves the formula template from the form's controls.
        InsertDetailRecord(targetId, choiceId, lookupId, entryId, recordId, dateText)

        ' The history insert records the target, entry, branch, machine name and user. The id it
        ' returns is passed to the stored procedure below.
        _sqlText = ConcatenateStrings(New String() {[Module].uq(Of String)(1392329969UI), IntToString(targetId), [Module].us(Of String)(3692065878UI), IntToString(entryId), [Module].uq(Of String)(2074739796UI), IntToString(AppSettings.BranchId), [Module].us(Of String)(370216186UI), GetComputerName(My.Computer), [Module].ur(Of String)(3349103146UI), AppSettings.UserName, [Module].ut(Of String)(477316574UI)})
        Dim historyId As Integer = ObjectToInt(DbHelper.ExecuteScalar(_sqlText))

        ' SetCommand starts a new stored-procedure command, and ExecuteNonQuery below runs it with
        ' the seven parameters added in between. AmountBox supplies the only numeric amount.
        DbHelper.SetCommand([Module].ur(Of String)(2677878468UI), CommandKind.StoredProcedure)
        DbHelper.AddParameter([Module].us(Of String)(965055141UI), SqlDataType.int, recordId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(2612364489UI), SqlDataType.int, historyId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(2081395540UI), SqlDataType.int, targetId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(3315532505UI), SqlDataType.int, [Module].up(Of String)(857781897UI), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(2708353524UI), SqlDataType.float, ParseDouble(GetControlText(AmountBox)), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(1854110823UI), SqlDataType.varchar, [Module].ut(Of String)(1681570356UI), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(4282669185UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.ExecuteNonQuery()

        Dim debitTotal As Double = 0
        Dim creditTotal As Double = 0
        Dim balanceTotal As Double = 0

        ' The three totals are fetched by separate scalar queries keyed by recordId. The first and
        ' third queries share the same closing fragment.
        _sqlText = ConcatenateThree([Module].ut(Of String)(2204672586UI), IntToString(recordId), [Module].ur(Of String)(2628242572UI))
        debitTotal = ObjectToDouble(DbHelper.ExecuteScalar(_sqlText))
        _sqlText = ConcatenateThree([Module].uq(Of String)(3527274320UI), IntToString(recordId), [Module].ut(Of String)(2061886954UI))
        creditTotal = ObjectToDouble(DbHelper.ExecuteScalar(_sqlText))
        _sqlText = ConcatenateThree([Module].up(Of String)(3718905536UI), IntToString(recordId), [Module].ur(Of String)(2628242572UI))
        balanceTotal = ObjectToDouble(DbHelper.ExecuteScalar(_sqlText))

        ' All three totals are written back to the record in one update. The stored procedure
        ' above has already run, so the totals include the new posting.
        _sqlText = ConcatenateStrings(New String() {[Module].ur(Of String)(2687321978UI), DoubleToString(debitTotal), [Module].ur(Of String)(867976494UI), DoubleToString(creditTotal), [Module].us(Of String)(4117200171UI), DoubleToString(balanceTotal), [Module].up(Of String)(928892560UI), IntToString(recordId)})
        DbHelper.ExecuteCommand(_sqlText)

        ' The entered amount is written twice in this update, once into each of two places.
        _sqlText = ConcatenateStrings(New String() {[Module].ut(Of String)(175084919UI), DoubleToString(ParseDouble(GetControlText(AmountBox))), [Module].ur(Of String)(2662930118UI), DoubleToString(ParseDouble(GetControlText(AmountBox))), [Module].ur(Of String)(1134351923UI), IntToString(recordId)})
        DbHelper.ExecuteCommand(_sqlText)

        ' linkId identifies the row that receives the formula text at the end. It is found from
        ' the category value, the accountId resolved in HandleSaveClick2, and the record id.
        _sqlText = ConcatenateStrings(New String() {[Module].uq(Of String)(1727369882UI), DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp)))), [Module].us(Of String)(1527866591UI), IntToString(accountId), [Module].uq(Of String)(1578469243UI), IntToString(recordId)})
        Dim linkId As Integer = ObjectToInt(DbHelper.ExecuteScalar(_sqlText))

        Dim detailSet As DataSet = CreateDataSet()
        ' These detail rows feed the loop that builds formulaText.
        _sqlText = ConcatenateThree([Module].ut(Of String)(2217723314UI), IntToString(recordId), [Module].up(Of String)(1875476333UI))
        DbHelper.FillDataSet(_sqlText, detailSet)

        ' formulaText is built across all detail rows. Row 0 replaces the text, and every later
        ' row appends a separator fragment followed by its own pattern. The first-row test uses
        ' rowIndex, not whether the text is still empty. If there are no rows, the loop adds
        ' nothing.
        Dim formulaText As String = ""
        For rowIndex As Integer = 0 To GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(detailSet), 0))) - 1
            ' There are three patterns. A row whose compared column differs from _currentAccountId
            ' and whose other column is non-zero contributes three fields. A differing row whose
            ' other column is zero contributes two fields. A row that matches _currentAccountId
            ' contributes two different fields. Example: three rows give row 0's pattern, then
            ' separator plus row 1, then separator plus row 2.
            If Not ObjectsEqualConditional(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].ut(Of String)(1280579962UI)), _currentAccountId, False) Then
                If Not ObjectsEqualConditional(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].ur(Of String)(98078920UI)), 0, False) Then
                    If rowIndex <> 0 Then
                        formulaText = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(
                            JoinStrings(formulaText, [Module].uq(Of String)(690196315UI)),
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].uq(Of String)(1513694363UI))),
                            [Module].us(Of String)(2772386464UI)),
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].ut(Of String)(1093196932UI))),
                            [Module].ut(Of String)(668590131UI)),
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].up(Of String)(3012648861UI))),
                            [Module].ut(Of String)(293824071UI)))
                    Else
                        formulaText = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].ut(Of String)(1850150249UI)),
                            [Module].ur(Of String)(2186033990UI)),
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].ur(Of String)(3901201738UI))),
                            [Module].ur(Of String)(46024517UI)),
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].us(Of String)(3291219458UI))),
                            [Module].uq(Of String)(3253722709UI)))
                    End If
                Else
                    ' In the zero-valued case, the first row starts with the same column that the
                    ' non-zero case uses as its first field for later rows.
                    If rowIndex <> 0 Then
                        formulaText = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(
                            JoinStrings(formulaText, [Module].uq(Of String)(690196315UI)),
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].up(Of String)(1392041492UI))),
                            [Module].up(Of String)(943028687UI)),
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].up(Of String)(3043659747UI))),
                            [Module].up(Of String)(815185978UI)))
                    Else
                        formulaText = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].uq(Of String)(1513694363UI)),
                            [Module].ut(Of String)(1972850144UI)),
                            GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].ur(Of String)(3901201738UI))),
                            [Module].ur(Of String)(3714612185UI)))
                    End If
                End If
            Else
                If rowIndex <> 0 Then
                    formulaText = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(
                        JoinStrings(formulaText, [Module].uq(Of String)(690196315UI)),
                        GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].ur(Of String)(3565589399UI))),
                        [Module].ut(Of String)(1972850144UI)),
                        GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].us(Of String)(1026549292UI))),
                        [Module].ut(Of String)(293824071UI)))
                Else
                    formulaText = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(
                        GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].ur(Of String)(3565589399UI)),
                        [Module].us(Of String)(2772386464UI)),
                        GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(detailSet), 0)), rowIndex), [Module].up(Of String)(3043659747UI))),
                        [Module].up(Of String)(815185978UI)))
                End If
            End If
        Next

        ' The finished text is written to the row identified by linkId in a single update.
        _sqlText = ConcatenateFour([Module].ur(Of String)(4036727246UI), formulaText, [Module].ut(Of String)(1046842976UI), IntToString(linkId))
        DbHelper.ExecuteCommand(_sqlText)
        ' ActiveCheck is cleared after each save, so the next call to InsertDetailRecord sends the
        ' unchecked parameter unless the user checks it again.
        SetCheckedState(ActiveCheck, False)
    End Sub

    ''' <summary>
    ''' Starts from AppSettings.FormulaTemplate every time, so _formulaText never keeps
    ''' substitutions from an earlier call. Each pass takes the first token, spanning from its start
    ''' marker through its end marker, and replaces every occurrence of it with a control's value.
    ''' Example: markers at positions 4 and 10 give a 7-character token. An unrecognized token ends
    ''' the loop, which would otherwise find the same token forever.
    ''' </summary>
    Sub ResolveFormulaTokens()
        _formulaText = AppSettings.FormulaTemplate
        While ContainsText(_formulaText, [Module].us(Of String)(827118710UI))
            Dim token As String = GetSubstring(_formulaText, IndexOfText(_formulaText, [Module].uq(Of String)(4003464612UI)), IndexOfText(_formulaText, [Module].ur(Of String)(764927298UI)) - IndexOfText(_formulaText, [Module].us(Of String)(827118710UI)) + 1)
            If EqualStrings(token, [Module].ur(Of String)(779875648UI)) Then
                ' The numeric token is replaced with InputBox17's text parsed and converted back
                ' to a string, so non-numeric text there does not pass through unchanged.
                _formulaText = ReplaceText(_formulaText, token, DoubleToString(ParseDouble(GetControlText(InputBox17))))
            ElseIf EqualStrings(token, [Module].ur(Of String)(2308453843UI)) Then
                ' The remaining tokens take the trimmed display text of CodePrefixBox, TypeLookup,
                ' ClassLookup or ProductLookup.
                _formulaText = ReplaceText(_formulaText, token, TrimText(GetControlText(CodePrefixBox)))
            ElseIf EqualStrings(token, [Module].ur(Of String)(2614169482UI)) Then
                _formulaText = ReplaceText(_formulaText, token, TrimText(GetControlText(TypeLookup)))
            ElseIf EqualStrings(token, [Module].up(Of String)(2321200831UI)) Then
                _formulaText = ReplaceText(_formulaText, token, TrimText(GetControlText(ClassLookup)))
            ElseIf EqualStrings(token, [Module].up(Of String)(2193358122UI)) Then
                _formulaText = ReplaceText(_formulaText, token, TrimText(GetControlText(ProductLookup)))
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' ResolveFormulaTokens must run first because _formulaText is one of the parameters.
    ''' SetCommand comes before every AddParameter call, and ExecuteNonQuery at the end runs the
    ''' call with all of them. AmountBox supplies three float parameters. dateText is passed, as
    ''' text, to several DateTime parameters.
    ''' </summary>
    Sub InsertDetailRecord(ByVal targetId As Integer, ByVal choiceId As Integer, ByVal lookupId As Integer, ByVal entryId As Integer, ByVal recordId As Integer, ByVal dateText As String)
        ResolveFormulaTokens()
        DbHelper.SetCommand([Module].up(Of String)(364333414UI), CommandKind.StoredProcedure)
        ' The same dateText is sent to two date parameters, so both dates are identical for a
        ' posting from this form.
        DbHelper.AddParameter([Module].up(Of String)(337564660UI), SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(2616952487UI), SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(2081395540UI), SqlDataType.int, targetId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(2260344419UI), SqlDataType.int, entryId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(1109918762UI), SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(1216319934UI), SqlDataType.float, ParseDouble(GetControlText(AmountBox)), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(2574691090UI), SqlDataType.int, choiceId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(651621911UI), SqlDataType.float, ParseDouble(GetControlText(AmountBox)), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(582913116UI), SqlDataType.int, lookupId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(2224194409UI), SqlDataType.varchar, _formulaText, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(3889409681UI), SqlDataType.varchar, TrimText(GetControlText(InputBox25)), ParamDirection.Input, True)
        ' entryId is sent again here as a varchar parameter, in addition to the int parameter
        ' above.
        DbHelper.AddParameter([Module].ut(Of String)(753929508UI), SqlDataType.varchar, entryId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(1594906192UI), SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(4241650930UI), SqlDataType.int, recordId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(1490210179UI), SqlDataType.varchar, [Module].ur(Of String)(2606061946UI), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(1810874168UI), SqlDataType.float, ParseDouble(GetControlText(AmountBox)), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(3033736724UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(1820795953UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(4099009919UI), SqlDataType.varchar, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(14380206UI), SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(1655661499UI), SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(3552236855UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' In one approval mode, a fixed status is sent along with dateText as the date. In any
        ' other mode, a different status is sent with DBNull as the date.
        If CompareStrings(AppSettings.ApprovalMode, [Module].ut(Of String)(2558887728UI), False) = 0 Then
            DbHelper.AddParameter([Module].up(Of String)(397908333UI), SqlDataType.varchar, [Module].uq(Of String)(1782541917UI), ParamDirection.Input, True)
            DbHelper.AddParameter([Module].ut(Of String)(4106431116UI), SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        Else
            DbHelper.AddParameter([Module].up(Of String)(397908333UI), SqlDataType.varchar, [Module].us(Of String)(3678983015UI), ParamDirection.Input, True)
            DbHelper.AddParameter([Module].uq(Of String)(2270473658UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        DbHelper.AddParameter([Module].ur(Of String)(1780977468UI), SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        ' The timestamp is the current local time, formatted as text using DateFormat plus a fixed
        ' suffix.
        DbHelper.AddParameter([Module].up(Of String)(888605245UI), SqlDataType.DateTime, Date.Now.ToString(JoinStrings(AppSettings.DateFormat, [Module].us(Of String)(2510538745UI))), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(3883045204UI), SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' ActiveCheck decides which of two parameter names is added. When it is checked, that
        ' parameter gets a fixed value; otherwise the other parameter gets an empty string.
        If ActiveCheck.Checked Then
            DbHelper.AddParameter([Module].us(Of String)(1342720426UI), SqlDataType.varchar, [Module].ut(Of String)(3709155709UI), ParamDirection.Input, True)
        Else
            DbHelper.AddParameter([Module].up(Of String)(2402043829UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        End If
        DbHelper.AddParameter([Module].up(Of String)(632919827UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The branch id from settings is sent, matching the branch embedded in the entry and
        ' history inserts.
        DbHelper.AddParameter([Module].up(Of String)(2433242253UI), SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(1104136071UI), SqlDataType.varchar, [Module].ur(Of String)(2752620218UI), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(2843351596UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(1124701140UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Has the same shape as InsertDetailRecord but calls a different stored procedure. BalanceBox
    ''' replaces AmountBox for the float amounts, InputBox23 replaces InputBox25, and
    ''' SecondaryActiveCheck replaces ActiveCheck. Some parameter names are the same as in
    ''' InsertDetailRecord and others differ.
    ''' </summary>
    Sub InsertSecondaryRecord(ByVal targetId As Integer, ByVal choiceId As Integer, ByVal lookupId As Integer, ByVal entryId As Integer, ByVal recordId As Integer, ByVal dateText As String)
        ResolveFormulaTokens()
        DbHelper.SetCommand([Module].uq(Of String)(2400603713UI), CommandKind.StoredProcedure)
        DbHelper.AddParameter([Module].ut(Of String)(4104560457UI), SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(184359221UI), SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(2214034658UI), SqlDataType.int, targetId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(2027236395UI), SqlDataType.int, entryId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(3362819260UI), SqlDataType.int, 0, ParamDirection.Input, True)
        ' BalanceBox's parsed value fills this and the other amount parameters below.
        DbHelper.AddParameter([Module].uq(Of String)(1216319934UI), SqlDataType.float, ParseDouble(GetControlText(BalanceBox)), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(1503461628UI), SqlDataType.int, choiceId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(1584980864UI), SqlDataType.float, ParseDouble(GetControlText(BalanceBox)), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(2429733275UI), SqlDataType.int, lookupId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(191780418UI), SqlDataType.varchar, _formulaText, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(2620338611UI), SqlDataType.varchar, TrimText(GetControlText(InputBox23)), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(3827450346UI), SqlDataType.varchar, entryId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(3578036574UI), SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(2568023796UI), SqlDataType.int, recordId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ur(Of String)(1490210179UI), SqlDataType.varchar, [Module].ur(Of String)(2606061946UI), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(895640824UI), SqlDataType.float, ParseDouble(GetControlText(BalanceBox)), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(3690807881UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(2039434033UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(4099009919UI), SqlDataType.varchar, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(1583057241UI), SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(1763030036UI), SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].us(Of String)(2291619799UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The approval mode check here matches the one in InsertDetailRecord, but it sends
        ' different status values and parameter names.
        If CompareStrings(AppSettings.ApprovalMode, [Module].ut(Of String)(2558887728UI), False) = 0 Then
            DbHelper.AddParameter([Module].up(Of String)(397908333UI), SqlDataType.varchar, [Module].us(Of String)(3192424213UI), ParamDirection.Input, True)
            DbHelper.AddParameter([Module].ur(Of String)(543166562UI), SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        Else
            DbHelper.AddParameter([Module].ur(Of String)(3003840024UI), SqlDataType.varchar, [Module].uq(Of String)(3870590887UI), ParamDirection.Input, True)
            DbHelper.AddParameter([Module].up(Of String)(2923751627UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        DbHelper.AddParameter([Module].ur(Of String)(1780977468UI), SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(3764175848UI), SqlDataType.DateTime, Date.Now.ToString(JoinStrings(AppSettings.DateFormat, [Module].ut(Of String)(1429047787UI))), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].up(Of String)(1645324537UI), SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' When SecondaryActiveCheck is checked, a fixed value is sent under one parameter name;
        ' otherwise an empty string is sent under another.
        If SecondaryActiveCheck.Checked Then
            DbHelper.AddParameter([Module].uq(Of String)(3526437136UI), SqlDataType.varchar, [Module].us(Of String)(1427737215UI), ParamDirection.Input, True)
        Else
            DbHelper.AddParameter([Module].us(Of String)(1342720426UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        End If
        DbHelper.AddParameter([Module].us(Of String)(1829279228UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(3063546678UI), SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].ut(Of String)(3124962453UI), SqlDataType.varchar, [Module].up(Of String)(1333094611UI), ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(2793140739UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter([Module].uq(Of String)(3407567780UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Executes the stored procedure built since SetCommand. Nothing in this method clears
        ' SecondaryActiveCheck afterwards.
        DbHelper.ExecuteNonQuery()
    End Sub

End Class
