Partial Public Class RecordEntryForm6
    Inherits Form

    ''' <summary>
    ''' Puts the form into its browse state. It builds the two filter strings from the configured
    ''' date range, fills the status list and sets the combo and picker defaults. It then locks
    ''' every entry panel and input, leaving only the detail grid, the delete and the cancel buttons
    ''' usable. Last, it reloads through the two-argument SaveRecord overload. OnFormLoad calls it
    ''' only after the pallet combo has been filled.
    ''' </summary>
    Public Sub InitializeDefaults()
        ' _itemFilter is appended as-is to the MR36 query in IsDuplicateEntry, so it must stay a
        ' valid SQL condition fragment. The formatted FromDate is compared with ItemID and the
        ' formatted ToDate with CategoryID.
        _itemFilter = "ItemID=" & Format(AppSettings.FromDate, AppSettings.DateFormat) & " And CategoryID=" & Format(AppSettings.ToDate, AppSettings.DateFormat) & " AND V01FG = 0"
        ' Same values as _itemFilter, except that CategoryID may also be 0 and the flag column is
        ' V02FG instead of V01FG.
        _groupFilter = "GroupID=" & Format(AppSettings.FromDate, AppSettings.DateFormat) & " And (CategoryID =" & Format(AppSettings.ToDate, AppSettings.DateFormat) & " OR CategoryID=0) AND V02FG = 0"

        FillStatusCombo()
        ' Setting SelectedIndex to 0 on an empty combo throws ArgumentOutOfRangeException.
        ' _palletCombo is safe here because OnFormLoad fills it before calling this method.
        _periodCombo.SelectedIndex = 0
        _palletCombo.SelectedIndex = 0
        ' A DateTimePicker throws if MinDate is set later than its current MaxDate, so
        ' AppSettings.FromDate must not be after AppSettings.ToDate.
        _fromDatePicker.MinDate = AppSettings.FromDate
        _fromDatePicker.MaxDate = AppSettings.ToDate
        _toDatePicker.Value = AppSettings.FromDate
        _untilDatePicker.Value = AppSettings.ToDate
        ' QueryCount splices its argument in as the VW95CCLOT comparison value of its own query,
        ' and returns the first column converted with CInt.
        _bindingOrder = QueryCount("SELECT BindingOrder FROM CATEGORY_TbME WHERE ID = ")

        ' Entry panels stay locked until EnableEditing or LoadCurrentRecord unlocks them.
        _stockPanel.Enabled = False 'Stock
        ItemGrid.Enabled = False
        _lotTextBox.Enabled = False 'Measure-Lot
        _palletPanel.Enabled = False 'Measure-Pallet
        _packingPanel.Enabled = False 'Measure-Packing

        '////------------- AccessColumns 
        'Stock
        _devGrid.Enabled = True
        _lotNoTextBox.Enabled = False 'LotNo
        _costBox.Enabled = False
        _palletCombo.Enabled = False 'Pallet
        _weightTextBox.Enabled = False 'Weight
        _cbmTextBox.Enabled = False 'CBM
        _manuDateTextBox.Enabled = False 'ManuDate
        _expDateTextBox.Enabled = False 'ExpDate
        _amountTextBox.Enabled = False 'Amount
        'Invoice
        _devFilterInput.Enabled = False
        _rateTextBox.Enabled = False 'Rate
        'Lot
        _lotTextBox.Enabled = False
        ' In browse state only delete and the second cancel button can act. _newButton stays
        ' disabled until EnableEditing runs.
        _deleteButton.Enabled = True
        _noAccessButton.Enabled = False 'NoAccess
        _cancelButton2.Enabled = False
        _lotDateButton.Enabled = False 'LotDate
        'Packing
        _newButton.Enabled = False
        _cancelButton.Enabled = True
        '///-------------------------

        _deleteButton.Focus()
        ' The same refresh call closes FinishSaveEdit and FinishAddEdit. OnRefreshClick passes two
        ' empty strings instead of AppSettings.DefaultFilter.
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Switches to add mode and is reached from OnNewClick once both right checks pass. Unlike
    ''' LoadCurrentRecord, it enables the warehouse combo, disables the report button and resets the
    ''' batch and unit combos. It finishes by calling DefineSchema and setting _rowState to 1, which
    ''' sends OnSaveClick down the duplicate check and SubmitRecord path.
    ''' </summary>
    Public Sub EnableEditing()
        _stockPanel.Enabled = True 'Stock
        ItemGrid.Enabled = True
        _lotTextBox.Enabled = True 'Measure-Lot
        _palletPanel.Enabled = True 'Measure-Pallet
        _packingPanel.Enabled = True 'Measure-Packing
        '////------------- AccessColumns 
        'Stock
        _lotNoTextBox.Enabled = True 'LotNo
        _costBox.Enabled = True
        _palletCombo.Enabled = True 'Pallet
        _weightTextBox.Enabled = True 'Weight
        _cbmTextBox.Enabled = True 'CBM
        _manuDateTextBox.Enabled = True 'ManuDate
        _expDateTextBox.Enabled = True 'ExpDate
        _amountTextBox.Enabled = True 'Amount
        'Invoice
        _devFilterInput.Enabled = True
        _rateTextBox.Enabled = True 'Rate

        'Button
        _reportButton.Enabled = False
        ' While a record is being entered, the detail grid is locked so its selection cannot
        ' change under the inputs.
        _devGrid.Enabled = False
        _warehouseCombo.Enabled = True 'OutWarehouse
        UnitComboBox.Enabled = False
        'DevGrid
        _batchCombo.SelectedIndex = 0
        UnitComboBox.SelectedIndex = 0
        _batchCombo.Enabled = False
        ItemGrid.Enabled = True
        _deleteButton.Enabled = False
        _noAccessButton.Enabled = False
        _cancelButton2.Enabled = True
        _lotDateButton.Enabled = False
        _newButton.Enabled = True
        _cancelButton.Enabled = True
        '///-------------------------

        DefineSchema()
        ' _rowState: 1 means adding, 0 means editing a loaded record, and -1 means cleared by
        ' ClearInputs. OnSaveClick treats only 1 as an insert, and RequestClose skips its prompt
        ' only at -1.
        _rowState = 1
        '///RowState
    End Sub

    ''' <summary>
    ''' Switches to edit mode from OnEditClick and ends by setting _rowState to 0, so a later save
    ''' goes through the parameterless SaveRecord. The warehouse and unit combos stay disabled, so
    ''' the loaded record's warehouse cannot be changed here.
    ''' </summary>
    Public Sub LoadCurrentRecord()
        ' Val yields 0 for empty or non-numeric text, so a focused row without a positive AdjustID
        ' skips the copy. AppSettings then keeps whatever values it held, which are zero after
        ' ClearInputs.
        If Val(_headerView.GetFocusedRowCellValue("AdjustID")) > 0 Then
            ' The values come from row 0 of the first table in _headerData; the focused row only
            ' decides whether they are read. An empty table or a DBNull value in these columns
            ' makes the row access or CDbl throw.
            AppSettings.AdjustmentType = CDbl(_headerData.Tables(0).Rows(0)("AdjustmentType"))  'AdjustmentType
            AppSettings.AdjustmentCode = CDbl(_headerData.Tables(0).Rows(0)("AdjustmentCode"))  'AdjustmentCode
        End If
        _stockPanel.Enabled = True 'Stock
        ItemGrid.Enabled = True
        _lotTextBox.Enabled = True 'Measure-Lot
        _palletPanel.Enabled = True 'Measure-Pallet
        _packingPanel.Enabled = True 'Measure-Packing

        '////------------- AccessColumns 
        'Stock
        _lotNoTextBox.Enabled = True 'LotNo
        _costBox.Enabled = True
        _palletCombo.Enabled = True 'Pallet
        _weightTextBox.Enabled = True 'Weight
        _cbmTextBox.Enabled = True 'CBM
        _manuDateTextBox.Enabled = True 'ManuDate
        _expDateTextBox.Enabled = True 'ExpDate
        _amountTextBox.Enabled = True 'Amount
        'Invoice
        _devFilterInput.Enabled = True
        _rateTextBox.Enabled = True 'Rate

        'Button
        _devGrid.Enabled = False
        ' In add mode EnableEditing enables this combo; in edit mode it stays disabled.
        _warehouseCombo.Enabled = False 'OutWarehouse
        UnitComboBox.Enabled = False
        'Lot
        _deleteButton.Enabled = False
        _noAccessButton.Enabled = False 'NoAccess
        _cancelButton2.Enabled = True
        _lotDateButton.Enabled = False 'LotDate
        'Packing
        _newButton.Enabled = True
        _cancelButton.Enabled = True
        '///-------------------------

        _rowState = 0
        '///RowState
    End Sub

    ''' <summary>
    ''' Returns to browse state after OnSaveClick has stored the record, with the same control
    ''' states InitializeDefaults sets. ClearInputs runs before the SaveRecord refresh, so _rowState
    ''' is already -1 when the list reloads. FinishAddEdit is line-for-line identical, so a change
    ''' to one usually belongs in both.
    ''' </summary>
    Public Sub FinishSaveEdit()
        _stockPanel.Enabled = False 'Stock
        ItemGrid.Enabled = False
        _lotTextBox.Enabled = False 'Measure-Lot
        _palletPanel.Enabled = False 'Measure-Pallet
        _packingPanel.Enabled = False 'Measure-Packing

        '////------------- AccessColumns 
        'Stock
        _devGrid.Enabled = True
        _lotNoTextBox.Enabled = False 'LotNo
        _costBox.Enabled = False
        _palletCombo.Enabled = False 'Pallet
        _weightTextBox.Enabled = False 'Weight
        _cbmTextBox.Enabled = False 'CBM
        _manuDateTextBox.Enabled = False 'ManuDate
        _expDateTextBox.Enabled = False 'ExpDate
        _amountTextBox.Enabled = False 'Amount
        'Invoice
        _devFilterInput.Enabled = False
        _rateTextBox.Enabled = False 'Rate
        'Lot
        _deleteButton.Enabled = True
        _noAccessButton.Enabled = False 'NoAccess
        _cancelButton2.Enabled = False
        _lotDateButton.Enabled = False 'LotDate
        'Packing
        _newButton.Enabled = False
        _cancelButton.Enabled = True

        'DevGrid
        _deleteButton.Focus()
        '///-------------------------

        ClearInputs()
        '///RowState

        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Used after a confirmed delete in OnDeleteClick. It performs the same lock, clear and refresh
    ''' sequence as FinishSaveEdit.
    ''' </summary>
    Public Sub FinishAddEdit()
        _stockPanel.Enabled = False 'Stock
        ItemGrid.Enabled = False
        _lotTextBox.Enabled = False 'Measure-Lot
        _palletPanel.Enabled = False 'Measure-Pallet
        _packingPanel.Enabled = False 'Measure-Packing

        '////------------- AccessColumns 
        'Stock
        _devGrid.Enabled = True
        _lotNoTextBox.Enabled = False 'LotNo
        _costBox.Enabled = False
        _palletCombo.Enabled = False 'Pallet
        _weightTextBox.Enabled = False 'Weight
        _cbmTextBox.Enabled = False 'CBM
        _manuDateTextBox.Enabled = False 'ManuDate
        _expDateTextBox.Enabled = False 'ExpDate
        _amountTextBox.Enabled = False 'Amount
        'Invoice
        _devFilterInput.Enabled = False
        _rateTextBox.Enabled = False 'Rate
        'Lot
        _deleteButton.Enabled = True
        _noAccessButton.Enabled = False 'NoAccess
        _cancelButton2.Enabled = False
        _lotDateButton.Enabled = False 'LotDate
        'Packing
        _newButton.Enabled = False
        _cancelButton.Enabled = True

        'DevGrid
        _deleteButton.Focus()
        '///-------------------------

        ClearInputs()
        '///RowState

        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Abandons an add or edit without storing anything. It locks the inputs the way FinishSaveEdit
    ''' does and also disables the report button. It clears the inputs but does not call SaveRecord,
    ''' so the list is not reloaded. Because ClearInputs sets _rowState to -1, a following close
    ''' needs no confirmation.
    ''' </summary>
    Public Sub CancelEdit()
        _stockPanel.Enabled = False 'Stock
        ItemGrid.Enabled = False
        _lotTextBox.Enabled = False 'Measure-Lot
        _palletPanel.Enabled = False 'Measure-Pallet
        _packingPanel.Enabled = False 'Measure-Packing

        '////------------- AccessColumns 
        'Stock
        _devGrid.Enabled = True
        _lotNoTextBox.Enabled = False 'LotNo
        _costBox.Enabled = False
        _palletCombo.Enabled = False 'Pallet
        _weightTextBox.Enabled = False 'Weight
        _cbmTextBox.Enabled = False 'CBM
        _manuDateTextBox.Enabled = False 'ManuDate
        _expDateTextBox.Enabled = False 'ExpDate
        _amountTextBox.Enabled = False 'Amount
        'Invoice
        _devFilterInput.Enabled = False
        _rateTextBox.Enabled = False 'Rate

        'Button
        _reportButton.Enabled = False
        'Lot
        _deleteButton.Enabled = True
        _noAccessButton.Enabled = False 'NoAccess
        _cancelButton2.Enabled = False
        _lotDateButton.Enabled = False 'LotDate
        'Packing
        _newButton.Enabled = False
        _cancelButton.Enabled = True

        'DevGrid
        _deleteButton.Focus()
        '///-------------------------

        ClearInputs()
        '///RowState
    End Sub

    ''' <summary>
    ''' Closes at once only when _rowState is -1 (nothing being edited). In add (1) or edit (0)
    ''' state it asks Yes/No first; on No the form and its inputs stay as they are.
    ''' </summary>
    Public Sub RequestClose()

        If _rowState = -1 Then
            Me.Close()
        Else
            If MsgBox("Ban co muon dong cua so nay?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empties every entry control and the item grid and resets the shared adjustment values in
    ''' AppSettings. It then marks the form as cleared with _rowState = -1. Callers are
    ''' FinishSaveEdit, FinishAddEdit and CancelEdit.
    ''' </summary>
    Public Sub ClearInputs()
        ' -1 removes the selection, so OnSaveClick's warehouse, batch and unit checks fail until
        ' the user picks a value again.
        _warehouseCombo.SelectedIndex = -1 'Outwarehouse
        _batchCombo.SelectedIndex = -1
        UnitComboBox.SelectedIndex = -1

        _referenceTextBox.Clear()
        _adjustNoBox.Text = ""
        _barcodeBox.Clear()
        _remarkTextBox.Clear()
        _adjustNameBox.Text = ""
        _referentCodeTextBox.Clear()
        _adjustDateTextBox.Clear()
        ' _typeCombo goes back to index 0 rather than -1, so OnSaveClick's type check only fires
        ' if the user clears it. An empty combo makes this line throw.
        _typeCombo.SelectedIndex = 0
        _descriptionTextBox.Clear()
        CodeTextBox.Clear()
        _lotTextBox.Clear()
        _lotNoTextBox.Clear() 'LotNo
        _costBox.Clear()
        _objectNameBox.Text = ""
        _filterInput.Clear()
        _detailCodeInput.Clear()
        _heightTextBox.Clear()
        SpanTextBox.Clear()
        _widthTextBox.Clear()
        GaugeTextBox.Clear()
        OffsetTextBox.Clear()
        LengthTextBox.Clear()
        _depthTextBox.Clear()
        _sizeTextBox.Clear()
        _volumeTextBox.Clear()
        _surplusTextBox.Clear()
        _weightTextBox.Clear()
        _cbmTextBox.Clear()
        _manuDateTextBox.Clear() 'ManuDate
        _expDateTextBox.Clear() 'ExpDate
        BaseAmountTextBox.Clear()
        _amountTextBox.Clear() 'Amount
        _extraFeeTextBox.Clear()
        _handlingFeeTextBox.Clear()
        Adjust2TextBox.Clear()
        Adjust1TextBox.Clear()
        Adjust3TextBox.Clear()
        _unitsTextBox.Clear()
        _otherFeeTextBox.Clear()
        Fee1TextBox.Clear()
        _unitsTextBox.Clear()
        '//MeasuredPacking
        Limit1TextBox.Clear()
        Factor2TextBox.Clear()
        Limit2TextBox.Clear()
        DiscountBox.Clear()
        Factor1TextBox.Clear()
        MarginTextBox.Clear()
        _containerBox.Text = ""
        _quantityBox.Text = ""
        _markBox.Text = ""
        _reportFooterLabel.Text = ""
        _priceBox.Text = ""

        ' With the grid emptied, the next OnAddRowClick sees Rows.Count = 1 and takes its
        ' line-count branch.
        ItemGrid.Rows.Clear()

        ' These two shared values are written by LoadCurrentRecord; zeroing them keeps a cleared
        ' form from carrying over the previous record's type and code.
        AppSettings.AdjustmentType = 0 'AdjustmentType
        AppSettings.AdjustmentCode = 0 'AdjustmentCode

        _rowState = -1
    End Sub

    ''' <summary>
    ''' Each query helper overwrites the shared _sql field before running it. Here the argument is
    ''' inserted unquoted, so a text lot value must arrive already quoted. LIMIT 1 keeps the scalar
    ''' to a single row.
    ''' </summary>
    Public Function QueryCount(ByVal value As String) As Integer
        _sql = "SELECT VW95CCID VW01ccid FROM VW95_LOTNO WHERE VW95CCLOT = " & value & " LIMIT 1"
        Return CInt(_database.GetScalar(_sql))

    End Function

    ''' <summary>
    ''' Same table and lot condition as QueryCount, but returns the name column as a string, filters
    ''' on V01FG = 0 and has no LIMIT.
    ''' </summary>
    Public Function QueryText(ByVal value As String) As String
        _sql = "SELECT VW95CCNAME VW01ccname FROM VW95_LOTNO WHERE VW95CCLOT = " & value & " AND V01FG = 0"
        Return CStr(_database.GetScalar(_sql))

    End Function

    ''' <summary>
    ''' Looks up VW72AREA for the lot in the warehouse named by _warehouseCombo.Text, the formatted
    ''' date range and the branch, and adds 1 before CInt. Example: a stored area of 4 returns 5.
    ''' </summary>
    Public Function QueryCountForId(ByVal lotId As Integer) As Integer
        _sql = "SELECT VW72AREA VW01area FROM VW72_INVLOT WHERE VW72STOCK = " & _warehouseCombo.Text & " AND VW72LOTID =" & lotId & " AND VW72ITEMID = " & Format(AppSettings.FromDate, AppSettings.DateFormat) & " AND VW72CATID = " & Format(AppSettings.ToDate, AppSettings.DateFormat) & " AND BranchID = " & AppSettings.BranchId
        Return CInt(_database.GetScalar(_sql) + 1)
    End Function

    ''' <summary>
    ''' Same lookup as QueryCountForId but for the VW72SL column, without the warehouse condition
    ''' and without the +1.
    ''' </summary>
    Public Function QueryTotalForId(ByVal lotId As Integer) As Integer
        _sql = "SELECT VW72SL VW01sl FROM VW72_INVLOT WHERE VW72LOTID = " & lotId & " AND VW72ITEMID = " & Format(AppSettings.FromDate, AppSettings.DateFormat) & " AND VW72CATID = " & Format(AppSettings.ToDate, AppSettings.DateFormat) & " AND BranchID = " & AppSettings.BranchId
        Return CInt(_database.GetScalar(_sql))
    End Function

    ''' <summary>
    ''' Returns VW72OBJID for a stock and lot pair only; no date or branch condition narrows the
    ''' match.
    ''' </summary>
    Public Function QueryTextForIds(ByVal stockId As Integer, ByVal lotId As Integer) As String
        _sql = "SELECT VW72OBJID VW02objID FROM VW72_INVLOT WHERE VW72STOCK = " & stockId & " AND VW72LOTID = " & lotId
        Return CStr(_database.GetScalar(_sql))
    End Function

    ''' <summary>
    ''' Reads VW02objUM for the object within the date range and branch, and adds 1 before CInt.
    ''' Example: 2 returns 3.
    ''' </summary>
    Public Function QueryCountForItem(ByVal objectId As Integer) As Integer
        _sql = "SELECT VW02objUM VW02objUM FROM VW02 WHERE VW02objID = " & objectId & " AND V02ITEM = " & Format(AppSettings.FromDate, AppSettings.DateFormat) & " AND V02CAT = " & Format(AppSettings.ToDate, AppSettings.DateFormat) & " AND BranchID = " & AppSettings.BranchId
        Return CInt(_database.GetScalar(_sql) + 1)
    End Function

    ''' <summary>
    ''' Maps the warehouse combo text to a currency code, with two warehouses sharing VND. The
    ''' string match follows the file's Option Compare setting. Any text not listed, including an
    ''' empty selection, returns an empty string.
    ''' </summary>
    Public Function GetCategoryLabel() As String
        Select Case _warehouseCombo.Text
            Case "Ch_SQ"
                Return "VND"
            Case "Kob_SQ"
                Return "KRW"
            Case "Inc_SQ"
                Return "VND"
            Case "Usa_SQ"
                Return "USD"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Counts MR36 rows whose MR36FLDA equals the trimmed, unquoted adjust-date text and whose
    ''' MR36FLD1 equals Val of the adjust number, narrowed by _itemFilter; any count above 0 means a
    ''' duplicate. Val("12A") gives 12 and Val("") gives 0. OnSaveClick calls this only in add mode.
    ''' </summary>
    Public Function IsDuplicateEntry() As Boolean
        _sql = "SELECT COUNT(*) MR36FLDC FROM MR36 WHERE MR36FLDA = " & Trim(_adjustDateTextBox.Text) & " AND MR36FLD1 = " & Val(_adjustNoBox.Text) & " AND " & _itemFilter
        If CInt(_database.GetScalar(_sql)) > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Sets the picker ranges and picks _costCenterMode from TradeMode; a TradeMode other than
    ''' Import or Export leaves _costCenterMode unchanged. The pallet combo must be filled before
    ''' InitializeDefaults selects its index 0.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        _adjustDatePicker.MinDate = AppSettings.FromDate
        _adjustDatePicker.MaxDate = AppSettings.ToDate
        _fromDatePicker.MinDate = AppSettings.FromDate
        _fromDatePicker.MaxDate = AppSettings.ToDate

        ' OnAddRowClick's tax calculation matches only the two modes set here, LocalCodeCC and
        ' ProvidedCC; any other value skips both tax formulas.
        Select Case AppSettings.TradeMode
            Case "Import"
                _costCenterMode = "ProvidedCC"
            Case "Export"
                _subjectBox.Text = "HH_Subject"
                _costCenterMode = "LocalCodeCC"
        End Select
        FillComboBox(_palletCombo, "VN")
        InitializeDefaults()
    End Sub

    ''' <summary>
    ''' Two gates run before add mode. Users whose role combo index is not 0 also need the Creator
    ''' right, while index 0 skips that check. Everyone needs the inventory-adjust module right.
    ''' Because the condition uses And, HasRight runs even when the index is 0.
    ''' </summary>
    Private Sub OnNewClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRight("Creator") Then
            MsgBox("Ban khong co Quyen them", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.HasModuleRight("IventoryAdjust") Then
            MsgBox("Ban Chua thiet lap quyen them Dieu chinh hang ton kho (Adjust Inventory)", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnableEditing()
    End Sub

    ''' <summary>
    ''' Same pattern for editing: the Modify right applies to role indexes other than 0, then
    ''' membership in the Creator group is required for everyone.
    ''' </summary>
    Private Sub OnEditClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRight("Modify") Then
            MsgBox("Ban khong co Quyen sua", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.InGroup("Creator") Then
            MsgBox("Ban khong thuoc nhom duoc quyen sua", MsgBoxStyle.Information)
            Exit Sub
        End If
        LoadCurrentRecord()
    End Sub

    ''' <summary>
    ''' Checks the header fields in a fixed order; the first failure shows its message, focuses that
    ''' control and leaves the state unchanged. With all checks passed, it inserts in add mode or
    ''' saves in edit mode, then returns to browse state.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Or evaluates both operands; a combo with no selection is rejected, and so is one whose
        ' text is only spaces.
        If _warehouseCombo.SelectedIndex = -1 Or Trim(_warehouseCombo.Text) = "" Then
            MsgBox("Chua nhap ma? Kho Hang", MsgBoxStyle.Information)
            _warehouseCombo.Focus()
            Exit Sub
        End If
        If _batchCombo.SelectedIndex = -1 Or Trim(_batchCombo.Text) = "" Then
            MsgBox("Chua nhap? Lan Hang", MsgBoxStyle.Information)
            _batchCombo.Focus()
            Exit Sub
        End If
        If UnitComboBox.SelectedIndex = -1 Or Trim(UnitComboBox.Text) = "" Then
            MsgBox("Chua nhap? LotNo Hang", MsgBoxStyle.Information)
            UnitComboBox.Focus()
            Exit Sub
        End If
        If _barcodeBox.Text = "" Then
            MsgBox("Chua nhap? Nguoi Giao", MsgBoxStyle.Information)
            _barcodeBox.Focus()
            Exit Sub
        End If
        If _referentCodeTextBox.Text = "" Then
            MsgBox("Chua nhap? ReferentCode", MsgBoxStyle.Information)
            _referentCodeTextBox.Focus()
            Exit Sub
        End If
        If Trim(_adjustDateTextBox.Text) = "" Then
            MsgBox("Chua nhap ngay Adjust", MsgBoxStyle.Information)
            _adjustDateTextBox.Focus()
            Exit Sub
        End If
        If _typeCombo.SelectedIndex = -1 Then
            MsgBox("Chua nhap Loai Hang", MsgBoxStyle.Information)
            _typeCombo.Focus()
            Exit Sub
        End If
        If Trim(_unitsTextBox.Text) = "" Then
            MsgBox("Chua nhap? Units Ists", MsgBoxStyle.Information)
            _unitsTextBox.Focus()
            Exit Sub
        End If
        If Trim(BaseAmountTextBox.Text) = "" Then
            MsgBox("Chua nhap? So Luong Xuat", MsgBoxStyle.Information)
            BaseAmountTextBox.Focus()
            Exit Sub
        End If
        If Trim(MarginTextBox.Text) = "" Then
            MsgBox("Chua nhap? pack", MsgBoxStyle.Information)
            MarginTextBox.Focus()
            Exit Sub
        End If
        ' The earlier check only rejects blank text. Val also turns "abc" or "0.00" into 0, so
        ' those fail here.
        If Val(MarginTextBox.Text) = 0 Then
            MsgBox("Chua nhap? Gia tri pack nhan So Luong Xuat phai khac 0", MsgBoxStyle.Information)
            MarginTextBox.Focus()
            Exit Sub
        End If
        ' Only a positive surplus requires _filterInput to be filled; zero, negative or
        ' non-numeric surplus skips this check.
        If Val(_surplusTextBox.Text) > 0 Then
            If _filterInput.Text = "" Then
                MsgBox("Hang thua, dung Dieu Chinh tuong ung", MsgBoxStyle.Information)
                _filterInput.Focus()
                Exit Sub
            End If
        End If
        ' _rowState 1 (set by EnableEditing) inserts through SubmitRecord after the duplicate
        ' check; any other state saves through the parameterless SaveRecord.
        If _rowState = 1 Then
            If IsDuplicateEntry() Then
                MsgBox("Khong duoc thay doi Lot da duoc xuat kho", MsgBoxStyle.Information)
                _adjustDateTextBox.Focus()
                Exit Sub
            Else
                SubmitRecord()
            End If
        Else
            SaveRecord()
        End If
        ' Not reached when a duplicate is found, because that branch exits, so the inputs stay
        ' filled for correction.
        FinishSaveEdit()
    End Sub

    ''' <summary>
    ''' Uses the Creator right for role indexes other than 0, the same right as OnNewClick, then
    ''' HasDeleteRight. After a Yes, CommitChanges runs and FinishAddEdit clears and reloads the
    ''' form.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasRight("Creator") Then
            MsgBox("Ban khong co Quyen xoa", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.HasDeleteRight("Delete") Then
            MsgBox("Ban khong thuoc nhom duoc quyen xoa", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Ban muon xoa", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            CommitChanges()
            FinishAddEdit()
        End If
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)

        CancelEdit()
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As System.EventArgs)

        RequestClose()
    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reloads with empty strings instead of AppSettings.DefaultFilter.
        SaveRecord("", "")
    End Sub

    ''' <summary>
    ''' Runs stored procedure SPR_UPD_LOTHH and leaves its result in _lotData, which OnAddRowClick
    ''' reads right after from row 0 of table 0. feeName is quoted in the call text, while
    ''' exchangeName and amount are inserted bare. Any row count other than exactly 1 shows the
    ''' count and the SQL text; with zero rows, the caller's Rows(0) access then throws.
    ''' </summary>
    Public Sub InsertAuditRecord(ByVal feeName As String, ByVal exchangeName As String, ByVal amount As Double)
        _lotData.Clear()
        _sql = "call SPR_UPD_LOTHH('" & feeName & "', " & exchangeName & ", " & amount & ")"
        _database.FillData(_sql, _lotData)
        If _lotData.Tables(0).Rows.Count <> 1 Then
            MsgBox(_lotData.Tables(0).Rows.Count & " Co Loi " & _sql, MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Validates the line inputs, appends a row to ItemGrid filled from them and, in DebtStatus
    ''' mode, adds rates, accounts and tax amounts from the stored procedure. It then recalculates
    ''' totals, numbers the line and clears the line inputs for the next entry.
    ''' </summary>
    Private Sub OnAddRowClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Trim(_lotNoTextBox.Text) = "" Then
            MsgBox("Chua nhap? Container Name", MsgBoxStyle.Information)
            _lotNoTextBox.Focus()
            Exit Sub
        End If
        ' Val gives 0 for empty, zero or non-numeric text, so all three are rejected here, and
        ' likewise for the weight below.
        If Val(_costBox.Text) = 0 Then
            MsgBox("Chua nhap? Quantity", MsgBoxStyle.Information)
            _costBox.Focus()
            Exit Sub
        End If
        If Val(_weightTextBox.Text) = 0 Then
            MsgBox("Chua nhap? Gia Mua", MsgBoxStyle.Information)
            _weightTextBox.Focus()
            Exit Sub
        End If
        If _palletCombo.SelectedIndex = -1 Then
            MsgBox("Chua nhap? Pallet", MsgBoxStyle.Information)
            _palletCombo.Focus()
            Exit Sub
        End If
        ' Every following line writes to the row at Rows.Count - 1, so nothing may add, remove or
        ' sort rows between this Add and the end of the method.
        ItemGrid.Rows.Add()
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("ID").Value = 0
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("ParentID").Value = 0
        ' Numeric cells store Val of the box text, which keeps only the leading number: "12.5kg"
        ' becomes 12.5 and "abc" becomes 0. ManuDate and ExpDate go through Val too.
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Quantity").Value = Val(_quantityBox.Text)
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("LotNo").Value = _lotNoTextBox.Text
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("UnitCost").Value = Val(_costBox.Text)
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Pallet").Value = _palletCombo.Text
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Weight").Value = Val(_weightTextBox.Text)
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("CBM").Value = Val(_cbmTextBox.Text)
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("ManuDate").Value = Val(_manuDateTextBox.Text)
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("ExpDate").Value = Val(_expDateTextBox.Text)
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Amount").Value = Val(_amountTextBox.Text)
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("RowStatus").Value = 0
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Mark").Value = _markBox.Text
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Description").Value = _reportFooterLabel.Text
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Note").Value = _noteBox.Text
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("StatusText").Value = _devStatusLabel.Text
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Currency").Value = _devFilterInput.Text
        ' Rate is stored as the raw text, unlike the Val-converted cells above.
        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Rate").Value = _rateTextBox.Text
        ' Outside DebtStatus mode the stored procedure is not called and none of the rate, tax or
        ' account cells are filled.
        If AppSettings.DebtMode = "DebtStatus" Then
            ' UCase on both sides makes the currency match case-insensitive. A match takes the
            ' first branch; otherwise the Else branch fills a different set of cells.
            If UCase(AppSettings.CurrentCurrency) = UCase(_reportLabel.Text) Then
                ' Refills _lotData; every _lotData read below assumes the procedure returned a
                ' row.
                InsertAuditRecord("Fee_Purchase", "Ex_VN", Val(_priceBox.Text))
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Exchang_Rate3").Value = 0 'Exchang_Rate3
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("PurchasePrice2").Value = 0 'PurchasePrice2
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("VATAmount2").Value = 0 'VATAmount2
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("VATRate2").Value = 0 'VATRate2
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("PurchasingRate").Value = _lotData.Tables(0).Rows(0)("PurchaseRate") 'PurchasingRate
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("VATRate").Value = _lotData.Tables(0).Rows(0)("VATRate") 'VATRate
                Select Case _costCenterMode
                    Case "LocalCodeCC"
                        ' LocalCodeCC applies the rates to the entered amount directly. Example:
                        ' amount 1000 with ImportTaxRate 10 gives a TaxAmount of 100, formatted
                        ' with MoneyFormat.
                        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("TaxAmount").Value = Format(Val(_amountTextBox.Text) * Val(_lotData.Tables(0).Rows(0)("ImportTaxRate")) / 100, AppSettings.MoneyFormat)
                        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("VATAmount").Value = Format(Val(_amountTextBox.Text) * Val(_lotData.Tables(0).Rows(0)("VATTaxRate")) / 100, AppSettings.MoneyFormat)
                    Case "ProvidedCC"
                        ' ProvidedCC treats the amount as gross, including PurchaseRate and
                        ' VATTaxRate percent. Example: amount 1100, rates 5 and 5 give divisor 1.1
                        ' and netAmount 1000. A TaxRate of 10 then gives a TaxAmount of 100.
                        Dim divisor As Double = 1 + (Val(_lotData.Tables(0).Rows(0)("PurchaseRate")) + Val(_lotData.Tables(0).Rows(0)("VATTaxRate"))) / 100
                        ' The net amount is rounded through AmountFormat and parsed back with
                        ' CDbl, so the tax lines use the rounded value.
                        Dim netAmount As Double = CDbl(Format(Val(_amountTextBox.Text) / divisor, AppSettings.AmountFormat))
                        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("TaxAmount").Value = Format(netAmount * Val(_lotData.Tables(0).Rows(0)("TaxRate")) / 100, AppSettings.MoneyFormat)
                        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("SpecialTaxAmount").Value = Format(netAmount * Val(_lotData.Tables(0).Rows(0)("SpecialTaxRate")) / 100, AppSettings.MoneyFormat)
                End Select

                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("CustomTaxRate").Value = _lotData.Tables(0).Rows(0)("CustomTaxRate") 'CustomTaxRate
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("VATAccount").Value = _lotData.Tables(0).Rows(0)("VATAccount") 'VATAccount
                ' Assigns the procedure's TypeID to _typeCombo by value, which changes the combo's
                ' selection.
                _typeCombo.SelectedValue = _lotData.Tables(0).Rows(0)("TypeID")
            Else
                InsertAuditRecord("Fee_Purchase", "Ex_VN", Val(_priceBox.Text))
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("TaxAccount").Value = _lotData.Tables(0).Rows(0)("PurchaseRate")
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("VATAmount2").Value = _lotData.Tables(0).Rows(0)("SpecialTaxRate")
                Select Case _costCenterMode
                    Case "LocalCodeCC"
                        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("TaxAmount2").Value = Format(Val(_amountTextBox.Text) * Val(_lotData.Tables(0).Rows(0)("LocalTaxRate")) / 100, AppSettings.MoneyFormat)
                        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("FeeAmount").Value = Format(Val(_amountTextBox.Text) * Val(_lotData.Tables(0).Rows(0)("VATTaxRate")) / 100, AppSettings.MoneyFormat)
                    Case "ProvidedCC"
                        ' Same gross-to-net step with SpecialTaxRate in place of VATTaxRate.
                        ' Example: 1200 with rates 10 and 10 gives divisor 1.2 and net 1000.
                        ' PurchasePrice2 then becomes 100 at PurchaseRate 10, and FeeAmount
                        ' becomes 50 at FeeRate 5.
                        Dim divisor As Double = 1 + (Val(_lotData.Tables(0).Rows(0)("PurchaseRate")) + Val(_lotData.Tables(0).Rows(0)("SpecialTaxRate"))) / 100
                        Dim netAmount As Double = CDbl(Format(Val(_amountTextBox.Text) / divisor, AppSettings.AmountFormat))
                        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("PurchasePrice2").Value = Format(netAmount * Val(_lotData.Tables(0).Rows(0)("PurchaseRate")) / 100, AppSettings.MoneyFormat)
                        ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("FeeAmount").Value = Format(netAmount * Val(_lotData.Tables(0).Rows(0)("FeeRate")) / 100, AppSettings.MoneyFormat)
                End Select
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("PurchasingRate").Value = 0
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("TaxAmount").Value = 0
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("Exchang_Rate2").Value = 0 'Exchang_Rate2
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("BuyingRate").Value = 0
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("SaleVATRate").Value = _lotData.Tables(0).Rows(0)("TypeID")
                ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("VATAccount").Value = _lotData.Tables(0).Rows(0)("VATAccount") 'VATAccount
                ' The Else branch selects _typeCombo from TypeID2, while the first branch uses
                ' TypeID.
                _typeCombo.SelectedValue = _lotData.Tables(0).Rows(0)("TypeID2")

            End If

            ' PurchaseAccount is set in both currency branches, so it sits after them inside the
            ' DebtStatus block.
            ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("PurchaseAccount").Value = _lotData.Tables(0).Rows(0)("PurchaseAccount") 'PurchaseAccount
        End If
        ' Totals are recalculated once the new row's cells, including the tax values, are filled.
        RecalculateTotals()
        ' The first row gets its LineCount cell from the MR01 count for the period and branch.
        ' Each later row takes the previous row's LineNo plus 1; for example, a previous LineNo of
        ' 3 gives 4.
        If ItemGrid.Rows.Count = 1 Then
            _sql = "SELECT COUNT(*) MR01LINENB FROM MR01 WHERE MR01ID =" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & " And MR01ITEMID= " & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & " AND MR01CATID=" & AppSettings.BranchId
            ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("LineCount").Value = _database.GetScalar(_sql)
        Else
            ItemGrid.Rows(ItemGrid.Rows.Count - 1).Cells("LineNo").Value = Val(ItemGrid.Rows(ItemGrid.Rows.Count - 2).Cells("LineNo").Value) + 1
        End If
        ItemGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        ' Resets the line inputs for the next entry; the header fields, _typeCombo and _lotData
        ' keep their values.
        _quantityBox.Text = ""
        _priceBox.Text = ""
        ' The pallet goes back to the first entry, which keeps the pallet check above satisfied
        ' for the next line.
        _palletCombo.SelectedIndex = 0
        _weightTextBox.Clear()
        _cbmTextBox.Clear()
        _reportFooterLabel.Text = ""
        _markBox.Text = ""
        _lotNoTextBox.Clear()
        _weightTextBox.Clear()
        _costBox.Clear()
        _cbmTextBox.Clear()
        _manuDateTextBox.Clear()
        _expDateTextBox.Clear()
        _amountTextBox.Clear()
        _containerBox.Text = ""
        _devFilterInput.Clear()
        _rateTextBox.Clear()
        _devStatusLabel.Text = ""
        ' Focus returns to the lot number, the first field this method validates.
        _lotNoTextBox.Focus()
    End Sub

End Class
