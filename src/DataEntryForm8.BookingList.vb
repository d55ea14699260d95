Partial Public Class DataEntryForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AgentTextBox, DriverTextBox, ContractTextBox, LicenseTextBox and OwnerTextBox are written
    ''' only by LoadDetailSummary. It fills them from the focused ItemGridView row or the archive
    ''' query, and blanks them all together when the focused row's gating value is not positive.
    ''' </summary>
    Friend AgentTextBox As TextBox
    Friend DriverTextBox As TextBox
    Friend ContractTextBox As TextBox
    Friend LicenseTextBox As TextBox
    Friend OwnerTextBox As TextBox
    ''' <summary>
    ''' VehicleTextBox, RouteTextBox and DestinationTextBox are filled by ShowSelectedRecord
    ''' straight from focused-row cells, whatever kind the selected ItemComboBox entry has.
    ''' </summary>
    Friend VehicleTextBox As TextBox
    Friend RouteTextBox As TextBox
    ''' <summary>
    ''' ShowSelectedRecord fills the four party boxes from different grid columns depending on the
    ''' kind value of the selected ItemComboBox entry. For a kind that matches none of its branches,
    ''' they keep the text they already held.
    ''' </summary>
    Friend SecondPartyAddressTextBox As TextBox
    Friend SecondPartyTextBox As TextBox
    Friend FirstPartyAddressTextBox As TextBox
    Friend FirstPartyTextBox As TextBox
    Friend DestinationTextBox As TextBox
    ''' <summary>
    ''' StartDatePicker and EndDatePicker bound the normal LoadGridRecords query. Their values are
    ''' formatted with AppSettings.DateFormat before being joined into the text, and they are
    ''' ignored on the one-shot reload path.
    ''' </summary>
    Friend EndDatePicker As DateTimePicker
    Friend StartDatePicker As DateTimePicker
    ''' <summary>
    ''' UpdateStatusPanel always changes these caption labels as a pair, in the same branch that
    ''' reloads ItemComboBox, so the captions stay consistent with the type list loaded alongside
    ''' them.
    ''' </summary>
    Friend OwnerCaptionLabel As Label
    Friend ContactCaptionLabel As Label
    ''' <summary>
    ''' Set by LoadFilteredRecords to the detail view's row count after ResultGrid is rebound;
    ''' _countLabel receives the same number.
    ''' </summary>
    Friend RowCountLabel As Label
    ''' <summary>
    ''' ShowSelectedRecord fills these from focused-row cells. ConfigureGridColumns hides the volume
    ''' and kind-code source columns, which does not stop GetFocusedRowCellValue from returning
    ''' their values.
    ''' </summary>
    Friend WidthTextBox As TextBox
    Friend VolumeTextBox As TextBox
    Friend KindNameTextBox As TextBox
    Friend KindDescriptionTextBox As TextBox

    ''' <summary>
    ''' Reloads the owner/contact captions and the ItemComboBox type list for the record picked in
    ''' PrimaryLookUp. With useDefault True the first caption set and query are always used.
    ''' Otherwise the choice depends on whether the looked-up column value equals
    ''' AppSettings.SpecialTypeCode.
    ''' </summary>
    Public Sub UpdateStatusPanel(ByVal useDefault As Boolean)
        ' SecondaryLookUp is reset first. ShowSelectedRecord depends on this order, because it
        ' calls this method and then writes the row's own value into SecondaryLookUp.
        SecondaryLookUp.EditValue = AppSettings.DefaultLookupValue
        ' _dateLabel briefly holds the selected PrimaryLookUp row's column value, which acts as
        ' the branch key below. ShowSelectedRecord later overwrites it with a grid cell, so the
        ' key only lives for the duration of this call.
        _dateLabel.Text = PrimaryLookUp.GetColumnValue([Module].up(Of String)(1803841873UI))
        ' VB's = treats Nothing and the empty string as equal, so a missing or blank value stops
        ' here after the information box. In that case the captions, ItemComboBox and the shared
        ' _auxDataSet all keep their previous contents.
        If _dateLabel.Text = "" Then
            MsgBox([Module].us(Of String)(759642790UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        If useDefault = True Then
            OwnerCaptionLabel.Text = [Module].up(Of String)(2363166245UI)
            ContactCaptionLabel.Text = [Module].ur(Of String)(205596430UI)
            ' LoadTypeCombo refills the shared _auxDataSet. CountRelatedRecords and
            ' ShowSelectedRecord index that table by ItemComboBox.SelectedIndex, so rebinding the
            ' combo here keeps its items and those rows in step.
            LoadTypeCombo(ItemComboBox, [Module].ur(Of String)(794455459UI))
            ' Rebinding DataSource changes the selection, so every branch forces it back to
            ' AppSettings.DefaultTypeIndex. The index must be below the new row count or the
            ' assignment fails.
            ItemComboBox.SelectedIndex = CInt(AppSettings.DefaultTypeIndex)
        Else
            ' Reached only when useDefault is False. The special caption set applies only on an
            ' exact string match between AppSettings.SpecialTypeCode and the looked-up value;
            ' anything else falls to the last branch.
            If AppSettings.SpecialTypeCode = _dateLabel.Text Then
                OwnerCaptionLabel.Text = [Module].us(Of String)(2135257274UI)
                ContactCaptionLabel.Text = [Module].ut(Of String)(206587704UI)
                LoadTypeCombo(ItemComboBox, [Module].ur(Of String)(2809580565UI))
                ItemComboBox.SelectedIndex = CInt(AppSettings.DefaultTypeIndex)
            Else
                OwnerCaptionLabel.Text = [Module].up(Of String)(1301828296UI)
                ContactCaptionLabel.Text = [Module].ur(Of String)(1515914929UI)
                LoadTypeCombo(ItemComboBox, [Module].up(Of String)(3976967449UI))
                ItemComboBox.SelectedIndex = CInt(AppSettings.DefaultTypeIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds a combo to the first table returned for as_SQL, using column 0 as the value and column
    ''' 1 as the display text. The result therefore needs at least two columns. The data goes into
    ''' the form-level _auxDataSet, so the most recent call decides what CountRelatedRecords and
    ''' ShowSelectedRecord read by index.
    ''' </summary>
    Public Sub LoadTypeCombo(ByVal combo As ComboBox, ByVal as_SQL As String)
        ' Clearing the rows first keeps rows from an earlier query from remaining alongside the
        ' new ones in the shared DataSet.
        _auxDataSet.Clear()
        _sqlText = as_SQL
        _dataAccess.FillDataSet(_sqlText, _auxDataSet)
        combo.DataSource = _auxDataSet.Tables(0).DefaultView
        combo.ValueMember = _auxDataSet.Tables(0).Columns(0).ToString()
        combo.DisplayMember = _auxDataSet.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Same binding as LoadTypeCombo, but with a new DataSet on every call. Each combo keeps its
    ''' own source, and _auxDataSet is left untouched. The Clear on a new DataSet has nothing to
    ''' remove.
    ''' </summary>
    Public Sub LoadLookupCombo(ByVal combo As ComboBox, ByVal as_SQL As String)
        Dim ds As New DataSet
        ds.Clear()
        _sqlText = as_SQL
        _dataAccess.FillDataSet(_sqlText, ds)
        combo.DataSource = ds.Tables(0).DefaultView
        combo.ValueMember = ds.Tables(0).Columns(0).ColumnName
        combo.DisplayMember = ds.Tables(0).Columns(1).ColumnName
    End Sub

    ''' <summary>
    ''' Reloads ItemComboBox from a fixed query into the shared _auxDataSet, with value and display
    ''' members given by name instead of by column position. The returned table must contain both
    ''' named columns.
    ''' </summary>
    Public Sub LoadTypeLookup()
        _auxDataSet.Clear()
        _sqlText = [Module].ur(Of String)(4140283163UI)
        _dataAccess.FillDataSet(_sqlText, _auxDataSet)
        ItemComboBox.DataSource = _auxDataSet.Tables(0).DefaultView
        ItemComboBox.ValueMember = [Module].uq(Of String)(687150112UI)
        ItemComboBox.DisplayMember = [Module].up(Of String)(2724892024UI)
    End Sub

    ''' <summary>
    ''' Fills the combo's Items list with copies of column 1 of every row, with no data binding. A
    ''' leading entry is added first, so item index equals row index plus one. For example, three
    ''' rows give four items, and row 0 appears at index 1.
    ''' </summary>
    Public Sub FillComboItems(ByVal combo As ComboBox, ByVal as_SQL As String)
        Dim ds As New DataSet
        ds.Clear()
        _sqlText = as_SQL
        _dataAccess.FillDataSet(_sqlText, ds)
        combo.Items.Clear()
        combo.Items.Add([Module].ur(Of String)(3145215988UI))
        For intCount As Integer = 0 To ds.Tables(0).Rows.Count - 1
            combo.Items.Add(ds.Tables(0).Rows(intCount)(1))
        Next
        ' The items are already copied out, so the DataSet can be disposed without emptying the
        ' combo.
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads the main ItemGrid with _mainDataSet. The text sent to FillDataSet always starts with
    ''' condition, then either the branch and current ListingForm row (one-shot reload mode) or the
    ''' user, branch and picker date range (normal mode).
    ''' </summary>
    Public Sub LoadGridRecords(ByVal condition As String)
        _mainDataSet.Clear()
        ' Reload mode is a one-shot flag. It is consumed here by resetting AppSettings.ReloadMode
        ' to an empty string, so every later call takes the date-range branch until something sets
        ' the flag again.
        If AppSettings.ReloadMode = [Module].ur(Of String)(1388473873UI) Then
            ' Reads a cell from ListingForm.SessionInfo's CurrentRow. That grid must have a
            ' current row when reload mode is set, or the Cells lookup has nothing to read from.
            _sqlText = [Module].uq(Of String)(2643286857UI) & condition & [Module].up(Of String)(625227728UI) & AppSettings.BranchId & [Module].up(Of String)(2017455169UI) & My.Forms.ListingForm.SessionInfo.CurrentRow.Cells([Module].us(Of String)(3543405224UI)).Value
            AppSettings.ReloadMode = ""
        Else
            _sqlText = [Module].uq(Of String)(2643286857UI) & condition & [Module].ut(Of String)(956198817UI) & AppSettings.UserId & [Module].uq(Of String)(2074739796UI) & AppSettings.BranchId & [Module].uq(Of String)(1066528210UI) & Format(StartDatePicker.Value, AppSettings.DateFormat) & [Module].us(Of String)(1398953575UI) & Format(EndDatePicker.Value, AppSettings.DateFormat) & [Module].uq(Of String)(2540096238UI)
        End If
        _dataAccess.FillDataSet(_sqlText, _mainDataSet)
        ItemGrid.DataSource = _mainDataSet.Tables(0).DefaultView
        ' BestFitColumns only keeps its per-column widths when ColumnAutoWidth is off; with it on,
        ' the view stretches the columns to fill the control.
        ItemGridView.OptionsView.ColumnAutoWidth = False
        ItemGridView.BestFitColumns()
        ' Turns on a count summary in one column's footer. The next line formats a summary on a
        ' different column, the same one ConfigureGridColumns later re-captions.
        ItemGridView.Columns([Module].ut(Of String)(3300981097UI)).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        ItemGridView.Columns([Module].ur(Of String)(4045387671UI)).SummaryItem.DisplayFormat = [Module].us(Of String)(398373875UI)
        ' Shows the row count of the bound table, not the view. It reports all fetched rows even
        ' if the view filters some out.
        _balanceLabel2.Text = [Module].uq(Of String)(2090534592UI) & _mainDataSet.Tables(0).Rows.Count
        ' The column layout is applied only after the first successful load. Nothing in these
        ' methods resets _gridInitialized, so later reloads skip ConfigureGridColumns.
        If _gridInitialized = False Then
            ConfigureGridColumns()
            _gridInitialized = True
        End If
        ' Only disables the buttons. An empty result turns delete and save off, and nothing in
        ' this method turns them back on when rows return.
        If ItemGridView.RowCount = 0 Then
            DeleteButton.Enabled = False
            _saveButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills _openCount, _pendingCount and _closedCount with scalar query results for the selected
    ''' type. The queries are keyed by CodeLabel, _pageNumber and PrimaryLookUp. All three start at
    ''' zero, and a kind matching neither branch leaves them there.
    ''' </summary>
    Public Sub CountRelatedRecords()
        _openCount = 0
        _pendingCount = 0
        _closedCount = 0
        ' Reads the kind from the _auxDataSet row at ItemComboBox.SelectedIndex. This requires
        ' ItemComboBox to be bound to that same table and to have a selection; an index of -1
        ' cannot address a row.
        Dim kind As Object = _auxDataSet.Tables(0).Rows(ItemComboBox.SelectedIndex)([Module].up(Of String)(766964074UI))
        If kind = [Module].us(Of String)(4260220559UI) Then
            ' Val turns the label text and lookup value into numbers before they are joined in.
            ' For example, "12abc" becomes 12 and an empty string becomes 0, so a blank code still
            ' produces a query instead of an error.
            _sqlText = [Module].up(Of String)(2781423593UI) & Val(CodeLabel.Text) & [Module].us(Of String)(1527866591UI) & _pageNumber & [Module].ur(Of String)(74055599UI) & Val(PrimaryLookUp.EditValue) & [Module].ur(Of String)(3932457335UI) & AppSettings.OpenStatus & [Module].up(Of String)(3728007366UI)
            _openCount = CInt(_dataAccess.ExecuteScalar(_sqlText))
        ElseIf kind = [Module].up(Of String)(598901941UI) Then
            _sqlText = [Module].up(Of String)(2781423593UI) & Val(CodeLabel.Text) & [Module].up(Of String)(4283813880UI) & _pageNumber & [Module].us(Of String)(3979605243UI) & Val(PrimaryLookUp.EditValue) & [Module].ur(Of String)(3932457335UI) & AppSettings.PendingStatus & [Module].ur(Of String)(1794843285UI)
            _pendingCount = CInt(_dataAccess.ExecuteScalar(_sqlText))
            _sqlText = [Module].uq(Of String)(3648406596UI) & Val(CodeLabel.Text) & [Module].up(Of String)(4283813880UI) & _pageNumber & [Module].us(Of String)(3979605243UI) & Val(PrimaryLookUp.EditValue) & [Module].us(Of String)(2930943171UI) & AppSettings.ClosedStatus & [Module].up(Of String)(3728007366UI)
            _closedCount = CInt(_dataAccess.ExecuteScalar(_sqlText))
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused ItemGridView row into the edit controls, then refreshes everything
    ''' derived from it in order: captions and type list, balance, detail summary, filtered detail
    ''' grid and counters.
    ''' </summary>
    Public Sub ShowSelectedRecord()
        ' DevExpress uses negative row handles for group rows, the new-item row and "no row". Only
        ' a real data row (handle 0 or above) is loaded, and otherwise every control keeps its
        ' contents.
        If ItemGridView.FocusedRowHandle >= 0 Then
            CodeLabel.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(684268378UI))
            CategoryComboBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(3911339961UI))
            InvoiceNoTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(3145135960UI))
            ' PrimaryLookUp must be set before UpdateStatusPanel, because that method reads its
            ' column value. If the value is blank, a message box appears and the type list is not
            ' reloaded.
            PrimaryLookUp.EditValue = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(3148430873UI))
            UpdateStatusPanel(True)
            ' Overwrites the key UpdateStatusPanel left in _dateLabel with the row's own value.
            ' This key is among the columns ConfigureGridColumns hides, yet it is still readable
            ' here.
            _dateLabel.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(3909510474UI))
            OutputTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(3968480640UI))
            SecondaryLookUp.EditValue = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(2603397356UI))
            RemarkTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(945431060UI))
            ' CDate on a cell that is DBNull raises InvalidCastException. The three date columns
            ' read in this method must therefore be filled for every row.
            FromDatePicker.Value = CDate(ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(2558870174UI)))
            UntilDatePicker.Value = CDate(ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(3082268963UI)))
            ' Set after UpdateStatusPanel(True), because that call rebinds ItemComboBox and resets
            ' its index to the default. Assigning earlier would be lost.
            ItemComboBox.SelectedValue = ItemGridView.GetFocusedRowCellValue([Module].ur(Of String)(1590011776UI))
            NameTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(2020837780UI))
            ToDatePicker.Value = CDate(ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(541527794UI)))
            PhoneTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(961486045UI))
            SummaryTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ur(Of String)(2979701605UI))
            ' The balance label comes from a separate scalar query keyed by Val of the lookup
            ' value. It reflects the database at focus time, not a grid cell.
            _sqlText = [Module].uq(Of String)(3163156367UI) & Val(PrimaryLookUp.EditValue)
            _balanceLabel.Text = _dataAccess.ExecuteScalar(_sqlText)
            NoteLabel.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(1274535745UI))
            VehicleTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(796366606UI))
            UnitTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(29213457UI))
            ' The kind is read through the SelectedIndex that the SelectedValue assignment above
            ' just produced. It is read with a different column key than the one
            ' CountRelatedRecords uses.
            Dim kind As Object = _auxDataSet.Tables(0).Rows(ItemComboBox.SelectedIndex)([Module].us(Of String)(3488563261UI))
            If kind = [Module].us(Of String)(4260220559UI) Then
                ' The first and third kind branches read the same first-party-address and
                ' second-party-address columns and differ only in the name columns.
                FirstPartyTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ur(Of String)(857542626UI))
                FirstPartyAddressTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(2776152325UI))
                SecondPartyTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(2388182643UI))
                SecondPartyAddressTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(2027483082UI))
            ElseIf kind = [Module].us(Of String)(3597741226UI) Then
                FirstPartyTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(1993706354UI))
                FirstPartyAddressTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(339958602UI))
                SecondPartyTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(4091211490UI))
                SecondPartyAddressTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(2874507803UI))
            ElseIf kind = [Module].us(Of String)(3417501973UI) Then
                FirstPartyTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(2790869562UI))
                FirstPartyAddressTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(2776152325UI))
                SecondPartyTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(1390237009UI))
                SecondPartyAddressTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(2027483082UI))
            ElseIf kind = [Module].us(Of String)(4072184619UI) Then
                FirstPartyTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ur(Of String)(3012500449UI))
                FirstPartyAddressTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(3281409873UI))
                SecondPartyTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(4284571752UI))
                SecondPartyAddressTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(2874507803UI))
            ElseIf kind = [Module].up(Of String)(2302741742UI) OrElse kind = [Module].ur(Of String)(1426938823UI) Then
                FirstPartyTextBox.Text = [Module].up(Of String)(857781897UI)
                FirstPartyAddressTextBox.Text = [Module].up(Of String)(857781897UI)
                SecondPartyTextBox.Text = [Module].ur(Of String)(3843872852UI)
                SecondPartyAddressTextBox.Text = [Module].ut(Of String)(844635106UI)
            End If
            RouteTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(3412307829UI))
            DestinationTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(3173277349UI))
            WidthTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(1890560909UI))
            WeightTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(594141182UI))
            KindCodeTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(1344478289UI))
            KindNameTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(2934880754UI))
            KindValueTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(1091554475UI))
            KindDescriptionTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(1466320535UI))
            VolumeTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(1820465461UI))
            LengthTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ur(Of String)(2133495950UI))
            CountTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(1790302500UI))
            ' CInt raises an error on DBNull or non-numeric cells. Each of these seven columns
            ' must hold a number, and the values are kept in fields for code outside these methods
            ' to use.
            _lookupKey = CInt(ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(2318917437UI)))
            _lookupIndex = CInt(ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(1646282368UI)))
            _balanceAmount = CInt(ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(2223284001UI)))
            _maxValue = CInt(ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(162060522UI)))
            _defaultValue = CInt(ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(654385916UI)))
            _currentRowCount = CInt(ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(4262223591UI)))
            _savedRowCount = CInt(ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(584912736UI)))
            ' Run last and in this order because each call reads CodeLabel, PrimaryLookUp or the
            ' ItemComboBox selection set above. LoadFilteredRecords also relies on _sqlText, which
            ' LoadDetailSummary may have just reassigned.
            LoadDetailSummary()
            LoadFilteredRecords()
            CountRelatedRecords()
        End If
    End Sub

    ''' <summary>
    ''' Fills the detail text boxes for the focused ItemGridView row. It works only when one cell's
    ''' numeric value is positive; otherwise it clears the same thirteen boxes, so old values never
    ''' remain from a previous row.
    ''' </summary>
    Public Sub LoadDetailSummary()
        _filterFromLabel.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(11305315UI))
        TotalLabel.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(1642249646UI))
        ' Val gives 0 for a blank or non-numeric cell, so such rows take the clearing branch. For
        ' example, "0" or "" clears, and "3" loads.
        If Val(ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(2126550188UI))) > 0 Then
            _archiveDataSet.Clear()
            _sqlText = [Module].ut(Of String)(1193571797UI) & ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(66050370UI))
            ' The archive query must return at least one row, since only Rows(0) is read; an empty
            ' result fails on the next line instead of clearing the boxes.
            _dataAccess.FillDataSet(_sqlText, _archiveDataSet)
            OwnerTextBox.Text = _archiveDataSet.Tables(0).Rows(0)([Module].ur(Of String)(3239627843UI))
            ' Builds one display string from three archive columns, each preceded by its own fixed
            ' text pieces, joined in a fixed order.
            QuantityTextBox.Text = [Module].up(Of String)(2280389719UI) & _archiveDataSet.Tables(0).Rows(0)([Module].ut(Of String)(4154594292UI)) & [Module].up(Of String)(366642018UI) & [Module].up(Of String)(2035041263UI) & _archiveDataSet.Tables(0).Rows(0)([Module].ur(Of String)(3434808569UI)) & [Module].ut(Of String)(3317702927UI) & [Module].up(Of String)(2663917846UI) & _archiveDataSet.Tables(0).Rows(0)([Module].uq(Of String)(2273573762UI))
            ContractTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(2398968938UI))
            AgentTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(2271126229UI))
            BalanceTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(1373358090UI))
            DriverTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(3044962966UI))
            LicenseTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].uq(Of String)(1440883204UI))
            TaxTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].up(Of String)(3539216357UI))
            SubtotalTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(4198878279UI))
            UnitPriceTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(3981878116UI))
            DiscountTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].ut(Of String)(1898401195UI))
            AdvanceTextBox.Text = ItemGridView.GetFocusedRowCellValue([Module].us(Of String)(1994665168UI))
            ' The report text comes from a scalar query using Val(CodeLabel.Text), _pageNumber and
            ' AppSettings.ReportCondition. CodeLabel must already hold the focused row's code,
            ' which ShowSelectedRecord sets first.
            _sqlText = [Module].up(Of String)(628771464UI) & Val(CodeLabel.Text) & [Module].up(Of String)(821374577UI) & _pageNumber & [Module].uq(Of String)(982634569UI) & AppSettings.ReportCondition
            ReportTextBox.Text = _dataAccess.ExecuteScalar(_sqlText)
        Else
            OwnerTextBox.Text = ""
            QuantityTextBox.Text = ""
            ContractTextBox.Text = ""
            AgentTextBox.Text = ""
            BalanceTextBox.Text = ""
            DriverTextBox.Text = ""
            LicenseTextBox.Text = ""
            TaxTextBox.Text = ""
            SubtotalTextBox.Text = ""
            UnitPriceTextBox.Text = ""
            DiscountTextBox.Text = ""
            AdvanceTextBox.Text = ""
            ReportTextBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Rebinds ResultGrid to a role-dependent query for the current lookup and code. It then locks
    ''' every column of the detail view and re-opens a few by role, applies a saved layout, and
    ''' shows the row count and a column total.
    ''' </summary>
    Public Sub LoadFilteredRecords()
        ' Clearing the columns and unbinding first lets the view build its columns again from
        ' whatever table the new query returns.
        _detailGridView.Columns.Clear()
        ResultGrid.DataSource = Nothing
        Dim ds As New DataSet
        ' Only two roles set _sqlText. For any other role the field is not reassigned, so
        ' FillDataSet runs with whatever text it last held, which after ShowSelectedRecord is the
        ' report query from LoadDetailSummary.
        Select Case AppSettings.UserRole
            Case [Module].ut(Of String)(3267791970UI)
                _sqlText = [Module].ut(Of String)(2306839117UI) & Val(PrimaryLookUp.EditValue) & [Module].us(Of String)(4173717768UI) & Val(CodeLabel.Text) & [Module].uq(Of String)(2614511350UI)
            Case [Module].ur(Of String)(2752620218UI)
                ' The second role has three variants. Holding the right selects a branch-wide
                ' query; a user name equal (upper-cased) to a fixed value selects one user-based
                ' query; everyone else gets another.
                If AppSettings.UserRights.Contains([Module].uq(Of String)(3025702901UI)) Then
                    _sqlText = [Module].ur(Of String)(819054592UI) & AppSettings.BranchId & [Module].ut(Of String)(1408874280UI) & Val(PrimaryLookUp.EditValue) & [Module].ur(Of String)(4062339821UI) & Val(CodeLabel.Text) & [Module].ut(Of String)(1293858892UI)
                ElseIf AppSettings.UserName.ToUpper() = [Module].us(Of String)(3192424213UI) Then
                    _sqlText = [Module].us(Of String)(2987637813UI) & AppSettings.UserId & [Module].ur(Of String)(2018769087UI) & Val(PrimaryLookUp.EditValue) & [Module].up(Of String)(680268736UI) & Val(CodeLabel.Text) & [Module].ur(Of String)(2085610574UI)
                Else
                    _sqlText = [Module].us(Of String)(225001616UI) & AppSettings.UserId & [Module].us(Of String)(687342187UI) & Val(PrimaryLookUp.EditValue) & [Module].up(Of String)(680268736UI) & Val(CodeLabel.Text) & [Module].up(Of String)(3344479239UI)
                End If
        End Select
        _dataAccess.FillDataSet(_sqlText, ds)
        ResultGrid.DataSource = ds.Tables(0).DefaultView
        ' Every column is first made read-only and unfocusable. The lines after this loop then
        ' unlock only what is allowed, so new columns from the query stay locked by default.
        For i As Integer = 0 To _detailGridView.Columns.Count - 1
            _detailGridView.Columns(i).OptionsColumn.AllowEdit = False
            _detailGridView.Columns(i).OptionsColumn.AllowFocus = False
        Next
        ' One column is made editable and another focusable. Both keys must exist in the returned
        ' table, or the column lookup has nothing to set.
        _detailGridView.Columns([Module].up(Of String)(50263729UI)).OptionsColumn.AllowEdit = True
        _detailGridView.Columns([Module].ur(Of String)(3444182988UI)).OptionsColumn.AllowFocus = True
        Select Case AppSettings.UserRole
            Case [Module].up(Of String)(3034451209UI)
                _detailGridView.Columns([Module].ur(Of String)(4094079216UI)).OptionsColumn.AllowFocus = True
            Case [Module].up(Of String)(1333094611UI)
                _detailGridView.Columns([Module].ut(Of String)(208230161UI)).OptionsColumn.AllowFocus = True
                _detailGridView.Columns([Module].us(Of String)(3357468650UI)).OptionsColumn.AllowFocus = True
        End Select
        ' The same right tested in the role switch decides whether ConfigureGridColumns2 runs.
        ' Users holding it skip that extra column setup.
        If Not AppSettings.UserRights.Contains([Module].uq(Of String)(3025702901UI)) Then
            ConfigureGridColumns2()
        End If
        ' The saved layout is applied after all locking and unlocking above.
        AppSettings.ApplyGridLayout(_detailGridView, [Module].us(Of String)(3813251849UI))
        RowCountLabel.Text = CStr(_detailGridView.RowCount)
        _countLabel.Text = CStr(_detailGridView.RowCount)
        Dim total As Integer = 0
        ' Uses j as a row handle for GetRowCellValue over the detail view's RowCount. The running
        ' sum mixes Integer with late-bound cell values, so a fractional cell is rounded to even
        ' when stored back. For example, 0 + 2.5 gives 2, then adding 1 gives 3.
        For j As Integer = 0 To _detailGridView.RowCount - 1
            total = Val(total) + _detailGridView.GetRowCellValue(j, [Module].ur(Of String)(1289593704UI))
        Next
        FooterLabel.Text = [Module].us(Of String)(533433118UI) & total
    End Sub

    ''' <summary>
    ''' Sets the ItemGridView column layout once, after the first bind in LoadGridRecords. It hides
    ''' most columns, re-captions some, and sets Center or Far alignment on others. Every key must
    ''' name a column of the bound table, because each property is set directly on the lookup
    ''' result.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        ItemGridView.Columns([Module].ut(Of String)(716577767UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(1200817454UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(3964841633UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(1404887206UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(1954196072UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ItemGridView.Columns([Module].ur(Of String)(3635977933UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(2888605317UI)).Visible = False
        ' Hiding a column only affects display. ShowSelectedRecord still reads this key into
        ' InvoiceNoTextBox, and likewise reads many other hidden columns below.
        ItemGridView.Columns([Module].ut(Of String)(3145135960UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(1974454550UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ItemGridView.Columns([Module].ur(Of String)(81679498UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(1524743899UI)).Caption = [Module].us(Of String)(2468944103UI)
        ItemGridView.Columns([Module].us(Of String)(4072785396UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ItemGridView.Columns([Module].us(Of String)(2850289572UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(135226774UI)).Caption = [Module].us(Of String)(4054371889UI)
        ItemGridView.Columns([Module].us(Of String)(3060444377UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(751830647UI)).Caption = [Module].ur(Of String)(3458463351UI)
        ItemGridView.Columns([Module].us(Of String)(1970446937UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(3159978354UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(2543001611UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(953981365UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(3909510474UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(3379302229UI)).Visible = False
        ' This is the column whose summary display format LoadGridRecords sets just before calling
        ' this method.
        ItemGridView.Columns([Module].ur(Of String)(4045387671UI)).Caption = [Module].us(Of String)(732522197UI)
        ItemGridView.Columns([Module].ur(Of String)(41187664UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(1396901190UI)).Caption = [Module].ur(Of String)(243255211UI)
        ' This key feeds NameTextBox in ShowSelectedRecord even though it is hidden here.
        ItemGridView.Columns([Module].ut(Of String)(2020837780UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(3038182483UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(139148024UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(3764967258UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(2035229984UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ItemGridView.Columns([Module].us(Of String)(2565285892UI)).Visible = False
        ' This and the next hidden key below are the name columns ShowSelectedRecord uses in its
        ' third and fourth kind branches.
        ItemGridView.Columns([Module].uq(Of String)(1390237009UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(2524690581UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(3012500449UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(3624650685UI)).Visible = False
        ' This column is both right-aligned here and re-captioned a few lines below. Both settings
        ' apply because they change different properties.
        ItemGridView.Columns([Module].up(Of String)(2652533290UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ItemGridView.Columns([Module].ur(Of String)(4126878060UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ItemGridView.Columns([Module].ur(Of String)(764006031UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ItemGridView.Columns([Module].ur(Of String)(1205201171UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(566775337UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ' This visible caption belongs to the column that ShowSelectedRecord copies into
        ' VehicleTextBox.
        ItemGridView.Columns([Module].ut(Of String)(796366606UI)).Caption = [Module].ut(Of String)(2505244230UI)
        ItemGridView.Columns([Module].up(Of String)(2652533290UI)).Caption = [Module].uq(Of String)(2963965967UI)
        ItemGridView.Columns([Module].us(Of String)(3000600686UI)).Caption = [Module].us(Of String)(1648698472UI)
        ItemGridView.Columns([Module].up(Of String)(1394780124UI)).Caption = [Module].ut(Of String)(393970734UI)
        ' This visible caption belongs to the column ShowSelectedRecord copies into
        ' DestinationTextBox.
        ItemGridView.Columns([Module].uq(Of String)(3173277349UI)).Caption = [Module].us(Of String)(3472698026UI)
        ItemGridView.Columns([Module].ur(Of String)(1510916810UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(1510916810UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(2960385113UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(1363587389UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(1559752560UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(1678621916UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(3183729714UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(4156847318UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(869588832UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(3411373648UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(3410062818UI)).Visible = False
        ' This is the column LoadDetailSummary reads into DiscountTextBox. It is hidden in the
        ' grid, and its value is still shown in the text box.
        ItemGridView.Columns([Module].ut(Of String)(1898401195UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(1876200607UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(2032657988UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(608797712UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ItemGridView.Columns([Module].ur(Of String)(504079793UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        ItemGridView.Columns([Module].us(Of String)(2847482026UI)).Caption = [Module].us(Of String)(3388636104UI)
        ItemGridView.Columns([Module].us(Of String)(1429836581UI)).Caption = [Module].uq(Of String)(892006069UI)
        ItemGridView.Columns([Module].us(Of String)(1303743698UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(372657055UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(2015440811UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(641865142UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(3627543052UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(1887598102UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(3525470112UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(2170723063UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(4202564161UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(4190548872UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(1069370662UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(3946692513UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(2529047068UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(1627022478UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(3240572194UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(1905822392UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(794847082UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(2322811039UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(4076228722UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(4226477830UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(649061052UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(3590901167UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(1126605484UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(1501371544UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(262318883UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(2679358182UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(1890979998UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(330626094UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(204533211UI)).Visible = False
        ItemGridView.Columns([Module].ut(Of String)(3749967904UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(2112629141UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(4054972666UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(3123886023UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(3324878787UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(1518282361UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(1555761860UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(2174294406UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(3598247187UI)).Visible = False
        ' The kind-code column is hidden here, and ShowSelectedRecord still fills KindCodeTextBox
        ' from it.
        ItemGridView.Columns([Module].us(Of String)(1344478289UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(2317595893UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(1410727481UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(239339625UI)).Visible = False
        ' The volume column is hidden here, and ShowSelectedRecord still fills VolumeTextBox from
        ' it.
        ItemGridView.Columns([Module].ut(Of String)(1820465461UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(1861491126UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(3356962689UI)).Visible = False
        ItemGridView.Columns([Module].uq(Of String)(1179259516UI)).Visible = False
        ' This hidden column is the one ShowSelectedRecord converts with CInt into _defaultValue,
        ' so it must hold a number even though users never see it.
        ItemGridView.Columns([Module].up(Of String)(654385916UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(2409245798UI)).Visible = False
        ItemGridView.Columns([Module].us(Of String)(2786341965UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(3052386501UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(2480417417UI)).Visible = False
        ItemGridView.Columns([Module].up(Of String)(1780429317UI)).Visible = False
        ItemGridView.Columns([Module].ur(Of String)(921942522UI)).Visible = False
    End Sub
End Class
