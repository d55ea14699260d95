' Drives the transport order entry screen: it lists existing orders, loads a selected row into the
' edit controls, validates and writes an order through a stored procedure plus a planning-detail
' statement, and deactivates orders. Control flows from the event handlers at the bottom into the
' mode methods (EnterAddMode, EnterEditMode, ResetFormState), which toggle buttons and panels and
' set _selectedIndex to 1 for add, 0 for edit and -1 when idle; OnSaveClick, IsDuplicateRecord and
' CloseForm branch on that value. _commandText is a shared scratch field rewritten before each SQL
' call. _pageSize, loaded once in InitializeForm, feeds the STATUS filter of the deactivation and
' security queries, so InitializeForm must run before them. The rows that InsertRecord reads by
' index in DetailGrid and SummaryGrid come from ConfigureDetailRows and ConfigureSummaryRows, and
' HistoryGrid's six starting rows come from ClearDetailGrid.
Imports System.ComponentModel

Partial Public Class EntryForm2
    Inherits Form

    ''' <summary>
    ''' Sends the order's fields to the EDIT_TRANSPORT_ORDER stored procedure, then runs
    ''' INSERT_TRANSPORT_ORDER_DETAIL_PLANING. OnSaveClick calls it whenever _selectedIndex is not
    ''' 1, which after EnterEditMode is 0. Each AddParameter call registers one input in call order.
    ''' Many parameters are fixed at 0 or an empty string and take nothing from the form.
    ''' </summary>
    Sub InsertRecord() ' INSERT & EDIT TRANSPORT ORDER
        _database.SetCommand("EDIT_TRANSPORT_ORDER", CommandKind.StoredProcedure)
        ' Numeric inputs are read as control text and passed through ParseNumber. IdTextBox is
        ' filled either by EnterAddMode from the sales order query or by LoadRecordFromGrid from
        ' COLUMN_TEXT1.
        _database.AddParameter("@OID_TRANSPORT_ORDER", SqlDataType.int, ParseNumber(GetText(IdTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@TRANSPORT_ORDER_DATE", SqlDataType.DateTime, GetText(EntryDatePicker), ParamDirection.Input, True)
        ' IdLabel is set to "0" by ResetFormState. OnSaveClick refuses to save while it parses to
        ' 0, so @CUSTOMER is nonzero whenever this runs from the save button.
        _database.AddParameter("@CUSTOMER", SqlDataType.int, ParseNumber(GetText(IdLabel)), ParamDirection.Input, True)
        _database.AddParameter("@SHIP_TO", SqlDataType.int, ParseNumber(GetText(LineLabel)), ParamDirection.Input, True)
        _database.AddParameter("@RECEIVED_BY", SqlDataType.int, ParseNumber(GetText(CodeLabel)), ParamDirection.Input, True)
        _database.AddParameter("@RECEIVED_DATE", SqlDataType.int, ParseNumber(GetText(SequenceLabel)), ParamDirection.Input, True)
        _database.AddParameter("@SOLD_TO", SqlDataType.int, ParseNumber(GetText(BatchLabel)), ParamDirection.Input, True)
        _database.AddParameter("@EMPLOYEE", SqlDataType.int, ParseNumber(GetText(TypeCodeLabel)), ParamDirection.Input, True)
        ' Both PO numbers are trimmed before sending. OnSaveClick has already rejected them if
        ' they are empty after trimming.
        _database.AddParameter("@PO_NO", SqlDataType.varchar, TrimValue(GetText(NameTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@PO_NO2", SqlDataType.varchar, TrimValue(GetText(DescriptionTextBox)), ParamDirection.Input, True)
        ' @TE_BAR is a fixed 15 and @TE_BAR2 a fixed 0; neither reads the form.
        _database.AddParameter("@TE_BAR", SqlDataType.int, 15, ParamDirection.Input, True)
        _database.AddParameter("@TE_BAR2", SqlDataType.int, 0, ParamDirection.Input, True)
        ' WeightTextBox must parse to a nonzero number before OnSaveClick lets this run. The same
        ' value is also the first argument of the planning-detail statement built below.
        _database.AddParameter("@LOAD_LEVEL_DATE", SqlDataType.float, ParseNumber(GetText(WeightTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@LOAD_LEVEL_DATE2", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Rows 0 to 3 of DetailGrid are read by index from COLUMN_FLOAT2, so the four rows
        ' ConfigureDetailRows adds at startup must exist. ResetFormState zeroes cells in those
        ' rows without removing them. Each value passes through ObjectToDouble and then RoundValue
        ' before binding.
        _database.AddParameter("@RV_DATE", SqlDataType.float, RoundValue(ObjectToDouble(GetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 0)), "COLUMN_FLOAT2")))), ParamDirection.Input, True)
        _database.AddParameter("@IT_TIME", SqlDataType.float, RoundValue(ObjectToDouble(GetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 1)), "COLUMN_FLOAT2")))), ParamDirection.Input, True)
        _database.AddParameter("@ST_TIME", SqlDataType.float, RoundValue(ObjectToDouble(GetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 2)), "COLUMN_FLOAT2")))), ParamDirection.Input, True)
        _database.AddParameter("@PROD_VOL_m3", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@QC_TIME", SqlDataType.float, RoundValue(ObjectToDouble(GetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 3)), "COLUMN_FLOAT2")))), ParamDirection.Input, True)
        _database.AddParameter("@PROD_VOL_ITT", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@SO_M3", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@SO_MT", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@BALANCE_BE", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@BALANCE_BL", SqlDataType.float, ParseNumber(GetText(TaxTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@BALANCE_ITT", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@CLOSE_TOWAGE_SHIP", SqlDataType.float, ParseNumber(GetText(CreditTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@CLOSE_TOWAGE_BARGE", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@CLOSE_BALANCE_SHIP", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@CLOSE_BALANCE_BLT", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@DOCKING_CLEANING_PLUG", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@DRY_DOCK", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@SOLD_TO_AMMOUNT", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@BANK_CHARGES", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@SOLAR", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@OIL_CHANGE", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@UALITY_CNT", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@ANCHOR_DEPTH", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@LINE_WIRE", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@MP_Loss_Time", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@NOT_INCLUDE_RV", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@TIDAK_ALOKASI_LUM", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@CARD_SPB", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@UPAH_BKM", SqlDataType.float, 0, ParamDirection.Input, True)
        ' @PINJ_OPERASIONAL is the only value taken from SummaryGrid. It comes from row 0,
        ' COLUMN_FLOAT6, the single row ConfigureSummaryRows creates.
        _database.AddParameter("@PINJ_OPERASIONAL", SqlDataType.float, RoundValue(ObjectToDouble(GetCellValue(GetCell(GetCells(GetRow(GetRows(SummaryGrid), 0)), "COLUMN_FLOAT6")))), ParamDirection.Input, True)
        _database.AddParameter("@MONTAGE_PENAMBATAN", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@PINJ_SOLAR", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@PINJ_TUNAI", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@PERGANTIAN_SOLAR_SHIP", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Like the other money fields here, the value comes from a text box via ParseNumber;
        ' ResetFormState clears these boxes.
        _database.AddParameter("@TAMB_MUAT", SqlDataType.float, ParseNumber(GetText(ShippingTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@INSENTIF", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@POMPA_PERALATAN", SqlDataType.float, ParseNumber(GetText(HandlingTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@ASURANSI_CESHIP_PL", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@SPARE_PART", SqlDataType.float, ParseNumber(GetText(DiscountRateTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@TOWING", SqlDataType.float, ParseNumber(GetText(RateTextBox)), ParamDirection.Input, True)
        _database.AddParameter("@TOOLS", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@OLI_ST", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@NOMINAL", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@PPH_22", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("@BAHAN_PELUMAS", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@UANG_MAKAN", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@INCENTIVE_DRIVE", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@STC_PELABUHAN", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@CONTAINER_BARGING", SqlDataType.float, 0, ParamDirection.Input, True)
        ' @STATUS takes AppSettings.ActiveStatus, the same value the STATUS terms of the duplicate
        ' and sales order queries use.
        _database.AddParameter("@STATUS", SqlDataType.int, AppSettings.ActiveStatus, ParamDirection.Input, True)
        ' @CREATEBY is parsed from StatusLabel, which LoadRecordFromGrid fills from
        ' COLUMN_NUMERIC3 and ResetFormState sets to "0".
        _database.AddParameter("@CREATEBY", SqlDataType.int, ParseNumber(GetText(StatusLabel)), ParamDirection.Input, True) ' <-- USER ACCOUNT
        ' The stored procedure runs first; if this call throws, the planning-detail statement
        ' below is not reached.
        _database.ExecuteCommand()
        'DETAIL PERENCANAAN
        _commandText = ConcatAll(New String() {"EXEC INSERT_TRANSPORT_ORDER_DETAIL_PLANING ", NumberToString(ParseNumber(GetText(WeightTextBox))), ",", NumberToString(ParseNumber(GetText(CodeLabel))), ",", NumberToString(ParseNumber(GetText(SequenceLabel))), ",", NumberToString(ParseNumber(GetText(BatchLabel))), ",", NumberToString(ParseNumber(GetText(TypeCodeLabel))), ",", "'", Replace(TrimValue(GetText(NameTextBox)), "'", "''"), "'", ",", "'", Replace(TrimValue(GetText(DescriptionTextBox)), "'", "''"), "'", ",", IntToString(AppSettings.ActiveStatus), ",", NumberToString(ParseNumber(GetText(IdLabel)))})
        ' The statement assembled above is plain text. Numbers go through ParseNumber and
        ' NumberToString. The two PO numbers are trimmed, wrapped in single quotes and have each
        ' embedded quote doubled, so O'BRIEN is sent as 'O''BRIEN'. Arguments run weight,
        ' CodeLabel, SequenceLabel, BatchLabel, TypeCodeLabel, the two PO numbers, ActiveStatus,
        ' and IdLabel last.
        _database.ExecuteNonQuery(_commandText)
    End Sub

    ''' <summary>
    ''' Deactivates the order whose id is in StatusLabel through up to three queries. If the first
    ''' value converts to 0, only a message is shown. If the QC lookup converts to more than 0,
    ''' deactivation is refused with a message. This relies on _pageSize having been loaded by
    ''' InitializeForm.
    ''' </summary>
    Sub CheckDuplicateRecords() ' STATUS FALSE
        ' STATUS is compared with _pageSize, loaded via CountRecordsByCode. The value QueryValue
        ' returns goes through ConvertToInteger and is tested against 0 below.
        _commandText = ConcatFour("SELECT * FROM TABEL_TRANSPORTORDER WHERE OID_TRANSPORT_ORDER=", NumberToString(ParseNumber(GetText(StatusLabel))), " AND STATUS=", IntToString(_pageSize))
        If ConvertToInteger(_database.QueryValue(_commandText)) = 0 Then
            ShowMessage("Status Transport Order Dinonaktifkan..!", MsgBoxStyle.Information, Nothing)
        Else
            ' This second lookup uses the same id from StatusLabel against TABEL_QC; a nonzero
            ' result blocks the update.
            _commandText = ConcatTwo("SELECT * FROM TABEL_QC WHERE OID_TRANSPORT_ORDER=", NumberToString(ParseNumber(GetText(StatusLabel))))
            If ConvertToInteger(_database.QueryValue(_commandText)) > 0 Then
                ShowMessage("Tidak Bisa DiNonAktifkan, Sudah Digunakan Pada Transaksi QC", MsgBoxStyle.Information, Nothing)
            Else
                ' Reached only when the order is active and has no QC rows.
                _commandText = ConcatTwo("UPDATE TABEL_TRANSPORTORDER SET STATUS=0 WHERE OID_TRANSPORT_ORDER=", NumberToString(ParseNumber(GetText(StatusLabel))))
                ' Only the STATUS column changes; the row itself is kept, not deleted.
                _database.ExecuteNonQuery(_commandText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs once from InitializeForm and creates the four DetailGrid rows that InsertRecord and
    ''' LoadRecordFromGrid address by index 0 to 3.
    ''' </summary>
    Sub ConfigureDetailRows()
        AddRows(GetRows(DetailGrid), 4) 'TOTAL BARIS 4
        ' Rows 0, 1 and 3 are zeroed in COLUMN_FLOAT2. Row 2 is labelled in COLUMN_DESCRIPTION2
        ' and zeroed in COLUMN_FLOAT3, and row 0 is labelled in COLUMN_DATE.
        SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 0)), "COLUMN_DATE"), "RV DATE")
        SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 0)), "COLUMN_FLOAT2"), 0)
        SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 1)), "COLUMN_DESCRIPTION"), "IT TIME")
        SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 1)), "COLUMN_FLOAT2"), 0)
        SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 2)), "COLUMN_DESCRIPTION2"), "ST TIME")
        SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 2)), "COLUMN_FLOAT3"), 0)
        SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 3)), "COLUMN_DESCRIPTION"), "QC TIME")
        SetCellValue(GetCell(GetCells(GetRow(GetRows(DetailGrid), 3)), "COLUMN_FLOAT2"), 0)
    End Sub

    ''' <summary>
    ''' Creates the single SummaryGrid row that InsertRecord, LoadRecordFromGrid and ResetFormState
    ''' address at index 0.
    ''' </summary>
    Sub ConfigureSummaryRows()
        AddRows(GetRows(SummaryGrid), 1) 'TOTAL BARIS 1
        SetCellValue(GetCell(GetCells(GetRow(GetRows(SummaryGrid), 0)), "COLUMN_DESCRIPTION2"), "PROD VOL, m3")
        SetCellValue(GetCell(GetCells(GetRow(GetRows(SummaryGrid), 0)), "COLUMN_FLOAT6"), 0)
    End Sub

    ''' <summary>
    ''' Startup sequence called from OnFormLoad. It builds the fixed grid rows first, then fills the
    ''' three combos, loads _rowCount and _pageSize, runs the default search and calls
    ''' ConfigureResultsGrid. It finishes in the idle layout, where AddButton, _button5 and
    ''' ResultsGrid are enabled and the editing group, panels and the other buttons are not.
    ''' </summary>
    Sub InitializeForm()
        SetValue(Me.ToDatePicker, AppSettings.CustomerId)
        SetValue(Me.FromDatePicker, AppSettings.BusinessUnitId)
        ConfigureDetailRows() 'GRID BARIS RV DATE DLL
        ConfigureSummaryRows() ' PROD VOL, m3
        FillKindCombo()
        FillLookupCombo()
        FillTypeCombo()
        Me._rowCount = CountRecordsByCode("TRANSPORT_ORDER")
        ' _pageSize is the status value that CheckDuplicateRecords and LoadSummaryRows filter on,
        ' so neither should run before this line.
        Me._pageSize = CountRecordsByCode("AKTIF") ' AKTIF
        ' The search runs after both counters are loaded and before ConfigureResultsGrid is
        ' called.
        SearchRecords(AppSettings.DefaultFilter, 0)
        ConfigureResultsGrid()
        SetEnabled(Me.AddButton, True)
        SetEnabled(Me.SaveButton, False)
        SetEnabled(Me._button4, False)
        SetEnabled(Me.PrintButton, False)
        SetEnabled(Me.SubmitButton, False)
        SetEnabled(Me._button5, True)
        SetEnabled(Me.ResultsGrid, True)
        SetEnabled(Me._groupBox1, False)
        SetEnabled(Me._panel1, False)
        SetEnabled(Me._panel2, False)
    End Sub

    ''' <summary>
    ''' Switches to add mode. _selectedIndex = 1 makes OnSaveClick call SaveRecord and
    ''' IsDuplicateRecord use its add branch. IdTextBox is prefilled from the sales order query, and
    ''' HistoryGrid is reset to six blank rows.
    ''' </summary>
    Sub EnterAddMode()
        SetEnabled(Me._groupBox1, True)
        SetEnabled(Me.ResultsGrid, False)
        SetEnabled(Me.AddButton, False)
        SetEnabled(Me.SaveButton, False)
        SetEnabled(Me._button4, True)
        SetEnabled(Me.PrintButton, False)
        SetEnabled(Me.SubmitButton, True)
        SetEnabled(Me._button5, True)
        _selectedIndex = 1
        ' Both AppSettings ids go through FormatFilter with the text "AND STATUS=1". The statement
        ' ends with a STATUS term from AppSettings.ActiveStatus, and only the value QueryValue
        ' returns is used.
        _commandText = ConcatAll(New String() {"SELECT OID_SALES_ORDER AS [ID SALES ORDER] , SO_NO AS [NO SALES ORDER] FROM TABEL_SALES_ORDER WHERE CUSTOMER=", FormatFilter(AppSettings.CustomerId, "AND STATUS=1"), " AND OID_SBU =", FormatFilter(AppSettings.BusinessUnitId, "AND STATUS=1"), " AND STATUS=", IntToString(AppSettings.ActiveStatus)})
        SetText(Me.IdTextBox, ObjectToString(_database.QueryValue(_commandText)))
        SetEnabled(Me._panel1, False)
        SetEnabled(Me._panel2, False)
        ' HistoryGrid is rebuilt so a new order starts from six zeroed rows.
        ClearDetailGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds HistoryGrid with exactly six zeroed rows. LoadDetailRows writes into these by index
    ''' and adds rows only beyond the sixth, so it relies on this call first.
    ''' </summary>
    Sub ClearDetailGrid()
        ' Existing rows are removed first, so the loop always ends with rows 0 to 5, and index i
        ' names the row just added.
        ClearRows(GetRows(Me.HistoryGrid))
        For i As Integer = 0 To 5 'TOTAL BARIS 6
            AddRow(GetRows(Me.HistoryGrid)) 'TAMBAH BARIS
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_FLOAT2"), 0)
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_FLOAT3"), 0)
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_DESCRIPTION3"), "")
        Next
    End Sub

    ''' <summary>
    ''' Edit mode differs from add mode mainly in setting _selectedIndex to 0 and in leaving the
    ''' loaded fields and HistoryGrid untouched. OnSaveClick then calls InsertRecord, and
    ''' IsDuplicateRecord leaves out the current order's own id.
    ''' </summary>
    Sub EnterEditMode()
        SetEnabled(Me._groupBox1, True)
        SetEnabled(Me.ResultsGrid, False)
        SetEnabled(Me.AddButton, False)
        SetEnabled(Me.SaveButton, False)
        SetEnabled(Me._button4, True)
        SetEnabled(Me.PrintButton, False)
        SetEnabled(Me.SubmitButton, True)
        SetEnabled(Me._button5, True)
        _selectedIndex = 0 'KALUA KEADAAN EDIT
        SetEnabled(Me._panel1, False)
        SetEnabled(Me._panel2, False)
    End Sub

    ''' <summary>
    ''' Returns the form to idle. It disables the editing group, enables the list, clears or zeroes
    ''' the entry controls and grid values, and empties SecurityGrid and HistoryGrid. Setting
    ''' _selectedIndex to -1 lets CloseForm close without asking.
    ''' </summary>
    Sub ResetFormState()
        SetEnabled(Me._groupBox1, False)
        SetEnabled(Me.ResultsGrid, True)
        SetEnabled(Me.AddButton, True)
        SetEnabled(Me.SaveButton, False)
        SetEnabled(Me._button4, False)
        SetEnabled(Me.PrintButton, False)
        SetEnabled(Me.SubmitButton, True)
        SetEnabled(Me._button5, True)
        FocusControl(Me.AddButton)
        ' StatusLabel, IdLabel, LineLabel and _label29 get "0" rather than empty text, so later
        ' ParseNumber reads see zero. While IdLabel stays 0, OnSaveClick reports the missing
        ' customer.
        SetText(Me.StatusLabel, "0")
        ClearControl(Me.IdTextBox)
        SetText(Me.IdLabel, "0")
        ClearControl(Me._textBox4)
        SetText(Me.LineLabel, "0")
        ClearControl(Me._textBox17)
        ClearControl(Me._textBox1)
        ClearControl(Me._textBox6)
        ClearControl(Me.WeightTextBox)
        ClearControl(Me.DescriptionTextBox)
        ClearControl(Me.NameTextBox)
        ClearControl(Me._textBox9)
        ClearControl(Me._textBox18)
        SetText(Me._label29, "0")
        ClearControl(Me.HandlingTextBox)
        ClearControl(Me.RateTextBox)
        ClearControl(Me.TaxTextBox)
        ClearControl(Me.ShippingTextBox)
        ClearControl(Me.CreditTextBox)
        ClearControl(Me.DiscountRateTextBox)
        ' DetailGrid and SummaryGrid keep their rows and only have cells overwritten with the
        ' string "0", so the fixed rows from the Configure methods survive a reset.
        For i As Integer = 0 To CountRows(GetRows(Me.DetailGrid)) - 1
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.DetailGrid), i)), "COLUMN_FLOAT3"), "0")
        Next
        For i As Integer = 0 To CountRows(GetRows(Me.SummaryGrid)) - 1
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SummaryGrid), i)), "COLUMN_FLOAT6"), "0")
        Next
        ' HistoryGrid is emptied, not refilled; ClearDetailGrid recreates its six rows when add
        ' mode is entered or a record is loaded.
        ClearRows(GetRows(Me.SecurityGrid)) 'SECURITY
        ClearRows(GetRows(Me.HistoryGrid)) 'HISTORY
        _selectedIndex = -1
    End Sub

    ''' <summary>
    ''' Reloads the list with the default filter, then resets the form; OnSaveClick calls this after
    ''' either save path.
    ''' </summary>
    Sub ResetToNewRecord()
        SearchRecords(AppSettings.DefaultFilter, 0)
        ResetFormState()
        SetEnabled(Me._panel1, False)
        SetEnabled(Me._panel2, False)
    End Sub

    ''' <summary>
    ''' Same steps as ResetToNewRecord; OnDeleteClick calls it after a deactivation attempt,
    ''' whatever that attempt did.
    ''' </summary>
    Sub ReloadFormState()
        SearchRecords(AppSettings.DefaultFilter, 0)
        ResetFormState()
        SetEnabled(Me._panel1, False)
        SetEnabled(Me._panel2, False)
    End Sub

    ''' <summary>
    ''' Resets the form without re-running the search, so the list keeps what it already shows.
    ''' </summary>
    Sub RefreshFormState()
        ResetFormState()
        SetEnabled(Me._panel1, False)
        SetEnabled(Me._panel2, False)
    End Sub

    ''' <summary>
    ''' Closes at once when idle (_selectedIndex = -1). In add or edit mode it asks first and closes
    ''' only on Yes.
    ''' </summary>
    Sub CloseForm()
        If _selectedIndex = -1 Then
            CloseWindow(Me)
        Else
            If ShowMessage("Are You Sure Want to Cancel ?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                CloseWindow(Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the current ResultsGrid row into the entry controls, writes values into the fixed
    ''' grid rows and reloads SecurityGrid and HistoryGrid. Nothing happens when no row is selected.
    ''' StatusLabel and IdLabel must be set before LoadSummaryRows and LoadDetailRows run, because
    ''' their queries read those labels.
    ''' </summary>
    Sub LoadRecordFromGrid()
        If CountSelected(GetSelectedRows(Me.ResultsGrid)) > 0 Then
            SetText(Me.StatusLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC3"))))
            SetText(Me.IdTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TEXT1"))))
            SetValue(Me._dateTimePicker4, ObjectToDate(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_DATE1"))))
            SetText(Me.IdLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TEXT2"))))
            SetText(Me._textBox4, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TIME1"))))
            SetValue(Me.EntryDatePicker, ObjectToDate(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_DATE7"))))
            ' LineLabel here and _label29 below both read the cell named "0".
            SetText(Me.LineLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "0"))))
            SetText(Me._label47, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC46"))))
            SetText(Me._textBox17, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC7"))))
            SetText(Me._label29, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "0"))))
            SetText(Me._textBox18, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC9"))))
            SetText(Me.CodeLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TEXT3"))))
            SetText(Me._textBox1, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TEXT4"))))
            SetText(Me.SequenceLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_DATE2"))))
            SetText(Me._textBox5, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC4"))))
            SetText(Me.BatchLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC2"))))
            SetText(Me._textBox6, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_DATE3"))))
            SetText(Me.TypeCodeLabel, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TEXT8"))))
            SetText(Me._textBox9, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC10"))))
            SetText(Me.NameTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TEXT5"))))
            SetText(Me.DescriptionTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TEXT6"))))
            SetText(Me.WeightTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC5"))))
            SetText(Me.TaxTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC7"))))
            SetText(Me.ShippingTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC82"))))
            SetText(Me.HandlingTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC10"))))
            SetText(Me.DiscountRateTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC13"))))
            SetText(Me.RateTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_TEXT7"))))
            SetText(Me.CreditTextBox, ObjectToString(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "column_numeric81"))))

            ' Values from the selected result row are written into the fixed rows by index after
            ' ObjectToDouble; the trailing comment names each row.
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.DetailGrid), 0)), "COLUMN_FLOAT3"), ObjectToDouble(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_DECIMAL1")))) 'RV DATE
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.DetailGrid), 1)), "COLUMN_FLOAT2"), ObjectToDouble(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_DECIMAL2")))) 'IT TIME
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.DetailGrid), 2)), "COLUMN_FLOAT3"), ObjectToDouble(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC13")))) 'ST TIME
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.DetailGrid), 3)), "COLUMN_FLOAT3"), ObjectToDouble(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC7")))) 'QC TIME
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SummaryGrid), 0)), "COLUMN_FLOAT6"), ObjectToDouble(GetCellValue(GetCell(GetCells(GetCurrentRow(Me.ResultsGrid)), "COLUMN_NUMERIC61")))) 'PROD VOL
            ' The panels open only after a record is loaded. EnterAddMode, EnterEditMode and the
            ' reset wrappers disable them again.
            SetEnabled(Me._panel1, True)
            SetEnabled(Me._panel2, True)
            ' Both loads run after the labels above are set. LoadDetailRows rebuilds HistoryGrid
            ' itself through ClearDetailGrid.
            LoadSummaryRows()
            LoadDetailRows()

        End If
    End Sub

    ''' <summary>
    ''' Refills HistoryGrid with the planning rows whose OID_HITORY_TRANSPORT_ORDER equals the
    ''' number in IdLabel. Only table 0 of the DataSet is read, and each field passes through
    ''' ObjectToDouble before it is written.
    ''' </summary>
    Sub LoadDetailRows()
        ClearDetailGrid()
        Dim lsi As DataSet = CreateDataSet()
        _commandText = ConcatTwo("SELECT * FROM TABEL_DETAIL_TRANSPORT_ORDER_PERENCANAAN WHERE OID_HITORY_TRANSPORT_ORDER=", NumberToString(ParseNumber(GetText(IdLabel))))
        _database.FillDataSet(_commandText, lsi)
        ' Result rows map one-to-one onto the prepared grid rows, by position; a row is added for
        ' each result beyond the sixth.
        For i As Integer = 0 To CountTableRows(GetTableRows(GetTable(GetTables(lsi), 0))) - 1
            ' Example: with 8 result rows, rows 0 to 5 reuse the prepared rows and this check adds
            ' rows 6 and 7. With 3 result rows, rows 3 to 5 keep the zeros ClearDetailGrid wrote.
            If i >= CountRows(GetRows(Me.HistoryGrid)) Then
                AddRow(GetRows(Me.HistoryGrid))
            End If
            ' Each grid column receives one named field of result row i, so grid row i and result
            ' row i always describe the same record.
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_TEXT2"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "ROB")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "AMOUNT"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "OIL_SOLT")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "price"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "PRICE")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "minutes"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "TOTAL_PRICE")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "DESCRIPTION"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "DESCRIPTION")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_DECIMAL2"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "EXCHANGE")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_DESCRIPTION2"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "CURRENCY")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_DESCRIPTION3"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "COLUMN_DESCRIPTION3")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_NUMERIC10"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "COLUMN_NUMERIC10")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_DECIMAL9"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "COLUMN_DECIMAL9")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.HistoryGrid), i)), "COLUMN_DECIMAL10"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "COLUMN_DECIMAL10")))
        Next
    End Sub

    ''' <summary>
    ''' Replaces SecurityGrid's rows with the TABEL_SECURITY rows for the order in StatusLabel whose
    ''' STATUS equals _pageSize. With no matching rows, the grid is left empty.
    ''' </summary>
    Sub LoadSummaryRows()
        Dim lsi As DataSet = CreateDataSet()
        _commandText = ConcatFour("SELECT * FROM TABEL_SECURITY WHERE ID_TRANSPORT_ORDER=", NumberToString(ParseNumber(GetText(StatusLabel))), " AND STATUS=", IntToString(Me._pageSize))
        _database.FillDataSet(_commandText, lsi)
        ClearRows(GetRows(Me.SecurityGrid))
        For i As Integer = 0 To CountTableRows(GetTableRows(GetTable(GetTables(lsi), 0))) - 1
            ' Rows are appended after ClearRows, so the row just added is always at index i and
            ' matches result row i.
            AddRow(GetRows(Me.SecurityGrid))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SecurityGrid), i)), "COLUMN_FLOAT14"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "SEC_PENAMBATAN")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SecurityGrid), i)), "COLUMN_FLOAT21"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "NILAI_MUAT")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SecurityGrid), i)), "COLUMN_DECIMAL3"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "COLUMN_DECIMAL3")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SecurityGrid), i)), "COLUMN_DECIMAL4"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "COLUMN_DECIMAL4")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SecurityGrid), i)), "COLUMN_DECIMAL5"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "SO_M3")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SecurityGrid), i)), "COLUMN_DECIMAL6"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "HANDLING")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SecurityGrid), i)), "COLUMN_DECIMAL7"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "E")))
            SetCellValue(GetCell(GetCells(GetRow(GetRows(Me.SecurityGrid), i)), "COLUMN_DECIMAL8"), ObjectToDouble(GetField(GetDataRow(GetTableRows(GetTable(GetTables(lsi), 0)), i), "COLUMN_DECIMAL8")))
        Next
    End Sub

    ''' <summary>
    ''' Runs a REF_STATUS query for the given JENIS_STATUS and converts the value QueryValue returns
    ''' with ConvertToInteger. InitializeForm uses it to load _rowCount and _pageSize, passing fixed
    ''' words that are placed inside single quotes.
    ''' </summary>
    Function CountRecordsByCode(ByVal code As String) As Integer
        _commandText = ConcatThree("SELECT * FROM REF_STATUS WHERE JENIS_STATUS='", code, "'")
        Return ConvertToInteger(_database.QueryValue(_commandText))
    End Function

    ''' <summary>
    ''' Builds a TABEK_TRANSPORTORDER query for the given sales order id and the AppSettings
    ''' filters. It passes the value QueryValue returns, together with 1, to CombineValues and
    ''' converts that with ConvertToInteger.
    ''' </summary>
    Function CountRecordsById(ByVal id As Integer) As Integer ' MENGETAHUI JUMLAH DATA TRANSPORT ORDER UNTUK SATU SALES ORDER
        _commandText = ConcatAll(New String() {"SELECT * FROM TABEK_TRANSPORTORDER WHERE SALES_ORDER=", IntToString(id), " AND STATUS=", FormatFilter(AppSettings.CustomerId, "AND STATUS=1"), " AND CUSTOMER=", FormatFilter(AppSettings.BusinessUnitId, "AND STATUS=1"), " AND STATUS=", IntToString(AppSettings.ActiveStatus)})
        Return ConvertToInteger(CombineValues(_database.QueryValue(_commandText), 1))
    End Function

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)
        ' All startup work lives in InitializeForm.
        InitializeForm()
    End Sub

    ''' <summary>
    ''' Add mode is entered only when AppSettings.CanAdd allows TRANSPORT_ORDER. Otherwise a message
    ''' is shown and the form state is unchanged.
    ''' </summary>
    Private Sub OnNewClick(ByVal sender As Object, ByVal e As EventArgs)
        If AppSettings.CanAdd("TRANSPORT_ORDER") = True Then
            EnterAddMode()
        Else
            ShowMessage("You Dont Have Permission to Add SCN !", MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    Private Sub OnEditClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Same permission pattern as adding, checked through CanEdit.
        If AppSettings.CanEdit("TRANSPORT_ORDER") = True Then
            EnterEditMode()
        Else
            ShowMessage("You Dont Have Permission to Edit SCN !", MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Checks required fields in a fixed order and stops at the first failure, with a message and
    ''' focus on that control. For example, with _textBox4 empty and IdLabel at 0, only the first
    ''' message appears. Text fields pass when non-empty after trimming, except _textBox4, which is
    ''' tested untrimmed; IdLabel and WeightTextBox must parse to nonzero. When every check passes
    ''' and IsDuplicateRecord is False, the record is saved by mode and the form returns to idle.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        If CompareText(GetText(_textBox4), "", False) = 0 Then
            ShowMessage("Data Belum Lengkap..!", MsgBoxStyle.Information, Nothing)
            FocusControl(_textBox4)
        Else
            If ParseNumber(GetText(IdLabel)) = 0 Then
                ShowMessage("Masukkan Nilai Costumer Dahulu..!", MsgBoxStyle.Information, Nothing)
                FocusControl(_textBox4)
            Else
                If ParseNumber(GetText(WeightTextBox)) = 0 Then
                    ShowMessage("Masukkan Data Load Level Date Dahulu..!", MsgBoxStyle.Information, Nothing)
                    FocusControl(WeightTextBox)
                Else
                    If CompareText(TrimValue(GetText(_textBox1)), "", False) = 0 Then
                        ShowMessage("Masukkan Data Received By Dahulu..!", MsgBoxStyle.Information, Nothing)
                        FocusControl(_textBox1)
                    Else
                        If CompareText(TrimValue(GetText(_textBox5)), "", False) = 0 Then
                            ShowMessage("Masukkan Data Received Date Dahulu..!", MsgBoxStyle.Information, Nothing)
                            FocusControl(_textBox5)
                        Else
                            If CompareText(TrimValue(GetText(_textBox6)), "", False) = 0 Then
                                ShowMessage("Masukkan Data Load Level Date Dahulu..!", MsgBoxStyle.Information, Nothing)
                                FocusControl(_textBox6)
                            Else
                                If CompareText(TrimValue(GetText(NameTextBox)), "", False) = 0 Then
                                    ShowMessage("Masukkan Data Po No Dahulu..!", MsgBoxStyle.Information, Nothing)
                                    FocusControl(NameTextBox)
                                Else
                                    If CompareText(TrimValue(GetText(DescriptionTextBox)), "", False) = 0 Then
                                        ShowMessage("Masukkan Data Po No 2 Dahulu..!", MsgBoxStyle.Information, Nothing)
                                        FocusControl(DescriptionTextBox)
                                    Else
                                        If CompareText(TrimValue(GetText(_textBox9)), "", False) = 0 Then
                                            ShowMessage("Masukkan Data Sold To Dahulu..!", MsgBoxStyle.Information, Nothing)
                                            FocusControl(_textBox9)
                                        Else
                                            ' The duplicate check runs only after all field checks
                                            ' pass. It reads IdTextBox and, outside add mode,
                                            ' StatusLabel.
                                            If Me.IsDuplicateRecord = True Then
                                                ShowMessage("Data Telah Ada, Silahkan Periksa Data Transport Order..!", MsgBoxStyle.Critical, Nothing)
                                                FocusControl(IdTextBox)
                                            Else
                                                ' _selectedIndex 1 (add mode) calls SaveRecord; any
                                                ' other value, including 0 from edit mode, calls
                                                ' InsertRecord.
                                                If _selectedIndex = 1 Then
                                                    SaveRecord()
                                                Else
                                                    InsertRecord()
                                                End If
                                                ' Reached after either save path: the list is
                                                ' reloaded and the form cleared, which ends the add
                                                ' or edit session.
                                                ResetToNewRecord()
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the sales order id in IdTextBox already has an active transport order, by
    ''' comparing the converted query value with that id. In add mode every matching order counts.
    ''' Otherwise the order identified by StatusLabel is left out, so an edited order does not match
    ''' itself. Example: IdTextBox "42" and a query value of 42 give True; a query value of 0 gives
    ''' False.
    ''' </summary>
    Function IsDuplicateRecord() As Boolean 'cek data transportorder ada pada tabel transportorder
        If _selectedIndex = 1 Then
            _pageIndex = ConvertToInteger(_database.QueryValue(ConcatAll(New String() {"SELECT * FROM TABEL_TRANSPORTORDER  WHERE OID_SALES_ORDER=", NumberToString(ParseNumber(GetText(IdTextBox))), " AND SBU=", FormatFilter(AppSettings.CustomerId, "AND STATUS=1"), " AND CUSTOMER=", FormatFilter(AppSettings.BusinessUnitId, "AND STATUS=1"), " AND STATUS=", IntToString(AppSettings.ActiveStatus)})))
            ' The converted query value is also kept in _pageIndex.
            If TextToInteger(TrimValue(GetText(IdTextBox))) = _pageIndex Then
                IsDuplicateRecord = True
            Else
                IsDuplicateRecord = False
            End If
        Else
            ' The edit branch adds OID_TRANSPORT_ORDER<> the StatusLabel id and keeps the same
            ' remaining filters as the add branch.
            _pageIndex = ConvertToInteger(_database.QueryValue(ConcatAll(New String() {"SELECT * FROM TABEL_TRANSPORTORDER  WHERE OID_TRANSPORT_ORDER<>", NumberToString(ParseNumber(GetText(StatusLabel))), " AND OID_SALES_ORDER=", NumberToString(ParseNumber(GetText(IdTextBox))), " AND SBU=", FormatFilter(AppSettings.CustomerId, "AND STATUS=1"), " AND CUSTOMER=", FormatFilter(AppSettings.BusinessUnitId, "AND STATUS=1"), " AND STATUS=", IntToString(AppSettings.ActiveStatus)})))
            If TextToInteger(TrimValue(GetText(IdTextBox))) = _pageIndex Then
                IsDuplicateRecord = True
            Else
                IsDuplicateRecord = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Deactivation requires CanDelete and a Yes answer. CheckDuplicateRecords does the status and
    ''' QC checks and the update, and ReloadFormState then reloads the list and resets the form
    ''' whatever the outcome.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As EventArgs)
        If AppSettings.CanDelete("TRANSPORT_ORDER") = True Then
            If ShowMessage("Are you sure want to deactive ?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                CheckDuplicateRecords()
                ReloadFormState()
            End If
        Else
            ShowMessage("You Dont Have Permission to Deactive Transport Order !", MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs)
        RefreshFormState()
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As EventArgs)
        CloseForm()
    End Sub

    Private Sub OnSearchClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Passes an empty filter, unlike the AppSettings.DefaultFilter used by the other search
        ' calls here.
        SearchRecords("", 0)
    End Sub

    Private Sub OnGridCellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        ' The buttons below are enabled even when LoadRecordFromGrid found no selected row and
        ' loaded nothing.
        LoadRecordFromGrid()
        SetEnabled(Me.SubmitButton, True)
        SetEnabled(Me.SaveButton, True)
        SetEnabled(Me.PrintButton, True)
        SetEnabled(Me._button4, False)
        SetEnabled(Me.AddButton, False)
    End Sub

    Private Sub OnGridKeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Same steps as a cell click, so moving the selection by keyboard loads the new row when
        ' the key is released.
        LoadRecordFromGrid()
        SetEnabled(Me.SubmitButton, True)
        SetEnabled(Me.SaveButton, True)
        SetEnabled(Me.PrintButton, True)
        SetEnabled(Me._button4, False)
        SetEnabled(Me.AddButton, False)
    End Sub

    Private Sub OnGridCellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        LoadRecordFromGrid()
        SetEnabled(Me.SubmitButton, True)
        SetEnabled(Me.SaveButton, True)
        SetEnabled(Me.PrintButton, True)
        SetEnabled(Me._button4, False)
        SetEnabled(Me.AddButton, False)
        ' Beyond the click steps, a double click enters edit mode when CanEdit allows it. Without
        ' permission the record stays loaded and the mode is unchanged.
        If AppSettings.CanEdit("TRANSPORT_ORDER") = True Then
            EnterEditMode()
        Else
            ShowMessage("You Dont Have Permission to Edit Transport Order !", MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    Private Sub OnFormActivated(ByVal sender As Object, ByVal e As EventArgs)
        ' Re-runs the default search each time the form is activated.
        SearchRecords(AppSettings.DefaultFilter, 0)
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' The closing handler also re-runs the default search; it never sets e.Cancel, so closing
        ' goes ahead.
        SearchRecords(AppSettings.DefaultFilter, 0)
    End Sub

    ''' <summary>
    ''' Enter moves on to the next field.
    ''' </summary>
    Private Sub HandleEnterClose(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Character 13 is Enter; SendKeys sends Tab, which moves focus to the next control in tab
        ' order. The key itself is not suppressed here.
        If e.KeyChar = ChrW(13) Then SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Enter moves on; only digits, one decimal point and backspace are typed.
    ''' </summary>
    Private Sub HandleDecimalKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Enter handling runs first, and the Enter character then goes through the checks below
        ' like any other key.
        HandleEnterClose(sender, e)
        ' A first decimal point is kept: with text "12", "." passes and the handler exits. With
        ' "12.5", a second "." falls to the next line. sender is Object, so .Text is late-bound
        ' and the sender must have a Text property.
        If e.KeyChar = "."c AndAlso Not sender.Text.Contains(".") Then Exit Sub
        ' Backspace (8) always passes. Any other key is replaced with ChrW(0) unless
        ' AppSettings.IsNumericKey accepts its Asc code.
        If e.KeyChar <> ChrW(8) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Enter moves on; only digits and backspace are typed.
    ''' </summary>
    Private Sub HandleNumericKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        HandleEnterClose(sender, e)
        ' Same rule without the decimal-point exception, so "." survives only if IsNumericKey
        ' accepts its code, 46.
        If e.KeyChar <> ChrW(8) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = ChrW(0)
    End Sub

End Class
