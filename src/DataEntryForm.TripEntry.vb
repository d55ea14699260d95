' Backs a data-entry form whose records pass between a main grid, a set of text boxes, labels and
' date pickers, and three auxiliary grids (rate, extra and detail). The form moves between three
' states held in EditMode: -1 when idle after a reset, 1 after Add, and 0 after Edit. Selecting a
' main-grid row copies its cells into the inputs and refills the detail grid. Save validates the
' inputs in a fixed order, checks for a duplicate, then writes through the unshown
' SubmitStoredCalculation when EditMode is 1 and through SaveRecordToDatabase otherwise, and
' finally reloads the list and resets the inputs. Every query is built into the shared SqlText
' field and run through Database, so each method overwrites SqlText before using it.
Partial Class DataEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Persists the current inputs in two steps: a parameterised stored-procedure call, then a
    ''' second SQL statement built by concatenation from many of the same inputs. Both run on every
    ''' call, in that order, with no check between them on the result of the first.
    ''' </summary>
    Public Sub SaveRecordToDatabase()
        ' BeginCommand has to come before the AddParameter calls and ExecuteCommand, because those
        ' calls add to and run the command it opens.
        Database.BeginCommand([Module].Text2(Of String)(2213929788UI), CommandKind.StoredProcedure)
        ' Numeric fields are read as text and passed through ToNumber before being boxed as
        ' Object, so the stored procedure gets numbers rather than raw strings.
        Database.AddParameter([Module].Text5(Of String)(3624018203UI), SqlDataType.int, CType(ToNumber(GetText(BarcodeTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(2717108182UI), SqlDataType.DateTime, GetText(ExpiryDatePicker), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(3690225786UI), SqlDataType.int, CType(ToNumber(GetText(RecordIdTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(1595286259UI), SqlDataType.int, CType(ToNumber(GetText(BinLabel)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(611047329UI), SqlDataType.int, CType(ToNumber(GetText(OriginIdTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(1229777220UI), SqlDataType.int, CType(ToNumber(GetText(DestinationIdTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(624476449UI), SqlDataType.int, CType(ToNumber(GetText(RouteIdTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text1(Of String)(2385961235UI), SqlDataType.int, CType(ToNumber(GetText(FaxLabel)), Object), ParamDirection.Input, True)
        ' Text parameters are trimmed but not quote-escaped here, because they travel as
        ' parameters and not as text inside the SQL.
        Database.AddParameter([Module].Text5(Of String)(3781716445UI), SqlDataType.varchar, TrimText(GetText(VehicleTextBox)), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(1565389559UI), SqlDataType.varchar, TrimText(GetText(DriverTextBox)), ParamDirection.Input, True)
        ' The constant 15 is sent for this parameter and for the next one, whatever the inputs
        ' hold.
        Database.AddParameter([Module].Text1(Of String)(1884927361UI), SqlDataType.int, CType(15, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(1999309283UI), SqlDataType.int, CType(15, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(3983941869UI), SqlDataType.float, CType(ToNumber(GetText(WeightTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(3354838343UI), SqlDataType.float, CType(ToNumber(GetText(DistanceTextBox)), Object), ParamDirection.Input, True)
        ' The next three parameters read the rate grid by row index, from rows 0, 1 and 2, each
        ' through a named column. ConfigureGridColumns must already have created these rows, or
        ' GetRow would have no row at that index.
        Database.AddParameter([Module].Text1(Of String)(1491062272UI), SqlDataType.float, CType(ToDouble(UnwrapValue(GetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 0)), [Module].Text5(Of String)(1952422104UI))))), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(603397592UI), SqlDataType.float, CType(ToDouble(UnwrapValue(GetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 1)), [Module].Text2(Of String)(3398035350UI))))), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(3849619541UI), SqlDataType.float, CType(ToDouble(UnwrapValue(GetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 2)), [Module].Text3(Of String)(2342197038UI))))), Object), ParamDirection.Input, True)
        ' Zero-valued float parameters here and below are sent as fixed literals and do not depend
        ' on any control.
        Database.AddParameter([Module].Text1(Of String)(361151815UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        ' Rate grid row 3 is read here, after a fixed zero parameter, so the rate values are not
        ' sent in one contiguous block.
        Database.AddParameter([Module].Text5(Of String)(963549798UI), SqlDataType.float, CType(ToDouble(UnwrapValue(GetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 3)), [Module].Text4(Of String)(263693896UI))))), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(1228952468UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(3017730410UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(2087847978UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(1473992082UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text1(Of String)(2703668425UI), SqlDataType.float, CType(ToNumber(GetText(FuelTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(332750634UI), SqlDataType.float, CType(ToNumber(GetText(GroupTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(2602123276UI), SqlDataType.float, CType(ToNumber(GetText(BinTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text1(Of String)(2054117918UI), SqlDataType.float, CType(ToNumber(GetText(BatchTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(1058483674UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(2620312280UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(2995078340UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(2251562587UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(2314447152UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(2433316508UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(2278985842UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(861340397UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(4045888054UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(416812556UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(2825853534UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(729733031UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(1646879948UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(356873526UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(262327140UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(4249439281UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        ' Reads row 0 of the extra grid, which is the only row ConfigureSecondaryGrid adds.
        Database.AddParameter([Module].Text5(Of String)(1293788676UI), SqlDataType.float, CType(ToDouble(UnwrapValue(GetCellValue(GetCell(GetCells(GetRow(GetRows(ExtraGrid), 0)), [Module].Text4(Of String)(2888829981UI))))), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(3037792527UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(1308631070UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text1(Of String)(2852185058UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(3167618976UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(3931004323UI), SqlDataType.float, CType(ToNumber(GetText(TollTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(3024135911UI), SqlDataType.float, CType(ToNumber(GetText(RowTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text1(Of String)(689195967UI), SqlDataType.float, CType(ToNumber(GetText(LoadingTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text3(Of String)(3987966610UI), SqlDataType.float, CType(ToNumber(GetText(ColumnTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(2223282629UI), SqlDataType.float, CType(ToNumber(GetText(DiscountTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(1203993586UI), SqlDataType.float, CType(ToNumber(GetText(BalanceTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(2028478402UI), SqlDataType.float, CType(ToNumber(GetText(CodeTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(2403244462UI), SqlDataType.float, CType(ToNumber(GetText(SurchargeTextBox)), Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(4123346398UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        ' Sends an empty string as a varchar, unlike the numeric placeholders around it, which
        ' send 0.
        Database.AddParameter([Module].Text2(Of String)(2334705630UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(867745898UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text4(Of String)(3745067749UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text2(Of String)(1859228206UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(4239968777UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        Database.AddParameter([Module].Text5(Of String)(2373559674UI), SqlDataType.float, CType(0, Object), ParamDirection.Input, True)
        ' The branch comes from AppSettings.BranchId and not from any control, so every save is
        ' tied to the current branch.
        Database.AddParameter([Module].Text3(Of String)(1392412543UI), SqlDataType.int, CType(AppSettings.BranchId, Object), ParamDirection.Input, True)
        ' AddressLabel supplies the last parameter. Its text is the value LoadSelectedRecord
        ' copied from the selected grid row, or the text ResetInputState sets.
        Database.AddParameter([Module].Text1(Of String)(2826033870UI), SqlDataType.int, CType(ToNumber(GetText(AddressLabel)), Object), ParamDirection.Input, True)
        ' Runs the stored procedure built above. The concatenated statement below runs only after
        ' this call returns.
        Database.ExecuteCommand()
        ' Builds the follow-up statement by interleaving constant fragments with values. Numbers
        ' go through ToNumber and then NumberToString, and the vehicle and driver text has each
        ' single quote doubled so that a name such as O'Neil becomes O''Neil and does not close
        ' the quoted SQL literal early.
        SqlText = ConcatAll(New String() {[Module].Text5(Of String)(3002508314UI), NumberToString(ToNumber(GetText(WeightTextBox))), [Module].Text1(Of String)(646170020UI), NumberToString(ToNumber(GetText(DistanceTextBox))), [Module].Text4(Of String)(1637904607UI), NumberToString(ToNumber(GetText(OriginIdTextBox))), [Module].Text3(Of String)(2209112960UI), NumberToString(ToNumber(GetText(DestinationIdTextBox))), [Module].Text2(Of String)(2901346205UI), NumberToString(ToNumber(GetText(RouteIdTextBox))), [Module].Text3(Of String)(2760750838UI), NumberToString(ToNumber(GetText(FaxLabel))), [Module].Text5(Of String)(2425516830UI), Replace(TrimText(GetText(VehicleTextBox)), "'", "''"), [Module].Text5(Of String)(2800282890UI), Replace(TrimText(GetText(DriverTextBox)), "'", "''"), [Module].Text1(Of String)(518327311UI), IntToString(AppSettings.BranchId), [Module].Text5(Of String)(3167627753UI), NumberToString(ToNumber(GetText(RecordIdTextBox)))})
        Database.ExecuteSql(SqlText)
    End Sub
    ''' <summary>
    ''' Runs up to three scalar checks keyed on the AddressLabel value, in order, and executes the
    ''' final statement only when all three return 0. A check returning more than 0 shows its own
    ''' message and stops, so at most one message appears per call.
    ''' </summary>
    Public Sub InsertIfUnique()
        ' Combines the AddressLabel number with _recordCode, which LoadForm sets through
        ' CountByCode. LoadForm therefore has to run before this method.
        SqlText = Concat4([Module].Text4(Of String)(3104599878UI), NumberToString(ToNumber(GetText(AddressLabel))), [Module].Text4(Of String)(1527866591UI), IntToString(_recordCode))
        ' Any positive scalar result counts as a hit. For example, 0 moves on to the next check,
        ' while 1 or 12 both show the message.
        If ToInteger(Database.ExecuteScalar(SqlText)) > 0 Then
            ShowMessage([Module].Text3(Of String)(592295737UI), MsgBoxStyle.Information, Nothing)
        Else
            SqlText = Concat2([Module].Text2(Of String)(4038440327UI), NumberToString(ToNumber(GetText(AddressLabel))))
            If ToInteger(Database.ExecuteScalar(SqlText)) > 0 Then
                ShowMessage([Module].Text1(Of String)(3918395644UI), MsgBoxStyle.Information, Nothing)
            Else
                SqlText = Concat2([Module].Text5(Of String)(477465783UI), NumberToString(ToNumber(GetText(AddressLabel))))
                If ToInteger(Database.ExecuteScalar(SqlText)) > 0 Then
                    ShowMessage([Module].Text4(Of String)(3188661800UI), MsgBoxStyle.Information, Nothing)
                Else
                    ' Reached only when all three guard queries returned 0 or less for this
                    ' AddressLabel value.
                    SqlText = Concat2([Module].Text5(Of String)(2215870209UI), NumberToString(ToNumber(GetText(AddressLabel))))
                    Database.ExecuteSql(SqlText)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Seeds the rate grid with four rows, at indices 0 to 3, and gives each row a constant text in
    ''' one column and 0 in another. SaveRecordToDatabase, LoadSelectedRecord and ResetInputState
    ''' all index these rows directly, so the row count and order matter to them.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        AddRows(GetRows(RateGrid), 4)
        SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 0)), [Module].Text5(Of String)(86013001UI)), [Module].Text2(Of String)(2612008055UI))
        SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 0)), [Module].Text4(Of String)(263693896UI)), CType(0, Object))
        SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 1)), [Module].Text3(Of String)(2036481399UI)), [Module].Text3(Of String)(4244483983UI))
        SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 1)), [Module].Text1(Of String)(3421160935UI)), CType(0, Object))
        SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 2)), [Module].Text4(Of String)(3141015747UI)), [Module].Text3(Of String)(1172379243UI))
        SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 2)), [Module].Text1(Of String)(3421160935UI)), CType(0, Object))
        SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 3)), [Module].Text1(Of String)(767474932UI)), [Module].Text2(Of String)(2017661275UI))
        SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 3)), [Module].Text3(Of String)(2342197038UI)), CType(0, Object))
    End Sub
    ''' <summary>
    ''' Seeds the extra grid with a single row, index 0, holding a constant text and 0. Save and
    ''' load read only that row.
    ''' </summary>
    Public Sub ConfigureSecondaryGrid()
        AddRows(GetRows(ExtraGrid), 1)
        SetCellValue(GetCell(GetCells(GetRow(GetRows(ExtraGrid), 0)), [Module].Text5(Of String)(3241839723UI)), [Module].Text2(Of String)(1521925373UI))
        SetCellValue(GetCell(GetCells(GetRow(GetRows(ExtraGrid), 0)), [Module].Text1(Of String)(2843969162UI)), CType(0, Object))
    End Sub
    ''' <summary>
    ''' Runs once on form load. It sets the date range from AppSettings, seeds the auxiliary grids,
    ''' binds the combos, caches two counts, fills the main list and leaves the form idle with the
    ''' entry panel disabled.
    ''' </summary>
    Public Sub LoadForm()
        SetValue(FromDatePicker, AppSettings.FromDate)
        SetValue(ToDatePicker, AppSettings.ToDate)
        ' The grids are seeded before anything else reads them by index.
        ConfigureGridColumns()
        ConfigureSecondaryGrid()
        BindProductCombo()
        BindCustomerCombo()
        ' Both cached values come from CountByCode. _recordCode is used later by InsertIfUnique,
        ' while _pageNumber is only stored here.
        _pageNumber = CountByCode([Module].Text5(Of String)(1060060467UI))
        _recordCode = CountByCode([Module].Text1(Of String)(3076684991UI))
        ' Loads the main list with the default filter, passing 0 as the second argument, as the
        ' reload methods also do.
        SaveInvoiceLine(AppSettings.DefaultFilter, 0)
        ConfigureSummaryGrid()
        ' Sets the initial idle button state: Cancel and the second delete button on, Edit, Save,
        ' Delete and Add off. The main grid is enabled and the entry, filter and detail panels are
        ' not.
        SetEnabled(CancelButton, True)
        SetEnabled(EditButton, False)
        SetEnabled(SaveButton, False)
        SetEnabled(DeleteButton, False)
        SetEnabled(AddButton, False)
        SetEnabled(DeleteButton2, True)
        SetEnabled(MainGrid, True)
        SetEnabled(EntryPanel, False)
        SetEnabled(FilterPanel, False)
        SetEnabled(DetailPanel, False)
    End Sub
    ''' <summary>
    ''' Enters add mode: it unlocks the entry panel, locks the main grid, sets EditMode to 1,
    ''' pre-fills BarcodeTextBox from a scalar query and resets the detail grid to blank rows.
    ''' </summary>
    Public Sub EnterAddMode()
        SetEnabled(EntryPanel, True)
        SetEnabled(MainGrid, False)
        SetEnabled(CancelButton, False)
        SetEnabled(EditButton, False)
        SetEnabled(SaveButton, True)
        SetEnabled(DeleteButton, False)
        SetEnabled(AddButton, True)
        SetEnabled(DeleteButton2, True)
        ' EditMode 1 later makes OnValidateAndSaveClick call SubmitStoredCalculation and makes
        ' IsDuplicateEntry run its add-mode query.
        EditMode = 1
        ' The query is scoped by the AppSettings date range, each date formatted with a constant
        ' format text, and by BranchId.
        SqlText = ConcatAll(New String() {[Module].Text1(Of String)(1254372679UI), FormatValue(AppSettings.FromDate, [Module].Text3(Of String)(3951897083UI)), [Module].Text5(Of String)(2165616949UI), FormatValue(AppSettings.ToDate, [Module].Text4(Of String)(635389999UI)), [Module].Text3(Of String)(3487576966UI), IntToString(AppSettings.BranchId)})
        ' Whatever the scalar returns becomes the barcode text, converted through ObjectToString.
        SetText(BarcodeTextBox, ObjectToString(Database.ExecuteScalar(SqlText)))
        SetEnabled(FilterPanel, False)
        SetEnabled(DetailPanel, False)
        ClearGridRows()
    End Sub
    ''' <summary>
    ''' Rebuilds the detail grid as exactly six rows, indices 0 to 5 because the For bounds are
    ''' inclusive. Each row gets 0 in two columns and an empty string in a third. FillDetailGrid
    ''' relies on this fixed row count to cap how many data rows it copies.
    ''' </summary>
    Public Sub ClearGridRows()
        ClearRows(GetRows(DetailGrid))
        Dim i As Integer
        For i = 0 To 5
            AddRow(GetRows(DetailGrid))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text2(Of String)(794526651UI)), CType(0, Object))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text2(Of String)(3483827220UI)), CType(0, Object))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text4(Of String)(819992442UI)), "")
        Next
    End Sub
    ''' <summary>
    ''' Enters edit mode with the same control states as add mode, but sets EditMode to 0. It does
    ''' not query a barcode or clear the detail grid, so the values loaded from the selected row
    ''' stay in place.
    ''' </summary>
    Public Sub EnterViewMode()
        SetEnabled(EntryPanel, True)
        SetEnabled(MainGrid, False)
        SetEnabled(CancelButton, False)
        SetEnabled(EditButton, False)
        SetEnabled(SaveButton, True)
        SetEnabled(DeleteButton, False)
        SetEnabled(AddButton, True)
        SetEnabled(DeleteButton2, True)
        EditMode = 0
        SetEnabled(FilterPanel, False)
        SetEnabled(DetailPanel, False)
    End Sub
    ''' <summary>
    ''' Returns the form to idle. It re-enables the main grid, blanks or resets every entry control,
    ''' empties the detail grid, writes constant texts into one column of each rate and extra grid
    ''' row, and sets EditMode to -1.
    ''' </summary>
    Public Sub ResetInputState()
        SetEnabled(EntryPanel, False)
        SetEnabled(MainGrid, True)
        SetEnabled(CancelButton, True)
        SetEnabled(EditButton, False)
        SetEnabled(SaveButton, False)
        SetEnabled(DeleteButton, False)
        SetEnabled(AddButton, True)
        SetEnabled(DeleteButton2, True)
        ' Focus moves to CancelButton, which this method has just enabled.
        FocusControl(CancelButton)
        ' Labels are set to constant texts rather than cleared. SaveRecordToDatabase and
        ' InsertIfUnique later parse AddressLabel, BinLabel and FaxLabel as numbers.
        SetText(AddressLabel, [Module].Text2(Of String)(1570835042UI))
        ClearText(BarcodeTextBox)
        SetText(RecordIdTextBox, [Module].Text3(Of String)(3467699588UI))
        ClearText(KeyTextBox)
        SetText(BinLabel, [Module].Text5(Of String)(2636788354UI))
        ClearText(QuantityTextBox)
        ClearText(DestinationTextBox)
        ClearText(OriginTextBox)
        ClearText(RouteTextBox)
        ClearText(WeightTextBox)
        ClearText(DriverTextBox)
        ClearText(VehicleTextBox)
        ClearText(DistanceTextBox)
        ClearText(TripTextBox)
        SetText(FaxLabel, [Module].Text1(Of String)(2432718456UI))
        ClearText(ContactTextBox)
        SetText(ContactLabel, [Module].Text3(Of String)(664665148UI))
        SetText(StatusLabel, [Module].Text2(Of String)(3705895452UI))
        ClearText(LoadingTextBox)
        ClearText(BalanceTextBox)
        ClearText(FuelTextBox)
        ClearText(TollTextBox)
        ClearText(BinTextBox)
        ClearText(LevelTextBox)
        ClearText(SlotTextBox)
        ClearText(GroupTextBox)
        ClearText(SurchargeTextBox)
        ClearText(CodeTextBox)
        ClearText(RowTextBox)
        ClearText(BatchTextBox)
        ClearText(RemarkTextBox)
        ClearText(NoteTextBox)
        ClearText(DiscountTextBox)
        ClearText(ColumnTextBox)
        ' The detail grid is left with no rows here. ClearGridRows, which runs from EnterAddMode
        ' or FillDetailGrid, recreates its six rows.
        ClearRows(GetRows(DetailGrid))
        Dim lastRate As Integer, lastExtra As Integer
        ' The bound is the row count minus one, so an empty rate grid gives -1 and the loop body
        ' never runs. With the usual four rows it covers indices 0 to 3.
        lastRate = RowCount(GetRows(RateGrid)) - 1
        Dim i As Integer
        For i = 0 To lastRate
            SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), i)), [Module].Text4(Of String)(263693896UI)), [Module].Text3(Of String)(3843872852UI))
        Next
        lastExtra = RowCount(GetRows(ExtraGrid)) - 1
        Dim j As Integer
        For j = 0 To lastExtra
            SetCellValue(GetCell(GetCells(GetRow(GetRows(ExtraGrid), j)), [Module].Text3(Of String)(1662772649UI)), [Module].Text4(Of String)(3591936502UI))
        Next
        ' EditMode -1 marks the idle state, in which ConfirmClose closes without asking.
        EditMode = -1
    End Sub
    ''' <summary>
    ''' Runs after a successful save. It refreshes the main list with the default filter, resets the
    ''' inputs and locks the filter and detail panels.
    ''' </summary>
    Public Sub ReloadAfterSave()
        SaveInvoiceLine(AppSettings.DefaultFilter, 0)
        ResetInputState()
        SetEnabled(FilterPanel, False)
        SetEnabled(DetailPanel, False)
    End Sub
    ''' <summary>
    ''' Its body matches ReloadAfterSave. OnDeleteClick calls it after the user confirms the delete
    ''' prompt.
    ''' </summary>
    Public Sub ReloadAfterCancel()
        SaveInvoiceLine(AppSettings.DefaultFilter, 0)
        ResetInputState()
        SetEnabled(FilterPanel, False)
        SetEnabled(DetailPanel, False)
    End Sub
    ''' <summary>
    ''' Resets the inputs without reloading the main list, so any rows already shown stay as they
    ''' are.
    ''' </summary>
    Public Sub ResetAfterCancel()
        ResetInputState()
        SetEnabled(FilterPanel, False)
        SetEnabled(DetailPanel, False)
    End Sub
    Public Sub ConfirmClose()
        ' When idle (-1) the form closes at once. In add or edit mode it closes only when the user
        ' answers Yes.
        If EditMode = -1 Then
            CloseForm(Me)
        Else
            If ShowMessage([Module].Text1(Of String)(3308702424UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                CloseForm(Me)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the current main-grid row into the inputs, the rate grid, the extra grid and the
    ''' detail grid. It does nothing when the grid has no selection, so the previous values stay.
    ''' </summary>
    Public Sub LoadSelectedRecord()
        If SelectionCount(GetSelection(MainGrid)) > 0 Then
            ' Every field is read from GetCurrentRow by a named column and converted with
            ' ObjectToString. Date columns go through ToDate instead.
            SetText(AddressLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text1(Of String)(1095008226UI)))))
            SetText(BarcodeTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(2242580979UI)))))
            SetValue(OrderDatePicker, ToDate(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(154532009UI)))))
            SetText(RecordIdTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text4(Of String)(2384351046UI)))))
            SetText(KeyTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(4094079216UI)))))
            SetValue(ExpiryDatePicker, ToDate(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text5(Of String)(3069070885UI)))))
            SetText(BinLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text4(Of String)(4131838678UI)))))
            SetText(PriceLabel2, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(1569881799UI)))))
            SetText(QuantityTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(3736769888UI)))))
            SetText(ContactLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text4(Of String)(1783106590UI)))))
            SetText(ContactTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(4242111644UI)))))
            SetText(OriginIdTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(119775909UI)))))
            SetText(OriginTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text4(Of String)(2342320085UI)))))
            SetText(DestinationIdTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text4(Of String)(2534662160UI)))))
            SetText(DestinationTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(3788835850UI)))))
            SetText(RouteIdTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(611620387UI)))))
            SetText(RouteTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(3287558707UI)))))
            SetText(FaxLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(1473177407UI)))))
            SetText(TripTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(3020700160UI)))))
            SetText(VehicleTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(2491402173UI)))))
            SetText(DriverTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text5(Of String)(3189663142UI)))))
            SetText(WeightTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text1(Of String)(4053325825UI)))))
            SetText(DistanceTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text5(Of String)(4133999489UI)))))
            SetText(FuelTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text4(Of String)(960300100UI)))))
            SetText(GroupTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text5(Of String)(189690334UI)))))
            SetText(TollTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text1(Of String)(4183907166UI)))))
            SetText(LoadingTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text1(Of String)(3928221748UI)))))
            SetText(DiscountTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text4(Of String)(769361798UI)))))
            SetText(BalanceTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(2661939760UI)))))
            SetText(BinTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text5(Of String)(3364056883UI)))))
            SetText(RowTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(2639706003UI)))))
            SetText(ColumnTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text4(Of String)(4289345702UI)))))
            SetText(CodeTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(504079793UI)))))
            SetText(SurchargeTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text1(Of String)(3805238737UI)))))
            SetText(BatchTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text1(Of String)(2716676128UI)))))
            ' Writes one main-grid value into each of rate rows 0 to 3 and extra row 0, unwrapped
            ' first. The seeding methods must already have created these rows.
            SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 0)), [Module].Text4(Of String)(263693896UI)), UnwrapValue(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text5(Of String)(2044954476UI)))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 1)), [Module].Text5(Of String)(1952422104UI)), UnwrapValue(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text1(Of String)(4249728103UI)))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 2)), [Module].Text2(Of String)(3398035350UI)), UnwrapValue(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text1(Of String)(711480099UI)))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(RateGrid), 3)), [Module].Text1(Of String)(3421160935UI)), UnwrapValue(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text2(Of String)(578409995UI)))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(ExtraGrid), 0)), [Module].Text4(Of String)(2888829981UI)), UnwrapValue(GetCellValue(GetCell(GetCells(GetCurrentRow(MainGrid)), [Module].Text3(Of String)(3967743777UI)))))
            ' The filter and detail panels are enabled only once a record has been loaded.
            SetEnabled(FilterPanel, True)
            SetEnabled(DetailPanel, True)
            ' Has to run after RecordIdTextBox is set above, because FillDetailGrid builds its
            ' query from that text box.
            FillDetailGrid()
        End If
    End Sub
    ''' <summary>
    ''' Resets the detail grid to its six blank rows, then fills them from the first table of a
    ''' DataSet queried by the current record id.
    ''' </summary>
    Public Sub FillDetailGrid()
        ClearGridRows()
        Dim data As System.Data.DataSet = NewDataSet()
        SqlText = Concat2([Module].Text5(Of String)(507159348UI), NumberToString(ToNumber(GetText(RecordIdTextBox))))
        Database.FillDataSet(SqlText, data)
        Dim i As Integer
        ' Copies only as many rows as both sides have. For example, 9 data rows and 6 grid rows
        ' copy indices 0 to 5 and drop the rest, while 2 data rows fill rows 0 and 1 and leave
        ' rows 2 to 5 at their zero defaults. With 0 data rows the upper bound is -1 and nothing
        ' is copied.
        For i = 0 To Math.Min(TableRowCount(GetTableRows(GetTable(GetTables(data), 0))), RowCount(GetRows(DetailGrid))) - 1
            ' Each field is unwrapped before it goes into the cell. Some grid columns and data
            ' columns share a name, while others are mapped between different names.
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text2(Of String)(3483827220UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text2(Of String)(3483827220UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text5(Of String)(2176718025UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text3(Of String)(3819273719UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text3(Of String)(4216568160UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text1(Of String)(275206629UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text3(Of String)(2978757254UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text2(Of String)(832772430UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text2(Of String)(1420624726UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text2(Of String)(1420624726UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text1(Of String)(3376563597UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text3(Of String)(3555938616UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text2(Of String)(1409542244UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text2(Of String)(1409542244UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text4(Of String)(3794977626UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text2(Of String)(1052934176UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text4(Of String)(2930753539UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text3(Of String)(2372623543UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text3(Of String)(2638791699UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text5(Of String)(902116469UI))))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), i)), [Module].Text2(Of String)(3378721858UI)), UnwrapValue(GetField(GetDataRow(GetTableRows(GetTable(GetTables(data), 0)), i), [Module].Text4(Of String)(4281536428UI))))
        Next
    End Sub
    ''' <summary>
    ''' Returns the integer from a scalar query that embeds the code between two constant fragments,
    ''' with single quotes doubled so the code stays inside its SQL literal.
    ''' </summary>
    Public Function CountByCode(ByVal code As String) As Integer
        SqlText = Concat3([Module].Text1(Of String)(1827590688UI), Replace(code, "'", "''"), [Module].Text4(Of String)(1117547850UI))
        Return ToInteger(Database.ExecuteScalar(SqlText))
    End Function
    ''' <summary>
    ''' Returns the scalar result plus one through AddValues, so a query returning 7 gives 8. The
    ''' query is filtered by the id, the AppSettings date range and BranchId.
    ''' </summary>
    Public Function CountItemsById(ByVal id As Integer) As Integer
        SqlText = ConcatAll(New String() {[Module].Text3(Of String)(999816773UI), IntToString(id), [Module].Text1(Of String)(403560196UI), FormatValue(AppSettings.FromDate, [Module].Text1(Of String)(3114851240UI)), [Module].Text5(Of String)(2165616949UI), FormatValue(AppSettings.ToDate, [Module].Text5(Of String)(4278945421UI)), [Module].Text2(Of String)(3655970382UI), IntToString(AppSettings.BranchId)})
        Return ToInteger(AddValues(Database.ExecuteScalar(SqlText), 1))
    End Function
    ''' <summary>
    ''' Counts rows scoped by key, this machine's name, the current user name, the date range and
    ''' the branch. The machine and user names are quote-escaped because they are placed inside SQL
    ''' literals.
    ''' </summary>
    Public Function CountRecordsByKey(ByVal key As Integer) As Integer
        SqlText = ConcatAll(New String() {[Module].Text3(Of String)(2649363749UI), IntToString(key), [Module].Text2(Of String)(2978745362UI), Replace(GetMachineName(My.Computer), "'", "''"), [Module].Text5(Of String)(1444074498UI), Replace(AppSettings.UserName, "'", "''"), [Module].Text4(Of String)(2148681640UI), FormatValue(AppSettings.FromDate, [Module].Text1(Of String)(3114851240UI)), [Module].Text3(Of String)(1598280578UI), FormatValue(AppSettings.ToDate, [Module].Text3(Of String)(3951897083UI)), [Module].Text2(Of String)(3655970382UI), IntToString(AppSettings.BranchId)})
        Return ToInteger(Database.ExecuteScalar(SqlText))
    End Function
    ''' <summary>
    ''' Looks up one value by row and column for this machine and user, and returns it as a string
    ''' through ObjectToString.
    ''' </summary>
    Public Function GetGridValue(ByVal row As Integer, ByVal column As Integer) As String
        SqlText = ConcatAll(New String() {[Module].Text2(Of String)(1102635385UI), IntToString(row), [Module].Text4(Of String)(3344766UI), IntToString(column), [Module].Text1(Of String)(3075181491UI), Replace(GetMachineName(My.Computer), "'", "''"), [Module].Text3(Of String)(2298803060UI), Replace(AppSettings.UserName, "'", "''"), [Module].Text5(Of String)(477316574UI)})
        Return ObjectToString(Database.ExecuteScalar(SqlText))
    End Function
    ''' <summary>
    ''' Built like CountByCode, with a different leading fragment and the same trailing fragment,
    ''' but returns the scalar as a string rather than an integer.
    ''' </summary>
    Public Function GetValueByCode(ByVal code As String) As String
        SqlText = Concat3([Module].Text5(Of String)(1662986644UI), Replace(code, "'", "''"), [Module].Text4(Of String)(1117547850UI))
        Return ObjectToString(Database.ExecuteScalar(SqlText))
    End Function
    ''' <summary>
    ''' Follows the same pattern as CountItemsById, scalar plus one, with its own fragments and date
    ''' formats. A result of 0 therefore returns 1.
    ''' </summary>
    Public Function CountEntriesById(ByVal id As Integer) As Integer
        SqlText = ConcatAll(New String() {[Module].Text5(Of String)(2718649723UI), IntToString(id), [Module].Text5(Of String)(1241849074UI), FormatValue(AppSettings.FromDate, [Module].Text2(Of String)(1992396207UI)), [Module].Text5(Of String)(2134043948UI), FormatValue(AppSettings.ToDate, [Module].Text5(Of String)(4278945421UI)), [Module].Text4(Of String)(817279712UI), IntToString(AppSettings.BranchId)})
        Return ToInteger(AddValues(Database.ExecuteScalar(SqlText), 1))
    End Function
    ''' <summary>
    ''' Compares two constant texts, so the result is fixed for a given set of texts: the third text
    ''' when the comparison returns 0, and an empty string otherwise.
    ''' </summary>
    Public Function GetCheckStatus() As String
        If CompareText([Module].Text5(Of String)(4232556357UI), [Module].Text1(Of String)(3939069568UI), False) = 0 Then
            Return [Module].Text4(Of String)(2298992754UI)
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Form load only hands off to LoadForm.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadForm()
    End Sub
    Private Sub OnAddClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The AppSettings permission check comes first. Without add rights the user gets a message
        ' and EnterAddMode is not called.
        If Not AppSettings.CanAdd([Module].Text4(Of String)(2935862670UI)) Then
            ShowMessage([Module].Text2(Of String)(1707049246UI), MsgBoxStyle.Information, Nothing)
        Else
            EnterAddMode()
        End If
    End Sub
    Private Sub OnEditClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Edit rights gate entry to edit mode the same way.
        If Not AppSettings.CanEdit([Module].Text1(Of String)(1102056881UI)) Then
            ShowMessage([Module].Text2(Of String)(1350441178UI), MsgBoxStyle.Information, Nothing)
        Else
            EnterViewMode()
        End If
    End Sub
    ''' <summary>
    ''' Checks the inputs in a fixed order and stops at the first failure, showing its message and
    ''' focusing a control. The duplicate check runs only after every field check passes, and saving
    ''' happens only when it returns False.
    ''' </summary>
    Private Sub OnValidateAndSaveClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If CompareText(GetText(KeyTextBox), "", False) = 0 Then
            ShowMessage([Module].Text5(Of String)(3071152192UI), MsgBoxStyle.Information, Nothing)
            FocusControl(KeyTextBox)
        ElseIf ToNumber(GetText(RecordIdTextBox)) = 0 Then
            ShowMessage([Module].Text2(Of String)(1800181041UI), MsgBoxStyle.Information, Nothing)
            FocusControl(KeyTextBox)
        ElseIf ToNumber(GetText(DistanceTextBox)) = 0 Then
            ShowMessage([Module].Text2(Of String)(518417844UI), MsgBoxStyle.Information, Nothing)
            FocusControl(DistanceTextBox)
        ElseIf ToNumber(GetText(WeightTextBox)) = 0 Then
            ShowMessage([Module].Text4(Of String)(2130868910UI), MsgBoxStyle.Information, Nothing)
            FocusControl(WeightTextBox)
        ElseIf CompareText(TrimText(GetText(OriginTextBox)), "", False) = 0 Then
            ShowMessage([Module].Text5(Of String)(2336462466UI), MsgBoxStyle.Information, Nothing)
            FocusControl(OriginTextBox)
        ElseIf CompareText(TrimText(GetText(DestinationTextBox)), "", False) = 0 Then
            ShowMessage([Module].Text4(Of String)(2533365790UI), MsgBoxStyle.Information, Nothing)
            FocusControl(DestinationTextBox)
        ElseIf CompareText(TrimText(GetText(RouteTextBox)), "", False) = 0 Then
            ShowMessage([Module].Text5(Of String)(3431075858UI), MsgBoxStyle.Information, Nothing)
            FocusControl(RouteTextBox)
        ElseIf CompareText(TrimText(GetText(VehicleTextBox)), "", False) = 0 Then
            ShowMessage([Module].Text2(Of String)(492618125UI), MsgBoxStyle.Information, Nothing)
            FocusControl(VehicleTextBox)
        ElseIf CompareText(TrimText(GetText(DriverTextBox)), "", False) = 0 Then
            ShowMessage([Module].Text2(Of String)(3386952868UI), MsgBoxStyle.Information, Nothing)
            FocusControl(DriverTextBox)
        ElseIf CompareText(TrimText(GetText(TripTextBox)), "", False) = 0 Then
            ShowMessage([Module].Text3(Of String)(3164356288UI), MsgBoxStyle.Information, Nothing)
            FocusControl(TripTextBox)
        ElseIf IsDuplicateEntry() Then
            ShowMessage([Module].Text1(Of String)(1592753793UI), MsgBoxStyle.Critical, Nothing)
            FocusControl(BarcodeTextBox)
        Else
            ' EditMode 1 (add) calls SubmitStoredCalculation, and any other mode calls
            ' SaveRecordToDatabase. ReloadAfterSave then runs in both cases.
            If EditMode = 1 Then
                SubmitStoredCalculation()
            Else
                SaveRecordToDatabase()
            End If
            ReloadAfterSave()
        End If
    End Sub
    ''' <summary>
    ''' Runs a scalar query that depends on EditMode and reports a duplicate when its result equals
    ''' the number typed in BarcodeTextBox. The result is also stored in ExistingCount.
    ''' </summary>
    Public Function IsDuplicateEntry() As Boolean
        If EditMode = 1 Then
            ' The add-mode query is scoped by barcode, date range and branch, the same range and
            ' branch EnterAddMode used to pre-fill the barcode.
            ExistingCount = ToInteger(Database.ExecuteScalar(ConcatAll(New String() {[Module].Text4(Of String)(1350093381UI), NumberToString(ToNumber(GetText(BarcodeTextBox))), [Module].Text4(Of String)(3151632567UI), FormatValue(AppSettings.FromDate, [Module].Text1(Of String)(3114851240UI)), [Module].Text5(Of String)(2165616949UI), FormatValue(AppSettings.ToDate, [Module].Text4(Of String)(635389999UI)), [Module].Text1(Of String)(2096096271UI), IntToString(AppSettings.BranchId)})))
            ' For example, a barcode of 105 with a query result of 105 returns True and blocks the
            ' save, while a result of 104 returns False.
            If ParseNumber(TrimText(GetText(BarcodeTextBox))) = ExistingCount Then
                Return True
            Else
                Return False
            End If
        Else
            ' Outside add mode the query also includes the AddressLabel value, so the record
            ' loaded from the grid takes part in the check.
            ExistingCount = ToInteger(Database.ExecuteScalar(ConcatAll(New String() {[Module].Text1(Of String)(68978247UI), NumberToString(ToNumber(GetText(AddressLabel))), [Module].Text1(Of String)(3946050332UI), NumberToString(ToNumber(GetText(BarcodeTextBox))), [Module].Text3(Of String)(519005059UI), FormatValue(AppSettings.FromDate, [Module].Text4(Of String)(635389999UI)), [Module].Text1(Of String)(1949969072UI), FormatValue(AppSettings.ToDate, [Module].Text1(Of String)(3114851240UI)), [Module].Text5(Of String)(3249050272UI), IntToString(AppSettings.BranchId)})))
            If ParseNumber(TrimText(GetText(BarcodeTextBox))) = ExistingCount Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Needs both the delete permission and a Yes to the confirmation prompt. It then runs
    ''' InsertIfUnique and reloads, and does nothing on No.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not AppSettings.CanDelete([Module].Text4(Of String)(2935862670UI)) Then
            ShowMessage([Module].Text3(Of String)(299731921UI), MsgBoxStyle.Information, Nothing)
        ElseIf ShowMessage([Module].Text5(Of String)(2868716120UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            InsertIfUnique()
            ReloadAfterCancel()
        End If
    End Sub
    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ResetAfterCancel()
    End Sub
    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ConfirmClose()
    End Sub
    ''' <summary>
    ''' Reloads the main list with an empty filter instead of AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SaveInvoiceLine("", 0)
    End Sub
    ''' <summary>
    ''' Loads the clicked row, then enables Add, Edit and Delete and disables Save and Cancel. The
    ''' buttons change even when nothing is selected and no record was loaded.
    ''' </summary>
    Private Sub OnGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        LoadSelectedRecord()
        SetEnabled(AddButton, True)
        SetEnabled(EditButton, True)
        SetEnabled(DeleteButton, True)
        SetEnabled(SaveButton, False)
        SetEnabled(CancelButton, False)
    End Sub
    ''' <summary>
    ''' A key press in the grid does the same as a cell click: it reloads the current row and sets
    ''' the same button states.
    ''' </summary>
    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        LoadSelectedRecord()
        SetEnabled(AddButton, True)
        SetEnabled(EditButton, True)
        SetEnabled(DeleteButton, True)
        SetEnabled(SaveButton, False)
        SetEnabled(CancelButton, False)
    End Sub
End Class
