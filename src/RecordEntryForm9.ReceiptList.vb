Partial Public Class RecordEntryForm9
    Inherits Form

    ''' <summary>
    ''' Read as Text by RunSearch in two places: first to decide how _insertedId and the source and
    ''' target ids are resolved, then again to pick which posting routine runs.
    ''' </summary>
    Friend EntryTypeCombo As ComboBox
    ''' <summary>
    ''' SaveRecord reads this through Val, which takes only the leading numeric part. "250abc" adds
    ''' an amount clause with 250, while "abc", zero or a negative value adds no clause.
    ''' </summary>
    Friend MinAmountBox As TextBox
    ''' <summary>
    ''' SaveRecord trims this text and doubles its single quotes before placing it in the filter
    ''' condition, once or twice depending on the type code.
    ''' </summary>
    Friend KeywordTextBox As TextBox

    ''' <summary>
    ''' Builds the query from entryId in the shared _sqlText field and runs it as a scalar. The
    ''' result is treated as a count: 0 gives False, any positive count gives True, and a negative
    ''' value falls through to the final False. PostNegativeLines calls this once for each grid row
    ''' that passes its amount test.
    ''' </summary>
    Public Function IsEntryPending(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        ' Example: a count of 3 returns True at the ElseIf, while -1 skips both branches and
        ' reaches the last Return False.
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape as IsEntryPending, with its own query. BuildItemText calls it
    ''' first and returns an empty result unless it yields True.
    ''' </summary>
    Public Function IsEntryApproved(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape: zero or negative gives False, positive gives True.
    ''' </summary>
    Public Function IsEntryRejected(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape, built on the shared _sqlText field, so it overwrites whatever
    ''' query text was there before.
    ''' </summary>
    Public Function IsEntryArchived(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape as the other IsEntry functions.
    ''' </summary>
    Public Function IsEntryLocked(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape as the other IsEntry functions.
    ''' </summary>
    Public Function IsEntryPosted(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape as the other IsEntry functions.
    ''' </summary>
    Public Function IsEntryVoided(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape. BuildItemText uses it to decide on a second pass, and
    ''' PostAdjustmentLines uses it as a per-row gate.
    ''' </summary>
    Public Function IsEntryReviewed(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape as the other IsEntry functions.
    ''' </summary>
    Public Function IsEntryExported(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same count-to-Boolean shape as the other IsEntry functions.
    ''' </summary>
    Public Function IsEntryDeleted(ByVal entryId As Integer) As Boolean
        _sqlText = "" & entryId & ""
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_sqlText))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Unlike the IsEntry functions, this returns the scalar itself as an Integer, with no mapping
    ''' to True or False.
    ''' </summary>
    Public Function CountByCode(ByVal code As String) As Integer
        ' Doubling single quotes keeps a quote inside the code from ending the SQL literal. For
        ' example, A'B is sent as A''B.
        _sqlText = "" & Replace(code, "'", "''") & ""
        Return CInt(_dataAccess.ExecuteScalar(_sqlText))
    End Function

    ''' <summary>
    ''' Clears the shared _dataSetCustomers, fills it from a query on AppSettings.CompanyId and
    ''' detailId, and walks the rows in order. Each row is first compared with _currentKey and then
    ''' with zero. The first two cases add two column values and any other row adds three. No rows
    ''' gives an empty string.
    ''' </summary>
    Public Function BuildDetailSummary(ByVal detailId As Integer) As String
        _dataSetCustomers.Clear()
        _sqlText = "" & AppSettings.CompanyId & "" & detailId
        _dataAccess.FillDataSet(_sqlText, _dataSetCustomers)
        Dim summary As String = ""
        For i As Integer = 0 To _dataSetCustomers.Tables(0).Rows.Count - 1
            ' The i = 0 branches assign rather than append, so the first row starts the text and
            ' each later row is appended after a separator. For rows A and B, the text is A's
            ' columns, then the separator, then B's columns.
            If _dataSetCustomers.Tables(0).Rows(i)("") = _currentKey Then
                If i = 0 Then
                    summary = _dataSetCustomers.Tables(0).Rows(i)("") & "" & _dataSetCustomers.Tables(0).Rows(i)("") & ""
                Else
                    summary = summary & "" & _dataSetCustomers.Tables(0).Rows(i)("") & "" & _dataSetCustomers.Tables(0).Rows(i)("") & ""
                End If
            ElseIf _dataSetCustomers.Tables(0).Rows(i)("") = 0 Then
                If i = 0 Then
                    summary = _dataSetCustomers.Tables(0).Rows(i)("") & "" & _dataSetCustomers.Tables(0).Rows(i)("") & ""
                Else
                    summary = summary & "" & _dataSetCustomers.Tables(0).Rows(i)("") & "" & _dataSetCustomers.Tables(0).Rows(i)("") & ""
                End If
            Else
                If i = 0 Then
                    summary = _dataSetCustomers.Tables(0).Rows(i)("") & "" & _dataSetCustomers.Tables(0).Rows(i)("") & "" & _dataSetCustomers.Tables(0).Rows(i)("") & ""
                Else
                    summary = summary & "" & _dataSetCustomers.Tables(0).Rows(i)("") & "" & _dataSetCustomers.Tables(0).Rows(i)("") & "" & _dataSetCustomers.Tables(0).Rows(i)("") & ""
                End If
            End If
        Next
        Return summary
    End Function

    ''' <summary>
    ''' Returns an empty string unless IsEntryApproved(entryId) is True. Otherwise it fills the
    ''' shared _dataSetOrders from a query on CompanyId and itemId and builds text row by row. Rows
    ''' whose tested column is zero add two columns and other rows add three.
    ''' </summary>
    Public Function BuildItemText(ByVal itemId As Integer, ByVal entryId As Integer) As String
        Dim result As String = ""
        If IsEntryApproved(entryId) Then
            _dataSetOrders.Clear()
            _sqlText = "" & AppSettings.CompanyId & "" & itemId & ""
            _dataAccess.FillDataSet(_sqlText, _dataSetOrders)
            For i As Integer = 0 To _dataSetOrders.Tables(0).Rows.Count - 1
                If _dataSetOrders.Tables(0).Rows(i)("") = 0 Then
                    If i = 0 Then
                        result = _dataSetOrders.Tables(0).Rows(i)("") & "" & _dataSetOrders.Tables(0).Rows(i)("") & ""
                    Else
                        result = result & "" & _dataSetOrders.Tables(0).Rows(i)("") & "" & _dataSetOrders.Tables(0).Rows(i)("") & ""
                    End If
                Else
                    If i = 0 Then
                        result = _dataSetOrders.Tables(0).Rows(i)("") & "" & _dataSetOrders.Tables(0).Rows(i)("") & "" & _dataSetOrders.Tables(0).Rows(i)("") & ""
                    Else
                        result = result & "" & _dataSetOrders.Tables(0).Rows(i)("") & "" & _dataSetOrders.Tables(0).Rows(i)("") & "" & _dataSetOrders.Tables(0).Rows(i)("") & ""
                    End If
                End If
            Next
            ' Second pass, only for entries that are also reviewed. Because the j = 0 branch
            ' assigns instead of appending, a non-empty second result replaces the first-pass
            ' text. If the second query returns no rows, the first-pass text is returned
            ' unchanged.
            If IsEntryReviewed(entryId) Then
                ' Clearing before the refill keeps rows left over from the first pass out of this
                ' loop.
                _dataSetOrders.Clear()
                _sqlText = "" & AppSettings.CompanyId & "" & itemId & ""
                _dataAccess.FillDataSet(_sqlText, _dataSetOrders)
                For j As Integer = 0 To _dataSetOrders.Tables(0).Rows.Count - 1
                    If _dataSetOrders.Tables(0).Rows(j)("") = 0 Then
                        If j = 0 Then
                            result = _dataSetOrders.Tables(0).Rows(j)("") & "" & _dataSetOrders.Tables(0).Rows(j)("") & ""
                        Else
                            result = result & "" & _dataSetOrders.Tables(0).Rows(j)("") & "" & _dataSetOrders.Tables(0).Rows(j)("") & ""
                        End If
                    Else
                        If j = 0 Then
                            result = _dataSetOrders.Tables(0).Rows(j)("") & "" & _dataSetOrders.Tables(0).Rows(j)("") & "" & _dataSetOrders.Tables(0).Rows(j)("") & ""
                        Else
                            result = result & "" & _dataSetOrders.Tables(0).Rows(j)("") & "" & _dataSetOrders.Tables(0).Rows(j)("") & "" & _dataSetOrders.Tables(0).Rows(j)("") & ""
                        End If
                    End If
                Next
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Binds the combo to the DefaultView of the first result table. Column 0 becomes the hidden
    ''' value and column 1 the shown text, so the query must return at least two columns in that
    ''' order.
    ''' </summary>
    Public Sub FillComboFromColumns(ByVal combo As ComboBox, ByVal query As String)
        Dim ds As DataSet = New DataSet()
        ds.Clear()
        _sqlText = query
        _dataAccess.FillDataSet(_sqlText, ds)
        combo.DataSource = ds.Tables(0).DefaultView
        combo.ValueMember = ds.Tables(0).Columns(0).ToString()
        combo.DisplayMember = ds.Tables(0).Columns(1).ToString()
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Fills Items with plain values from column 1 of each row rather than binding. One extra
    ''' leading item is added first, so data row i lands at combo index i + 1. For example, 3 rows
    ''' give 4 items.
    ''' </summary>
    Public Sub FillComboValues(ByVal combo As ComboBox, ByVal query As String)
        Dim ds As DataSet = New DataSet()
        ds.Clear()
        _sqlText = query
        _dataAccess.FillDataSet(_sqlText, ds)
        combo.Items.Clear()
        combo.Items.Add("")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            combo.Items.Add(ds.Tables(0).Rows(i)(1))
        Next
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a filter from the detail controls and loads the matching records into RecordsGrid.
    ''' The steps are: look up a type code for the selected detail type, add company and date range,
    ''' add keyword, type and amount clauses, then choose the final query by AppSettings.OpenMode
    ''' and SearchMode. Finally it fills _dataSetCurrent, binds the grid and shows the row count.
    ''' </summary>
    Public Sub SaveRecord(ByVal tableName As String)
        Dim typeCode As String = ""
        Dim condition As String = ""
        ' SelectedIndex -1 means nothing is chosen. The lookup is skipped and typeCode keeps its
        ' initial value.
        If DetailTypeCombo.SelectedIndex <> -1 Then
            _sqlText = "" & DetailTypeCombo.SelectedValue
            typeCode = CStr(_dataAccess.ExecuteScalar(_sqlText))
        End If
        ' Both dates are formatted with AppSettings.DateFormat. DetailToPicker is placed before
        ' DetailFromPicker in the condition.
        condition = "" & AppSettings.CompanyId & "" & Format(DetailToPicker.Value, AppSettings.DateFormat) & "" & Format(DetailFromPicker.Value, AppSettings.DateFormat) & ""
        If typeCode = "" Then
            condition = condition & "" & Replace(Trim(KeywordTextBox.Text), "'", "''") & ""
        ElseIf typeCode = "" Then
            condition = condition & "" & Replace(Trim(KeywordTextBox.Text), "'", "''") & ""
        Else
            ' In this branch the same escaped keyword is placed into the condition twice.
            condition = condition & "" & Replace(Trim(KeywordTextBox.Text), "'", "''") & "" & Replace(Trim(KeywordTextBox.Text), "'", "''") & ""
        End If
        If DetailTypeCombo.SelectedIndex <> -1 Then
            condition = condition & "" & DetailTypeCombo.SelectedValue
        End If
        If Val(MinAmountBox.Text) > 0 Then
            condition = condition & "" & Val(MinAmountBox.Text)
        End If
        _dataSetCurrent.Clear()
        ' This branch ignores the condition built above and takes the value from a cell of
        ' ListingForm's SessionInfo current row. If that grid has no current row, CurrentRow is
        ' Nothing and the access throws.
        If AppSettings.OpenMode = "" Then
            _sqlText = "" & My.Forms.ListingForm.SessionInfo.CurrentRow.Cells("").Value
            AppSettings.OpenMode = ""
        ElseIf AppSettings.SearchMode = "" Then
            ' Search text that is empty or only spaces gives the query without a search clause.
            If Len(Trim(SearchTextBox.Text)) > 0 Then
                _sqlText = "" & tableName & "" & condition & "" & Replace(Trim(SearchTextBox.Text), "'", "''") & ""
            Else
                _sqlText = "" & tableName & "" & condition & ""
            End If
        Else
            ' Here the escaped search text is embedded twice in one query.
            _sqlText = "" & tableName & "" & condition & "" & Replace(Trim(SearchTextBox.Text), "'", "''") & "" & Replace(Trim(SearchTextBox.Text), "'", "''") & ""
        End If
        ' This check runs after the block above and, when it matches, replaces _sqlText with a
        ' query on AppSettings.LastRecordId. Whatever query the block above chose is then
        ' discarded.
        If AppSettings.OpenMode = "" Then
            _sqlText = "" & AppSettings.LastRecordId
            AppSettings.OpenMode = ""
        End If
        _dataAccess.FillDataSet(_sqlText, _dataSetCurrent)
        RecordsGrid.DataSource = _dataSetCurrent.Tables(0).DefaultView
        ' With AllowUserToAddRows on, a DataGridView counts its new-row placeholder in Rows.Count,
        ' so the shown number can be one more than the data rows.
        DetailFromLabel.Text = "" & RecordsGrid.Rows.Count
        ' ConfigureGrid has to run after DataSource is set, because the columns it names are
        ' generated from the bound table.
        If Not _gridConfigured Then
            ConfigureGrid()
        End If
    End Sub

    ''' <summary>
    ''' Hides, aligns and renames RecordsGrid columns by name, then sizes them to content. A column
    ''' name that is not in the bound data makes the Columns indexer return Nothing, so the property
    ''' set on it fails.
    ''' </summary>
    Public Sub ConfigureGrid()
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        RecordsGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        RecordsGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        RecordsGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        RecordsGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").HeaderText = ""
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        RecordsGrid.Columns("").Visible = False
        ' AutoResizeColumns sizes once right away. Setting AllCells afterwards keeps the columns
        ' sized to content when later data is bound.
        RecordsGrid.AutoResizeColumns()
        RecordsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    ''' <summary>
    ''' For each HistoryGrid row whose tested cell is above zero, this runs a stored procedure and
    ''' then a follow-up statement built from the row. Its parameters are a cell value,
    ''' Val(_totalLabel.Text), _insertedId, Val(_amountBox.Text), a float cell, StatusBox.Text and a
    ''' fixed string. RunSearch sets _insertedId and _totalLabel before calling it. Rows that are
    ''' zero, negative or not numeric are skipped.
    ''' </summary>
    Public Sub PostPositiveLines()
        For i As Integer = 0 To HistoryGrid.Rows.Count - 1
            If Val(HistoryGrid.Rows(i).Cells("").Value) > 0 Then
                ' The command is set again for each row before that row's parameters are added.
                _dataAccess.SetCommand("", CommandKind.StoredProcedure)
                _dataAccess.AddParameter("", SqlDataType.int, HistoryGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, Val(_totalLabel.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, _insertedId, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, Val(_amountBox.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, Val(HistoryGrid.Rows(i).Cells("").Value), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.varchar, StatusBox.Text, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                _dataAccess.ExecuteProcedure()
                ' Follow-up statement for the same row. Two cells go in through Val and a third is
                ' embedded as its raw value.
                _sqlText = "" & Val(HistoryGrid.Rows(i).Cells("").Value) & "" & Val(HistoryGrid.Rows(i).Cells("").Value) & "" & HistoryGrid.Rows(i).Cells("").Value
                _dataAccess.ExecuteNonQuery(_sqlText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same flow as PostPositiveLines, but a row runs only if it also passes IsEntryPending, which
    ''' costs one extra query per row. The procedure takes an extra leading constant 0 and another
    ''' int parameter, and the follow-up statement also includes CompanyId.
    ''' </summary>
    Public Sub PostNegativeLines()
        For i As Integer = 0 To HistoryGrid.Rows.Count - 1
            ' AndAlso makes IsEntryPending run only for rows that pass the amount test.
            ' CInt(Val(...)) rounds half to even, so 6.5 becomes 6 and 7.5 becomes 8.
            If Val(HistoryGrid.Rows(i).Cells("").Value) > 0 AndAlso IsEntryPending(CInt(Val(HistoryGrid.Rows(i).Cells("").Value))) Then
                _dataAccess.SetCommand("", CommandKind.StoredProcedure)
                _dataAccess.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, HistoryGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, Val(_totalLabel.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, _insertedId, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, Val(_amountBox.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, Val(HistoryGrid.Rows(i).Cells("").Value), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, "", ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.varchar, StatusBox.Text, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                _dataAccess.ExecuteProcedure()
                _sqlText = "" & Val(HistoryGrid.Rows(i).Cells("").Value) & "" & Val(HistoryGrid.Rows(i).Cells("").Value) & "" & AppSettings.CompanyId & "" & HistoryGrid.Rows(i).Cells("").Value
                _dataAccess.ExecuteNonQuery(_sqlText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same flow as PostNegativeLines, except the per-row gate is IsEntryReviewed. The follow-up
    ''' statement also carries two more cell values after CompanyId.
    ''' </summary>
    Public Sub PostAdjustmentLines()
        For i As Integer = 0 To HistoryGrid.Rows.Count - 1
            ' As in PostNegativeLines, the gate query runs only for rows whose tested cell is
            ' above zero.
            If Val(HistoryGrid.Rows(i).Cells("").Value) > 0 AndAlso IsEntryReviewed(CInt(Val(HistoryGrid.Rows(i).Cells("").Value))) Then
                _dataAccess.SetCommand("", CommandKind.StoredProcedure)
                _dataAccess.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, HistoryGrid.Rows(i).Cells("").Value, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, Val(_totalLabel.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, _insertedId, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, Val(_amountBox.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, Val(HistoryGrid.Rows(i).Cells("").Value), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.int, "", ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.varchar, StatusBox.Text, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                _dataAccess.ExecuteProcedure()
                _sqlText = "" & Val(HistoryGrid.Rows(i).Cells("").Value) & "" & Val(HistoryGrid.Rows(i).Cells("").Value) & "" & AppSettings.CompanyId & "" & HistoryGrid.Rows(i).Cells("").Value & "" & HistoryGrid.Rows(i).Cells("").Value
                _dataAccess.ExecuteNonQuery(_sqlText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resolves _insertedId from FilterCombo through a scalar lookup, with source and target ids
    ''' swapped between the two entry types. It stops with a message if no id is found, then works
    ''' out a line count by _formMode and calls the four-argument SaveRecord. It then loads a total
    ''' into _totalLabel and dispatches to a posting routine. The posting routines read _insertedId
    ''' and _totalLabel, so this order must hold.
    ''' </summary>
    Public Sub RunSearch()
        ' Resetting first means a type that matches neither Case leaves 0 and triggers the early
        ' exit below.
        _insertedId = 0
        Dim periodFilter As String = ""
        periodFilter = "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & ""
        Dim entryType As String = EntryTypeCombo.Text
        Dim sourceId As Integer = 0
        Dim targetId As Integer = 0
        Select Case entryType
            Case ""
                _sqlText = "" & FilterCombo.SelectedValue
                _insertedId = CInt(_dataAccess.ExecuteScalar(_sqlText))
                ' CInt on ModifiedLabel.Text throws if the label does not hold a number.
                sourceId = CInt(ModifiedLabel.Text)
                targetId = CInt(FilterCombo.SelectedValue)
            Case ""
                _sqlText = "" & FilterCombo.SelectedValue
                _insertedId = CInt(_dataAccess.ExecuteScalar(_sqlText))
                ' Mirror of the first case: FilterCombo's value becomes the source and
                ' ModifiedLabel's value the target.
                sourceId = CInt(FilterCombo.SelectedValue)
                targetId = CInt(ModifiedLabel.Text)
        End Select
        ' Nothing is saved or posted when the lookup returns 0 or when neither Case matched.
        If _insertedId = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim lineCount As Integer = 0
        Select Case _formMode
            Case 0
                ' Val then CInt: "4 pcs" gives 4 and non-numeric text gives 0. A _formMode other
                ' than 0 or 1 leaves lineCount at 0.
                lineCount = CInt(Val(CityTextBox.Text))
            Case 1
                _sqlText = "" & _insertedId & "" & periodFilter & "" & AppSettings.CompanyId
                lineCount = CInt(_dataAccess.ExecuteScalar(_sqlText))
                ' The query result plus one gives the next number. For example, 5 gives 6.
                lineCount = lineCount + 1
        End Select
        SaveRecord(_insertedId, sourceId, targetId, lineCount)
        ' The query includes the machine name and AppSettings.UserName along with _insertedId and
        ' CompanyId.
        _sqlText = "" & _insertedId & "" & AppSettings.CompanyId & "" & My.Computer.Name & "" & AppSettings.UserName & ""
        ' Must be set before dispatch, because each posting routine passes Val of this label as a
        ' parameter.
        _totalLabel.Text = CStr(_dataAccess.ExecuteScalar(_sqlText))
        ' Reads EntryTypeCombo.Text again rather than the entryType captured above, so both match
        ' only if the combo did not change in between.
        Select Case EntryTypeCombo.Text
            Case ""
                ' Positive lines are posted only when StatusBox holds the matching text. Any other
                ' status posts nothing for this type.
                If StatusBox.Text = "" Then
                    PostPositiveLines()
                End If
            Case ""
                ' The status text picks between the pending-gated and the reviewed-gated posting
                ' routines. A status matching neither posts nothing.
                Select Case StatusBox.Text
                    Case ""
                        PostNegativeLines()
                    Case ""
                        PostAdjustmentLines()
                End Select
        End Select
    End Sub

End Class
