Partial Public Class RecordEntryForm6
    Inherits Form

    ''' <summary>
    ''' Category lookup data. Both save methods read table 0 of this set at CategoryComboBox's
    ''' selected index, so the table's row order must match the combo's items. The selected row
    ''' supplies the token that picks the tax split and the linked-row updates.
    ''' </summary>
    Dim _typeData As DataSet
    ''' <summary>
    ''' One data-access object serves every call in this class. Scalar checks go through byob, plain
    ''' statements through ExecuteNonQuery, and stored procedures are built with SetCommand, then
    ''' AddParameter in sequence, then ExecuteCommand.
    ''' </summary>
    Dim _db As DataAccess3
    ''' <summary>
    ''' Shared statement buffer. Each query step overwrites it before running, so afterwards it
    ''' holds only the last statement built.
    ''' </summary>
    Dim _sql As String
    ''' <summary>
    ''' Unit key. It is used by the detail-count query in SaveRecord, by the detail insert, update
    ''' and delete, and by the unit-scoped check and statement in CommitChanges.
    ''' </summary>
    Dim _unitId As Integer
    ''' <summary>
    ''' Linked row ids. SaveRecord updates _linkId1 alone, or _linkId2 and _linkId3 together,
    ''' depending on the category token. CommitChanges sends all three in one statement.
    ''' </summary>
    Dim _linkId1, _linkId2, _linkId3 As Integer
    ''' <summary>
    ''' Text handed to InsertDetail when SaveRecord finds no existing detail row for this record and
    ''' unit.
    ''' </summary>
    Dim _detailText As String
    ''' <summary>
    ''' Zero means the record has no row yet, so SaveRecord and CommitChanges take their
    ''' insert-style branch keyed on RecordIdLabel. Any other value is used as the key for the
    ''' update-style statements.
    ''' </summary>
    Dim _recordId As Integer
    ''' <summary>
    ''' Counters written, with _recordId, into the closing statement of SaveRecord.
    ''' </summary>
    Dim _count1 As Integer
    Dim _count2 As Integer
    Dim _count3 As Integer

    ''' <summary>
    ''' Controls are read as text through GetControlText on every use. Labels such as RecordIdLabel,
    ''' PartnerIdLabel and UnitIdLabel carry numeric ids that are parsed with ParseNumber each time,
    ''' so nothing is cached between steps.
    ''' </summary>
    Friend DescriptionTextBox As TextBox
    Friend PartnerIdLabel As Label
    Friend DocumentNoTextBox As TextBox
    Friend RecordIdLabel As Label
    ''' <summary>
    ''' The selected index picks the row in _typeData. The selected value is sent as the category id
    ''' parameter by ExecuteSaveProcedure and by one branch of SaveDetailRows.
    ''' </summary>
    Friend CategoryComboBox As ComboBox
    Friend UnitIdLabel As Label
    Friend StatusLabel As Label
    Friend PriceTextBox As TextBox
    Friend TaxTextBox As TextBox
    Friend CostTextBox As TextBox
    ''' <summary>
    ''' The focused row's cell is subtracted from MarginTextBox to form one ExecuteSaveProcedure
    ''' parameter.
    ''' </summary>
    Friend SummaryView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend TotalTextBox As TextBox
    Friend Fee4TextBox As TextBox

    ''' <summary>
    ''' Doubles every single quote so user text can sit inside a quoted SQL literal; for example,
    ''' O'Neil becomes O''Neil. Only free-text fields pass through here. Numeric fields are turned
    ''' into text by DoubleToText or IntToText instead.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Saves the whole record. Three guard queries come first, and any failure shows a message and
    ''' returns before anything is written. After that come the stored procedure, the grid detail
    ''' rows, the summary rows, the header insert or update, the single detail row, the linked rows
    ''' and finally the counter statement. All of these are keyed on the number parsed from
    ''' RecordIdLabel.
    ''' </summary>
    Public Sub SaveRecord()
        Dim existingCount As Integer = 0
        ' An empty category label stops here, before any query runs.
        If CompareText(GetCategoryLabel(), "", False) = 0 Then
            ShowMessageBox("eeeb", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' The scalar result must be exactly 1. A count of 0, or of 2 and above, shows the message
        ' and stops.
        _sql = JoinStrings("b2384", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))))
        If ObjectToInteger(_db.byob(_sql)) <> 1 Then
            ShowMessageBox("grfgssbel", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' This check is keyed on record id, escaped document number and category label, and again
        ' only a result of exactly 1 lets the save continue.
        _sql = ConcatStrings(New String() {"b18596", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), "b649", SqlText(GetControlText(DocumentNoTextBox)), "b18665", GetCategoryLabel()})
        If ObjectToInteger(_db.byob(_sql)) <> 1 Then
            ShowMessageBox("grfgbujrychgyl", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' existingCount is kept for later. At 0 the detail row is inserted, and at 1 it is
        ' updated, or deleted when quantity is zero. Anything above 1 stops the save here, so
        ' later code only ever sees 0 or 1.
        _sql = ConcatStrings(New String() {"b62210", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), "b4810", IntToText(_unitId), "b669051", AppSettings.bwgj, "b2664"})
        existingCount = ObjectToInteger(_db.byob(_sql))
        If existingCount > 1 Then
            ShowMessageBox("grfgssbelcbffvoyl", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' The stored procedure runs before the per-row detail saves and summary inserts, all for
        ' the same record id.
        ExecuteSaveProcedure()
        SaveDetailRows()
        ' Each grid row whose named cell parses above zero gets a summary insert. Zero, negative
        ' or empty cells are skipped. The row index j is passed so the callee reads that row
        ' itself.
        For j = 0 To GetGridRowCount(GetGridRows(ItemGrid)) - 1
            If ParseObjectNumber(CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b3110390260")))) > 0 Then
                ' The label text is parsed, rounded and cast to Integer; for example, "42" becomes
                ' 42.
                InsertSummaryRow(CInt(RoundNumber(ParseNumber(GetControlText(RecordIdLabel)))), j)
            End If
        Next
        ' The setting chooses between two statement families. Within each family, _recordId = 0
        ' builds an insert keyed on label id, document number and category, and any other value
        ' builds an update keyed on _recordId, giving four possible statements.
        If CompareText(AppSettings.bwag, "b3146573461", False) = 0 Then
            If _recordId = 0 Then
                ' In this family BaseAmountTextBox fills two numeric slots and MarginTextBox one.
                ' Both dates are formatted with SqlDateFormat, and the remark and description are
                ' trimmed and escaped.
                _sql = ConcatStrings(New String() {"b5009", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "hy", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b1789", DoubleToText(ParseNumber(GetControlText(BaseAmountTextBox))), "b15734", DoubleToText(ParseNumber(GetControlText(CountLabel))), "b1670", DoubleToText(ParseNumber(GetControlText(BaseAmountTextBox))), "b92566", DoubleToText(ParseNumber(GetControlText(PartnerIdLabel))), "b95768", DoubleToText(ParseNumber(GetControlText(MarginTextBox))), "b8002", SqlText(TrimText(GetControlText(RemarkTextBox))), "b92996", SqlText(TrimText(GetControlText(DescriptionTextBox))), "b94258", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b7335", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), "b649", SqlText(GetControlText(DocumentNoTextBox)), "b18665", GetCategoryLabel()})
                _db.ExecuteNonQuery(_sql)
            Else
                _sql = ConcatStrings(New String() {"b57275", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "hy", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b13039", DoubleToText(ParseNumber(GetControlText(BaseAmountTextBox))), "b34525", DoubleToText(ParseNumber(GetControlText(CountLabel))), "b92525", DoubleToText(ParseNumber(GetControlText(BaseAmountTextBox))), "b27405", DoubleToText(ParseNumber(GetControlText(PartnerIdLabel))), "b68022", DoubleToText(ParseNumber(GetControlText(MarginTextBox))), "b8002", SqlText(TrimText(GetControlText(RemarkTextBox))), "b92996", SqlText(TrimText(GetControlText(DescriptionTextBox))), "b25236", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b36346", IntToText(_recordId)})
                _db.ExecuteNonQuery(_sql)
            End If
        ElseIf _recordId = 0 Then
            ' In this family MarginTextBox fills all three numeric slots that BaseAmountTextBox
            ' and MarginTextBox share in the family above.
            _sql = ConcatStrings(New String() {"b68588", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "hy", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b28480", DoubleToText(ParseNumber(GetControlText(MarginTextBox))), "b21200", DoubleToText(ParseNumber(GetControlText(CountLabel))), "b88302", DoubleToText(ParseNumber(GetControlText(MarginTextBox))), "b97975", DoubleToText(ParseNumber(GetControlText(PartnerIdLabel))), "b54027", DoubleToText(ParseNumber(GetControlText(MarginTextBox))), "b1179", SqlText(TrimText(GetControlText(RemarkTextBox))), "b28193", SqlText(TrimText(GetControlText(DescriptionTextBox))), "b25236", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b1662", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), "b649", SqlText(GetControlText(DocumentNoTextBox)), "b13747", GetCategoryLabel()})
            _db.ExecuteNonQuery(_sql)
        Else
            _sql = ConcatStrings(New String() {"b11970", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "hy", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b1789", DoubleToText(ParseNumber(GetControlText(MarginTextBox))), "b15734", DoubleToText(ParseNumber(GetControlText(CountLabel))), "b1670", DoubleToText(ParseNumber(GetControlText(MarginTextBox))), "b1860", DoubleToText(ParseNumber(GetControlText(PartnerIdLabel))), "b54027", DoubleToText(ParseNumber(GetControlText(MarginTextBox))), "b8002", SqlText(TrimText(GetControlText(RemarkTextBox))), "b28193", SqlText(TrimText(GetControlText(DescriptionTextBox))), "b4860", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b435", IntToText(_recordId)})
            _db.ExecuteNonQuery(_sql)
        End If

        ' A positive quantity either inserts a detail row (existingCount 0) or updates the one
        ' found (existingCount 1). Because counts above 1 already returned, these two cases cover
        ' every value that can reach here.
        If ParseNumber(GetControlText(QuantityTextBox)) > 0 Then
            Select Case existingCount
                Case 0
                    InsertDetail(CInt(RoundNumber(ParseNumber(GetControlText(RecordIdLabel)))), "", _detailText)
                Case 1
                    _sql = ConcatStrings(New String() {"b1514", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b2606", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b76696", IntToText(_unitId), "b59613", SqlText(GetControlText(QuantityTextBox)), "b26659", DoubleToText(ParseNumber(GetControlText(PartnerIdLabel))), "b25584", SqlText(GetControlText(QuantityTextBox)), "b89970", DoubleToText(ParseNumber(GetControlText(UnitIdLabel))), "b31797", SqlText(GetControlText(MarginTextBox)), "b85801", SqlText(GetControlText(PriceTextBox)), "b4350", DoubleToText(ParseNumber(GetControlText(PriceTextBox))), "b28193", SqlText(TrimText(GetControlText(DescriptionTextBox))), "b57631", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b62210", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), "b39213", IntToText(_unitId), "b1090", AppSettings.bwgj})
                    _db.ExecuteNonQuery(_sql)
            End Select

        End If
        ' With quantity "0" and existingCount 1, the statement below runs with the same keys as
        ' the count query. With quantity "-2", neither this block nor the one above runs, so the
        ' detail row is left unchanged.
        If ParseNumber(GetControlText(QuantityTextBox)) = 0 AndAlso existingCount <> 0 Then
            If existingCount = 1 Then
                _sql = ConcatStrings(New String() {"b5072", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), "b4810", IntToText(_unitId), "b669051", AppSettings.bwgj})
                _db.ExecuteNonQuery(_sql)
            End If

        End If
        If CompareText(AppSettings.bwag, "b3146573461", False) = 0 Then
            Dim typeValue As Object = GetDataRowValue(GetDataRowAt(GetRows(GetTableAt(GetTables(_typeData), 0)), GetSelectedIndex(CategoryComboBox)), "token")
            ' One token updates the row at _linkId1 from TaxTextBox. Another updates _linkId2 from
            ' TaxTextBox and _linkId3 from DiscountBox. Any other token leaves the linked rows
            ' alone.
            If ConditionalEquals(typeValue, "b2339", False) Then
                _sql = ConcatStrings(New String() {"b68588", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b172327", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b175036", AppSettings.bwcr, "b40912", DoubleToText(ParseNumber(GetControlText(TaxTextBox))), "b27405", DoubleToText(ParseNumber(GetControlText(PartnerIdLabel))), "b1670", DoubleToText(ParseNumber(GetControlText(TaxTextBox))), "b4190", SqlText(TrimText(GetControlText(DescriptionTextBox))), "b84156", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b265515", IntToText(_linkId1)})
                _db.ExecuteNonQuery(_sql)
            ElseIf ConditionalEquals(typeValue, "b2094", False) Then
                _sql = ConcatStrings(New String() {"b11970", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b172327", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b64043", AppSettings.bwcp, "b49904", DoubleToText(ParseNumber(GetControlText(TaxTextBox))), "b92566", DoubleToText(ParseNumber(GetControlText(PartnerIdLabel))), "b92525", DoubleToText(ParseNumber(GetControlText(TaxTextBox))), "b20686", SqlText(TrimText(GetControlText(DescriptionTextBox))), "b25236", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b237636", IntToText(_linkId2)})
                _db.ExecuteNonQuery(_sql)

                _sql = ConcatStrings(New String() {"b11970", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b172327", FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.SqlDateFormat), "b11775", AppSettings.bwcq, "b40912", DoubleToText(ParseNumber(GetControlText(DiscountBox))), "b20725", DoubleToText(ParseNumber(GetControlText(PartnerIdLabel))), "b85943", DoubleToText(ParseNumber(GetControlText(DiscountBox))), "b36043", SqlText(TrimText(GetControlText(DescriptionTextBox))), "b4860", FormatValue(GetPickerValue(EntryDatePicker), AppSettings.SqlDateFormat), "b265515", IntToText(_linkId3)})
                _db.ExecuteNonQuery(_sql)
            End If

        End If

        ' This runs on every path that passed the guards, storing _recordId and the counters
        ' against the record id taken from the label.
        _sql = ConcatStrings(New String() {"b17446", IntToText(_recordId), "b88207", IntToText(_count1), "b66925", IntToText(_count2), "b60673", IntToText(_count3), "b43727", IntToText(_countExtra), "b34149", DoubleToText(ParseNumber(GetControlText(RecordIdLabel)))})
        _db.ExecuteNonQuery(_sql)
    End Sub
    '*********************************************************************************************************
    Public Sub ExecuteSaveProcedure()
        ' The token read here from the selected category row decides which cost/tax pairs get
        ' values. The matched branches fill one pair from CostTextBox and TaxTextBox and another
        ' from Limit2TextBox and DiscountBox.
        Dim typeValue As Object = GetDataRowValue(GetDataRowAt(GetRows(GetTableAt(GetTables(_typeData), 0)), GetSelectedIndex(CategoryComboBox)), "b53")
        ' Visual Basic starts these Doubles at 0. A token matching no branch therefore sends all
        ' zeros, the same result as the explicit zero branch further down.
        Dim vatCost, vatAmount, goodsCost, goodsVat, otherCost, otherVat, insuranceCost, insuranceVat As Double
        If ConditionalEquals(typeValue, "b1994", False) Then
            vatCost = 0
            vatAmount = 0
            ' The cost is parsed, formatted with the given format text and parsed back. The
            ' parameter therefore receives whatever value the formatted text keeps, not the raw
            ' parsed number.
            goodsCost = ParseStringToDouble(FormatValue(ParseNumber(GetControlText(CostTextBox)), "b2117163238"))
            goodsVat = ParseNumber(GetControlText(TaxTextBox))
            otherCost = 0
            otherVat = 0
            insuranceCost = ParseStringToDouble(FormatValue(ParseNumber(GetControlText(Limit2TextBox)), "b2413454263"))
            insuranceVat = ParseNumber(GetControlText(DiscountBox))
        ElseIf ConditionalEquals(typeValue, "b5129", False) Then
            vatCost = ParseStringToDouble(FormatValue(ParseNumber(GetControlText(CostTextBox)), "b630989048"))
            vatAmount = ParseNumber(GetControlText(TaxTextBox))
            goodsCost = 0
            goodsVat = 0
            otherCost = ParseStringToDouble(FormatValue(ParseNumber(GetControlText(Limit2TextBox)), "b630989048"))
            otherVat = ParseNumber(GetControlText(DiscountBox))
            insuranceCost = 0
            insuranceVat = 0
        ElseIf ConditionalEquals(typeValue, "b1573", False) Then
            vatCost = 0
            vatAmount = 0
            goodsCost = ParseStringToDouble(FormatValue(ParseNumber(GetControlText(CostTextBox)), "b630989048"))
            goodsVat = ParseNumber(GetControlText(TaxTextBox))
            otherCost = 0
            otherVat = 0
            insuranceCost = ParseStringToDouble(FormatValue(ParseNumber(GetControlText(Limit2TextBox)), "b2593578110"))
            insuranceVat = ParseNumber(GetControlText(DiscountBox))
        ElseIf ConditionalEquals(typeValue, "b7803", False) Then
            vatCost = ParseStringToDouble(FormatValue(ParseNumber(GetControlText(CostTextBox)), "b2413454263"))
            vatAmount = ParseNumber(GetControlText(TaxTextBox))
            goodsCost = 0
            goodsVat = 0
            otherCost = ParseStringToDouble(FormatValue(ParseNumber(GetControlText(Limit2TextBox)), "b2593578110"))
            otherVat = ParseNumber(GetControlText(DiscountBox))
            insuranceCost = 0
            insuranceVat = 0
        ElseIf ObjectToBoolean(ObjectToBoolean(CompareObjectsEqual(typeValue, "b182102", False)) OrElse ObjectToBoolean(CompareObjectsEqual(typeValue, "b996159", False))) Then
            vatCost = 0
            vatAmount = 0
            goodsCost = 0
            goodsVat = 0
            otherCost = 0
            otherVat = 0
            insuranceCost = 0
            insuranceVat = 0
        End If
        ' Starts the stored procedure call. Parameters are added in this order and nothing runs
        ' until ExecuteCommand at the end of the method, so each value is read from the form at
        ' the moment it is added.
        _db.SetCommand("b8203", CommandKind.StoredProcedure)
        _db.AddParameter("b56289", SqlDataType.varchar, GetControlText(TypeComboBox), ParamDirection.Input, True)
        _db.AddParameter("b76085", SqlDataType.DateTime, FormatValue(GetPickerValue(DocumentDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        _db.AddParameter("b13517", SqlDataType.int, ParseNumber(GetControlText(CountLabel)), ParamDirection.Input, True)
        _db.AddParameter("b5897", SqlDataType.int, ParseNumber(GetControlText(PartnerIdLabel)), ParamDirection.Input, True)
        _db.AddParameter("b8522", SqlDataType.varchar, TrimText(GetControlText(DescriptionTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b78127", SqlDataType.DateTime, FormatValue(GetPickerValue(EntryDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        _db.AddParameter("b59292", SqlDataType.float, ParseNumber(GetControlText(RateTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b6692", SqlDataType.DateTime, FormatValue(GetPickerValue(StartDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        ' Unlike the label-based queries in SaveRecord, the category here is the combo's selected
        ' value, sent as an int.
        _db.AddParameter("b12426", SqlDataType.int, CloneObjectValue(GetSelectedValue(CategoryComboBox)), ParamDirection.Input, True)
        _db.AddParameter("b31803", SqlDataType.float, ParseNumber(GetControlText(TotalTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b98695", SqlDataType.float, goodsCost, ParamDirection.Input, True)
        _db.AddParameter("b35131", SqlDataType.float, goodsVat, ParamDirection.Input, True)
        _db.AddParameter("b37802", SqlDataType.float, insuranceCost, ParamDirection.Input, True)
        _db.AddParameter("b6256", SqlDataType.float, insuranceVat, ParamDirection.Input, True)
        _db.AddParameter("b6220", SqlDataType.float, vatCost, ParamDirection.Input, True)
        _db.AddParameter("b68803", SqlDataType.float, vatAmount, ParamDirection.Input, True)
        _db.AddParameter("b126501464", SqlDataType.float, otherCost, ParamDirection.Input, True)
        _db.AddParameter("b3189882567", SqlDataType.float, otherVat, ParamDirection.Input, True)
        _db.AddParameter("b82594", SqlDataType.float, ParseNumber(GetControlText(Factor1TextBox)), ParamDirection.Input, True)
        _db.AddParameter("b58695", SqlDataType.float, ParseNumber(GetControlText(MarginTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b7283", SqlDataType.int, ParseNumber(GetControlText(StatusLabel)), ParamDirection.Input, True)
        _db.AddParameter("b7123", SqlDataType.int, ParseNumber(GetControlText(UnitIdLabel)), ParamDirection.Input, True)
        _db.AddParameter("b60851", SqlDataType.float, ParseNumber(GetControlText(PriceTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b13014", SqlDataType.float, ParseNumber(GetControlText(SpanTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b15186", SqlDataType.float, ParseNumber(GetControlText(WeightTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b64325", SqlDataType.float, ParseNumber(GetControlText(GaugeTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b65800", SqlDataType.float, ParseNumber(GetControlText(OffsetTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b9664", SqlDataType.float, ParseNumber(GetControlText(LengthTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b31509", SqlDataType.float, ParseNumber(GetControlText(DepthTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b13639", SqlDataType.float, ParseNumber(GetControlText(WidthTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b33756", SqlDataType.float, ParseNumber(GetControlText(HeightTextBox)), ParamDirection.Input, True)
        ' QuantityTextBox is sent under two parameter names with the same value.
        _db.AddParameter("b68648", SqlDataType.float, ParseNumber(GetControlText(QuantityTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b74770", SqlDataType.float, ParseNumber(GetControlText(QuantityTextBox)), ParamDirection.Input, True)

        ' This is the margin minus the focused summary row's cell; for example, a margin of 500
        ' with a focused cell of 120 sends 380.
        _db.AddParameter("b3759", SqlDataType.float, ParseNumber(GetControlText(MarginTextBox)) - ParseObjectNumber(CloneObjectValue(GetFocusedRowCellValue(SummaryView, "b334593"))), ParamDirection.Input, True)
        _db.AddParameter("b44933", SqlDataType.float, ParseNumber(GetControlText(Limit1TextBox)), ParamDirection.Input, True)
        _db.AddParameter("b81557", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("b98682", SqlDataType.varchar, TrimText(GetControlText(CodeTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b18836", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("b352", SqlDataType.varchar, TrimText(GetControlText(RemarkTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b39310", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b75089", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("b28460", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b57019", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b26601", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b93322", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b369", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b70361", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b8888", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b55683", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b75794", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b66228", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b5454", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b73459", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b11996", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b59166", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b25964", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b94713", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b49115", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b78783", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b82107", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b40877", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b73984", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b60040", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("b6480", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The branch number comes from application settings, not from the form.
        _db.AddParameter("b72774", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        _db.AddParameter("b88528", SqlDataType.float, ParseNumber(GetControlText(BaseAmountTextBox)), ParamDirection.Input, True)
        _db.AddParameter("b56495", SqlDataType.float, ParseNumber(GetControlText(Adjust2TextBox)), ParamDirection.Input, True)
        _db.AddParameter("b48732", SqlDataType.float, ParseNumber(GetControlText(Adjust1TextBox)), ParamDirection.Input, True)
        _db.AddParameter("b32507", SqlDataType.float, ParseNumber(GetControlText(Fee2TextBox)), ParamDirection.Input, True)
        _db.AddParameter("b12915", SqlDataType.float, ParseNumber(GetControlText(Fee3TextBox)), ParamDirection.Input, True)
        _db.AddParameter("b59337", SqlDataType.float, ParseNumber(GetControlText(Fee4TextBox)), ParamDirection.Input, True)
        _db.AddParameter("b52520", SqlDataType.float, ParseNumber(GetControlText(Fee1TextBox)), ParamDirection.Input, True)
        ' The record id is parsed from the label like the other numeric fields and sent as an int.
        _db.AddParameter("b93995", SqlDataType.int, ParseNumber(GetControlText(RecordIdLabel)), ParamDirection.Input, True)
        _db.ExecuteCommand()
    End Sub
    ''*************************************************************
    Public Sub SaveDetailRows()
        ' For each grid row, a named cell chooses the action. At 0 the row goes to SaveGridRow, at
        ' 1 nothing happens, and above 1 the row is sent through a stored procedure. A negative
        ' value matches no case, so that row is skipped.
        For j = 0 To GetGridRowCount(GetGridRows(ItemGrid)) - 1
            Select Case ParseObjectNumber(CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b2241519934"))))
                Case 0
                    SaveGridRow(CInt(RoundNumber(ParseNumber(GetControlText(RecordIdLabel)))), j)
                Case 1
                Case Is > 1
                    ' Each qualifying row starts a fresh command, so parameters from an earlier
                    ' row are not carried into the next call.
                    _db.SetCommand("b37257", CommandKind.StoredProcedure)
                    _db.AddParameter("b93995", SqlDataType.int, ParseNumber(GetControlText(RecordIdLabel)), ParamDirection.Input, True)
                    _db.AddParameter("b13085", SqlDataType.int, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b1052384737"))), ParamDirection.Input, True)
                    _db.AddParameter("b39310", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b832772430"))), ParamDirection.Input, True)
                    _db.AddParameter("b75089", SqlDataType.varchar, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b1088516515"))), ParamDirection.Input, True)
                    _db.AddParameter("b18836", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b2586712353"))), ParamDirection.Input, True)
                    _db.AddParameter("b87613", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("b54104", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b3590188532"))), ParamDirection.Input, True)
                    _db.AddParameter("b56161", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b1406177619"))), ParamDirection.Input, True)
                    _db.AddParameter("b17830", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b3722936297"))), ParamDirection.Input, True)
                    _db.AddParameter("b23249", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b3355863795"))), ParamDirection.Input, True)
                    _db.AddParameter("b63339", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("b84847", SqlDataType.int, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b331751137"))), ParamDirection.Input, True)
                    _db.AddParameter("b36369", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("b56680", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("b82954", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("b82268", SqlDataType.float, 0, ParamDirection.Input, True)
                    ' The same cell value is sent under two parameter names.
                    _db.AddParameter("b7799", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b530892047"))), ParamDirection.Input, True)
                    _db.AddParameter("b36805", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b530892047"))), ParamDirection.Input, True)
                    _db.AddParameter("b55214", SqlDataType.varchar, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b2474066304"))), ParamDirection.Input, True)

                    ' The setting picks the next block of parameters. One value sends nine more
                    ' cells from the row. Another sends the combo's category with zeros. Any other
                    ' value adds neither block before the trailing parameters.
                    Select Case AppSettings.bwdb
                        Case "b2815902512"
                            _db.AddParameter("b12426", SqlDataType.int, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b1471163119"))), ParamDirection.Input, True)
                            _db.AddParameter("b54863", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b3379460560"))), ParamDirection.Input, True)
                            _db.AddParameter("b43648", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b511278656"))), ParamDirection.Input, True)
                            _db.AddParameter("b2995078340", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b2537460370"))), ParamDirection.Input, True)
                            _db.AddParameter("b6256", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b527179488"))), ParamDirection.Input, True)
                            _db.AddParameter("b6220", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b664629388"))), ParamDirection.Input, True)
                            _db.AddParameter("b3930410705", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b3280570611"))), ParamDirection.Input, True)
                            _db.AddParameter("b2076708440", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b1601544538"))), ParamDirection.Input, True)
                            _db.AddParameter("b3189882567", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b3026222690"))), ParamDirection.Input, True)

                        Case "b2013600900"
                            _db.AddParameter("b12426", SqlDataType.int, CloneObjectValue(GetSelectedValue(CategoryComboBox)), ParamDirection.Input, True)
                            _db.AddParameter("b43452", SqlDataType.float, 0, ParamDirection.Input, True)
                            _db.AddParameter("b36781", SqlDataType.float, 0, ParamDirection.Input, True)
                            _db.AddParameter("b37802", SqlDataType.float, 0, ParamDirection.Input, True)
                            _db.AddParameter("b80556", SqlDataType.float, 0, ParamDirection.Input, True)
                            _db.AddParameter("b97975", SqlDataType.float, 0, ParamDirection.Input, True)
                            _db.AddParameter("b65846", SqlDataType.float, 0, ParamDirection.Input, True)
                            _db.AddParameter("b6824", SqlDataType.float, 0, ParamDirection.Input, True)
                            _db.AddParameter("b15186", SqlDataType.float, 0, ParamDirection.Input, True)
                    End Select


                    ' These trailing parameters are added after either block, or directly when no
                    ' block matched, and the row's last cell is read just before the call runs.
                    _db.AddParameter("b78760", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("b26084", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("b50480", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("b59237", SqlDataType.float, CloneObjectValue(GetCellValue(GetCellByName(GetRowCells(GetGridRowAt(GetGridRows(ItemGrid), j)), "b535140240"))), ParamDirection.Input, True)
                    _db.ExecuteCommand()

            End Select

        Next
    End Sub
    Public Sub UpdateRowAmounts(ByVal id As Integer, ByVal row As Integer, ByVal column As Integer, ByVal amount1 As Double, ByVal amount2 As Double)

    End Sub
    ''' <summary>
    ''' Runs a series of count checks in which a result above 1 stops with a message, while 0 or 1
    ''' lets it continue. The statements that follow are keyed by _recordId or by the label id, then
    ''' by label id and unit, then by label id alone, and the linked rows are handled last.
    ''' </summary>
    Public Sub CommitChanges()

        _sql = JoinStrings("b47544", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))))
        If ObjectToInteger(_db.byob(_sql)) > 1 Then
            ShowMessageBox("grfgcbcnff", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' The category label is appended as the final part of this check.
        _sql = ConcatenateStrings("b84637", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), GetCategoryLabel())
        If ObjectToInteger(_db.byob(_sql)) > 1 Then
            ShowMessageBox("grfgpngnqblg", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        _sql = JoinStrings("b47544", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))))
        If ObjectToInteger(_db.byob(_sql)) > 1 Then
            ShowMessageBox("eeebyhrcgbpn", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        ' This check adds the unit id and a setting value to the record id, so only matches inside
        ' that unit and setting are counted.
        _sql = ConcatStrings(New String() {"b84637", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), "b4810", IntToText(_unitId), "b176275", AppSettings.bwgj, "b981847"})
        If ObjectToInteger(_db.byob(_sql)) > 1 Then
            ShowMessageBox("grfggbhpngglgpurnan", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        ' A _recordId of zero keys the statement on label id and category label. Otherwise the
        ' stored id is used alone.
        If _recordId = 0 Then
            _sql = ConcatenateStrings("b24754", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), GetCategoryLabel())
            _db.ExecuteNonQuery(_sql)
        Else
            _sql = JoinStrings("b84918", IntToText(_recordId))
            _db.ExecuteNonQuery(_sql)
        End If

        ' This statement uses the same record-and-unit pairing as the detail queries in
        ' SaveRecord.
        _sql = ConcatStrings(New String() {"b92308", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))), "b4810", IntToText(_unitId), "b33238"})
        _db.ExecuteNonQuery(_sql)

        _sql = JoinStrings("b7402", DoubleToText(ParseNumber(GetControlText(RecordIdLabel))))
        _db.ExecuteNonQuery(_sql)

        ' This comparison uses a different literal from the one SaveRecord tests, and all three
        ' link ids go into one statement.
        If CompareText(AppSettings.bwag, "b99667", False) = 0 Then
            _sql = ConcatStrings(New String() {"b67987", IntToText(_linkId1), "b193681", IntToText(_linkId2), "b76719", IntToText(_linkId3), "b33238"})
            _db.ExecuteNonQuery(_sql)
        End If


    End Sub
    Public Sub ApplyFilter(ByVal filter As String)

    End Sub
End Class
