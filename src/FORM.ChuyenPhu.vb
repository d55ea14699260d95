' Shows and edits one record chosen from GridView1, with its detail rows, and sends quantity
' changes for it to the database. LoadSelectedRecord copies the focused row into the editors, into
' rows 0 to 4 of GridView4 and GridView3, and into labels filled by single-value queries. It then
' enables three tab pages and calls BindGridData. BindGridData reads the number in HandoverLabel,
' loads the matching detail rows into dtChuyen, binds that table to GridControl2 and refreshes the
' summary labels. SaveRecord runs a stored procedure built from its arguments, form controls and
' AppSettings, then refreshes Label5 and adds the quantity to ChannelNoteTextBox. The small
' functions each build query text from an id or a code, return the single value oData.GetValue
' gives, and share the sSQL field with the rest of the form.
Partial Public Class ReportForm5
    Inherits Form

    ''' <summary>
    ''' The one data access object for every query here and for the stored procedure call in
    ''' SaveRecord. SaveRecord sets the command and its parameters on it step by step, so no other
    ''' call should use it between SetCommand and ExecuteCommand.
    ''' </summary>
    Dim oData As New DataAccess3
    ''' <summary>
    ''' Sent as the second number in the query that fills ChannelNoteTextBox in LoadSelectedRecord.
    ''' </summary>
    Dim iID_Order As Integer
    ''' <summary>
    ''' Sent unchanged as a varchar parameter by SaveRecord.
    ''' </summary>
    Dim sID_KH As String
    ''' <summary>
    ''' Holds fallback values for BindGridData, which reads rows 0 and 1 of its first table. Those
    ''' rows must exist before a detail row or an empty result triggers the fallback.
    ''' </summary>
    Dim dbTable As DataSet
    ''' <summary>
    ''' Built by BuildSummaryTable and bound to GridControl2. BindGridData always writes into its
    ''' last row and then appends a new one, so it must already hold at least one row when the copy
    ''' loop starts.
    ''' </summary>
    Dim dtChuyen As DataTable
    Friend LocationLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend UnitLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend GroupLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend NoteTextBox As System.Windows.Forms.TextBox
    Friend cmbTrangThai As System.Windows.Forms.ComboBox
    Friend RemarkTextBox As System.Windows.Forms.TextBox
    Friend AddressTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its checked state records whether the source cell held a value: LoadSelectedRecord leaves it
    ''' unchecked when the cell is DBNull.
    ''' </summary>
    Friend dtpNgayPhuTruach As System.Windows.Forms.DateTimePicker
    Friend DescriptionTextBox As System.Windows.Forms.TextBox
    Friend ReferenceTextBox As System.Windows.Forms.TextBox
    Friend SerialTextBox As System.Windows.Forms.TextBox
    Friend UnitTextBox As System.Windows.Forms.TextBox
    Friend PriceTextBox As System.Windows.Forms.TextBox
    Friend dtpNgayBanGiao As System.Windows.Forms.DateTimePicker
    Friend InvoiceTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text is the key for the detail rows: BindGridData parses it to a number to build the
    ''' detail query.
    ''' </summary>
    Friend HandoverLabel As System.Windows.Forms.Label
    Friend OrderTextBox As System.Windows.Forms.TextBox
    Friend PhoneTextBox As System.Windows.Forms.TextBox
    Friend ContractTextBox As System.Windows.Forms.TextBox
    Friend DistrictTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' LoadSelectedRecord writes into rows 0 to 4 of this view, so it needs at least five rows when
    ''' a record is loaded.
    ''' </summary>
    Friend GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Stays disabled until LoadSelectedRecord has loaded a record, along with DetailsTab and
    ''' AttachmentsTab.
    ''' </summary>
    Friend diemdung As System.Windows.Forms.TabPage
    Friend ReasonTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SaveRecord parses this text three times for three float parameters, then adds it to
    ''' ChannelNoteTextBox with Val.
    ''' </summary>
    Friend QuantityTextBox As System.Windows.Forms.TextBox
    Friend TypeLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend DriverLookUp As DevExpress.XtraEditors.LookUpEdit

    Public Sub LoadSelectedRecord()
        ' A negative focused handle or an empty selection means no data row is chosen. In that
        ' case the form keeps whatever it showed before and BindGridData is not called.
        If GetFocusedRowHandle(GridView1) >= 0 AndAlso GetSelectedRowCount(GridView1) > 0 Then
            SetControlText(Label1, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(NameTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetPickerValue(DeliveryDatePicker, ToDate(GetFocusedCellValue(GridView1, "")))
            SetControlText(HandoverLabel, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(PhoneTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(DriverLookUp, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetPickerValue(dtpNgayBanGiao, ToDate(GetFocusedCellValue(GridView1, "")))
            ' GroupLookUp is set first because HandleLookupChanged and the ProductLookup filter on
            ' the next lines both depend on it.
            SetEditValue(GroupLookUp, GetFocusedCellValue(GridView1, ""))
            HandleLookupChanged(Nothing, Nothing)
            ' The group value becomes a number and then text inside the filter, so group 7 gives
            ' "7" between the two fixed pieces. ProductLookup is rebound before its value is set,
            ' so the value set next is matched against the filtered list.
            BindLookUpWithFilter(ProductLookup, JoinStrings("", NumberToText(ToNumber(GetEditValue(GroupLookUp))), ""), "")
            SetEditValue(ProductLookup, GetFocusedCellValue(GridView1, ""))
            SetEditValue(UnitLookUp, GetFocusedCellValue(GridView1, ""))
            SetEditValue(CategoryLookUp, GetFocusedCellValue(GridView1, ""))
            SetEditValue(CustomerLookup, GetFocusedCellValue(GridView1, ""))
            ' This must follow the SetEditValue on CustomerLookup. The query is built from the
            ' customer id just loaded, and its single result becomes the caption in
            ' PhoneCaptionLabel.
            sSQL = ConcatText("", NumberToText(ToNumber(GetEditValue(CustomerLookup))))
            SetControlText(PhoneCaptionLabel, ToStringValue(oData.GetValue(sSQL)))
            SetEditValue(_lookupCategory, GetFocusedCellValue(GridView1, ""))
            ' Same pattern as the customer lookup: the id just placed in _lookupCategory becomes
            ' the number in the query, and the result goes to Label4.
            sSQL = ConcatText("", NumberToText(ToNumber(GetEditValue(_lookupCategory))))
            SetControlText(Label4, ToStringValue(oData.GetValue(sSQL)))
            SetControlText(LocationLookUp, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(BranchLookUp, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(CityTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(DistrictTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(CreatedTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(CodeTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(TypeLookUp, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(cmbTrangThai, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(EmailTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(ContactTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(ContractTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(OrderTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(InvoiceTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(UnitTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(SerialTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(BatchTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(LotTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(PriceTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(AddressTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(RemarkTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetEditValue(SecondBranchLookup, GetFocusedCellValue(GridView1, ""))
            SetControlText(NoteTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            ' Copies values from GridView1's focused row into rows 0 to 4 of GridView4 and then of
            ' GridView3. Rows are addressed by fixed index, so each grid must hold at least five
            ' rows.
            SetRowCellValue2(GridView4, 0, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 1, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 2, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 3, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 4, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 0, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 1, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 2, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 3, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView4, 4, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 0, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 1, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 2, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 3, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 4, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 0, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 1, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 2, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 3, "", GetFocusedCellValue(GridView1, ""))
            SetRowCellValue2(GridView3, 4, "", GetFocusedCellValue(GridView1, ""))
            SetControlText(ReferenceTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            SetControlText(DescriptionTextBox, ToStringValue(GetFocusedCellValue(GridView1, "")))
            ' A DBNull cell would not convert to a date. That case unchecks the picker instead of
            ' giving it a value.
            If IsDbNull(GetFocusedCellValue(GridView1, "")) Then
                SetPickerChecked(dtpNgayPhuTruach, False)
            Else
                ' The value is set before the picker is checked, so it is checked only once it
                ' holds the loaded date.
                SetPickerValue(dtpNgayPhuTruach, ToDate(GetFocusedCellValue(GridView1, "")))
                SetPickerChecked(dtpNgayPhuTruach, True)
            End If
            ' The detail, stop and attachment tabs open only after a record has been loaded.
            SetTabPageEnabled(DetailsTab, True)
            SetTabPageEnabled(diemdung, True)
            SetTabPageEnabled(AttachmentsTab, True)
            ' Label1's text is parsed to a number and joined with iID_Order. With Label1 showing
            ' "12" and iID_Order 3, the pieces "12" and "3" sit between fixed texts. SaveRecord
            ' later adds quantities to the result shown in ChannelNoteTextBox.
            sSQL = ConcatStrings(New String() {"", NumberToText(ParseNumber(GetControlText(Label1))), "", NumberToString(iID_Order), ""})
            SetControlText(ChannelNoteTextBox, ToStringValue(oData.GetValue(sSQL)))
            ' Runs last because it reads Label1, HandoverLabel, LocationLookUp and BranchLookUp,
            ' all set above.
            BindGridData()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the detail grid from the database. PrepareDetailView runs, the detail query fills a
    ''' new DataSet, BuildSummaryTable prepares dtChuyen, and each detail row is copied into
    ''' dtChuyen's last row before a fresh row is appended. With one starting row and three detail
    ''' rows, rows 0 to 2 get data and row 3 is left blank at the end. The summary labels are
    ''' refreshed afterwards.
    ''' </summary>
    Public Sub BindGridData()
        PrepareDetailView()
        ' A new DataSet on each call keeps earlier results from mixing with this load.
        Dim dsDetail As DataSet = CreateDataSet()
        ' The detail rows are keyed by the number parsed from HandoverLabel, so LoadSelectedRecord
        ' must set that label first.
        sSQL = ConcatText("", NumberToText(ParseNumber(GetControlText(HandoverLabel))))
        oData.FillDataSet(sSQL, dsDetail)
        ' Must run before the loop, which writes into the last row of dtChuyen by index Count - 1.
        BuildSummaryTable()
        For i As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(dsDetail), 0))) - 1
            ' Each statement copies one column of detail row i into the last row of dtChuyen.
            ' Index Count - 1 keeps every write for this iteration on the same row until
            ' AddValuesRow appends the next.
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            ' When the copied value matches the compared text, it is replaced by the value from
            ' row 0 of dbTable's first table.
            If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), ""), "", False) Then
                SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dbTable), 0)), 0), ""))
            End If
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            ' Same substitution as above, but the fallback comes from row 1 of dbTable's first
            ' table.
            If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), ""), "", False) Then
                SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dbTable), 0)), 1), ""))
            End If
            ' Stores a Boolean flag: True when IsGreater reports the first column of detail row i
            ' greater than the second, otherwise False. Values of 5 and 3 give True.
            If IsGreater(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""), False) Then
                SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", True)
            Else
                SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", False)
            End If
            ' A second flag, worked out the same way from another comparison of detail row i.
            If IsGreater(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""), False) Then
                SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", True)
            Else
                SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", False)
            End If
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            SetRowValue(GetDataRow(GetRows(dtChuyen), GetCount(GetRows(dtChuyen)) - 1), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dsDetail), 0)), i), ""))
            ' Appends a row built from an empty value array. The next iteration writes into it,
            ' and after the last iteration it stays as the trailing row.
            AddValuesRow(GetRows(dtChuyen), New Object() {})
        Next
        ' With no detail rows, the loop never runs. Instead, the focused row of GridView2 gets the
        ' fallback values from rows 0 and 1 of dbTable.
        If GetCount(GetRows(GetDataTable(GetDataTables(dsDetail), 0))) = 0 Then
            SetRowCellValue2(GridView2, GetFocusedRowHandle(GridView2), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dbTable), 0)), 0), ""))
            SetRowCellValue2(GridView2, GetFocusedRowHandle(GridView2), "", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(dbTable), 0)), 1), ""))
        End If
        ' Bound only after the loop, so the grid receives the finished table.
        SetGridDataSource(GridControl2, dtChuyen)
        ' Two single-value queries keyed by the number in Label1. Each result is trimmed and
        ' joined after fixed text for Label2 and Label9.
        sSQL = JoinStrings("", NumberToText(ParseNumber(GetControlText(Label1))), "")
        SetControlText(Label2, ConcatText("", TrimText(ToStringValue(oData.GetValue(sSQL)))))
        sSQL = JoinStrings("", NumberToText(ParseNumber(GetControlText(Label1))), "")
        SetControlText(Label9, ConcatText("", TrimText(ToStringValue(oData.GetValue(sSQL)))))
        ' Location and branch texts are trimmed and their single quotes doubled before they are
        ' placed in the query text, so A'B becomes A''B. The result is turned into a number and
        ' shown as text in Label8.
        sSQL = ConcatStrings(New String() {"", Replace(TrimText(GetControlText(LocationLookUp)), "'", "''"), "", Replace(TrimText(GetControlText(BranchLookUp)), "'", "''"), ""})
        SetControlText(Label8, NumberToText(ToNumber(oData.GetValue(sSQL))))
    End Sub

    ''' <summary>
    ''' Sends one quantity entry to a stored procedure. The date text dNgay goes into DateTime
    ''' parameters, the quantity is parsed from QuantityTextBox, and the workstation, time, user and
    ''' branch come from the machine and AppSettings. The parameters are added one after another, so
    ''' any edit must keep their count, types and sequence in step with the procedure's list. After
    ''' execution, Label5 is requeried and ChannelNoteTextBox grows by the quantity.
    ''' </summary>
    Public Sub SaveRecord(ByVal iID_Line As Integer, ByVal iID_Block As Integer, ByVal iID_Row As Integer, ByVal iID_Product As Integer, ByVal iID_Warehouse As Integer, ByVal dNgay As String)
        ' Runs before the command is set up, ahead of any parameter being added.
        ResolveTokens()
        oData.SetCommand("", CommandKind.StoredProcedure)
        oData.AddParameter("", SqlDataType.DateTime, dNgay, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.DateTime, dNgay, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, iID_Line, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, iID_Product, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The quantity is parsed from QuantityTextBox here and again for two later parameters.
        ' Nothing changes the text in between, so all three get the same number.
        oData.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(QuantityTextBox)), ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, iID_Block, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(QuantityTextBox)), ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, iID_Row, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, sID_KH, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, TrimText(GetControlText(ReasonTextBox)), ParamDirection.Input, True)
        ' The product id is sent a second time, this time as a varchar parameter.
        oData.AddParameter("", SqlDataType.varchar, iID_Product, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, iID_Warehouse, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(QuantityTextBox)), ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, 0, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, ToNumber(GetEditValue(GroupLookUp)), ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' When AppSettings.CompanyCode matches the compared text, the date parameter gets dNgay;
        ' otherwise it gets DBNull.Value. Both branches add one varchar and one DateTime
        ' parameter, so the parameter count is the same either way.
        If CompareStrings(AppSettings.CompanyCode, "", False) = 0 Then
            oData.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            oData.AddParameter("", SqlDataType.DateTime, dNgay, ParamDirection.Input, True)
        Else
            oData.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            oData.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' The workstation name, current time, user name and branch id come from the machine and
        ' AppSettings, not from the form.
        oData.AddParameter("", SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        ' The current time is sent as text formatted with AppSettings.DateFormat, so the database
        ' reads it by that format.
        oData.AddParameter("", SqlDataType.DateTime, DateTime.Now.ToString(ConcatText(AppSettings.DateFormat, "")), ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        oData.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' All parameters must already be on oData here; the statements below run only after the
        ' call returns.
        oData.ExecuteCommand()
        sSQL = "" & CStr(iID_Warehouse) & "" & CStr(iID_Line)
        Label5.Text = CStr(oData.GetValue(sSQL))
        ' Val reads only the leading number of each text and yields 0 for text with no leading
        ' number. With "12" and "3.5" the sum is 15.5, which Format turns back into text.
        ChannelNoteTextBox.Text = Format(Val(ChannelNoteTextBox.Text) + Val(QuantityTextBox.Text), "")
    End Sub

    ''' <summary>
    ''' Doubles single quotes in the code before placing it in the query, and returns the single
    ''' value converted to Integer.
    ''' </summary>
    Public Function GetRecordId(ByVal sCode As String) As Integer
        sSQL = JoinStrings("", Replace(sCode, "'", "''"), "")
        Return ToIntegerValue(oData.GetValue(sSQL))
    End Function

    ''' <summary>
    ''' Builds the query from the id, the AppSettings date range formatted with DateFormatSql, and
    ''' the branch id. It returns the single value plus 1, so a stored 41 gives 42.
    ''' </summary>
    Public Function InsertAdjustment(ByVal iID As Integer) As Integer
        sSQL = ConcatStrings(New String() {"", NumberToString(iID), "", FormatValue(AppSettings.FromDate, AppSettings.DateFormatSql), "", FormatValue(AppSettings.ToDate, AppSettings.DateFormatSql), "", NumberToString(AppSettings.BranchId)})
        Return ToIntegerValue(AddObjects(oData.GetValue(sSQL), 1))
    End Function

    ''' <summary>
    ''' Adds the workstation name and user name to the id, the date range and the branch id. Returns
    ''' the single value as an Integer, without the +1 the Insert functions apply.
    ''' </summary>
    Public Function UpdateLine(ByVal iID As Integer) As Integer
        sSQL = ConcatStrings(New String() {"", NumberToString(iID), "", GetComputerName(My.Computer), "", AppSettings.UserName, "", FormatValue(AppSettings.FromDate, AppSettings.DateFormatSql), "", FormatValue(AppSettings.ToDate, AppSettings.DateFormatSql), "", NumberToString(AppSettings.BranchId)})
        Return ToIntegerValue(oData.GetValue(sSQL))
    End Function

    ''' <summary>
    ''' The query combines both ids with the workstation name and user name, so its result can vary
    ''' by machine and user. The single value is returned as text.
    ''' </summary>
    Public Function GetLookupText(ByVal iID As Integer, ByVal iID_Type As Integer) As String
        sSQL = ConcatStrings(New String() {"", NumberToString(iID), "", NumberToString(iID_Type), "", GetComputerName(My.Computer), "", AppSettings.UserName, ""})
        Return ToStringValue(oData.GetValue(sSQL))
    End Function

    ''' <summary>
    ''' Same quote doubling as GetRecordId, but the single value is returned as a String.
    ''' </summary>
    Public Function GetCodeName(ByVal sCode As String) As String
        sSQL = JoinStrings("", Replace(sCode, "'", "''"), "")
        Return ToStringValue(oData.GetValue(sSQL))
    End Function

    ''' <summary>
    ''' Same query shape as InsertAdjustment: id, formatted date range and branch id, with the
    ''' single value plus 1 returned.
    ''' </summary>
    Public Function InsertReturn(ByVal iID As Integer) As Integer
        sSQL = ConcatStrings(New String() {"", NumberToString(iID), "", FormatValue(AppSettings.FromDate, AppSettings.DateFormatSql), "", FormatValue(AppSettings.ToDate, AppSettings.DateFormatSql), "", NumberToString(AppSettings.BranchId)})
        Return ToIntegerValue(AddObjects(oData.GetValue(sSQL), 1))
    End Function

    ''' <summary>
    ''' Both return statements use the same literal, so callers get the same text whichever way the
    ''' comparison goes.
    ''' </summary>
    Public Function GetValidationMessage() As String
        If CompareStrings("", "", False) = 0 Then
            Return ""
        End If
        Return ""
    End Function

End Class
