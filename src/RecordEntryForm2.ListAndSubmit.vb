Partial Public Class RecordEntryForm2
    Inherits Form

#Region "Declaration"
    ''' <summary>
    ''' Shared by every query method in this part. Each one overwrites it before running, so after
    ''' any call it holds the last statement sent. A nested call such as HasApprovedDetails inside
    ''' BuildDetailText also replaces it before the caller sets its own text.
    ''' </summary>
    Dim _sql As String

    ''' <summary>
    ''' Read by RefreshResults, which trims its text and doubles single quotes before putting it
    ''' into the query.
    ''' </summary>
    Friend ReferenceTextBox As TextBox
#End Region

#Region "Function"

    ''' <summary>
    ''' Runs a scalar query keyed by valueId and reads the result as a count: 0 gives False and any
    ''' positive number gives True. Each Has…Details function in this region follows this same
    ''' pattern with its own query. SubmitApprovals uses this one to decide which rows to send.
    ''' </summary>
    Public Function HasPendingDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        ' CInt rounds the scalar to an Integer before the test, so a result of 0.4 becomes 0 and
        ' gives False.
        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' BuildDetailText calls this with the type id, and True here is what lets any detail text be
    ''' built at all.
    ''' </summary>
    Public Function HasApprovedDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    Public Function HasClosedDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    Public Function HasRejectedDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    Public Function HasDraftDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    Public Function HasArchivedDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    Public Function HasLockedDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Used twice: BuildDetailText appends a second block of rows when this is True, and
    ''' SubmitCancellations sends only the rows for which it is True.
    ''' </summary>
    Public Function HasLinkedDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    Public Function HasScheduledDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    Public Function HasPostedDetails(ByVal valueId As Integer) As Boolean
        Dim mark As Integer

        _sql = "" & valueId & ""

        mark = CInt(_database.ExecuteScalar(_sql))
        If mark = 0 Then
            Return False
        ElseIf mark > 0 Then
            Return True
        End If
    End Function

    Public Function CountByCode(ByVal valueCode As String) As Integer
        ' Single quotes in the code are doubled before it goes into the query text, so a code of
        ' a'b is sent as a''b. The scalar is returned through CInt.
        _sql = "" & valueCode.Replace("'", "''") & ""
        Return CInt(_database.ExecuteScalar(_sql))
    End Function

    Public Function BuildSummary(ByVal valueId As Integer) As String
        ' The shared _batchData is cleared first, so rows from the previous call do not remain in
        ' the table that is read below.
        _batchData.Clear()
        ' Keyed by both the current user and valueId, with valueId appended last.
        _sql = "" & AppSettings.CurrentUserId & "" & valueId
        _database.FillDataSet(_sql, _batchData)
        Dim summary As String = ""
        ' Each row adds one segment to summary. Row 0 starts the string and later rows append to
        ' it, so the result lists the rows in table order. With no rows, the initial value is
        ' returned unchanged.
        For i = 0 To _batchData.Tables(0).Rows.Count - 1
            ' There are three forms. A row whose tested column equals _filterMode contributes two
            ' values. Otherwise, a row whose tested column is 0 contributes two values, and any
            ' other row contributes three. The _filterMode test comes first, so when _filterMode
            ' is itself 0 those rows always take the first branch.
            If _batchData.Tables(0).Rows(i).Item("") = _filterMode Then
                If i = 0 Then
                    summary = _batchData.Tables(0).Rows(i).Item("") & "" & _batchData.Tables(0).Rows(i).Item("") & ""
                Else
                    summary = summary & "" & _batchData.Tables(0).Rows(i).Item("") & "" & _batchData.Tables(0).Rows(i).Item("") & ""
                End If
            ElseIf _batchData.Tables(0).Rows(i).Item("") = 0 Then
                If i = 0 Then
                    summary = _batchData.Tables(0).Rows(i).Item("") & "" & _batchData.Tables(0).Rows(i).Item("") & ""
                Else
                    summary = summary & "" & _batchData.Tables(0).Rows(i).Item("") & "" & _batchData.Tables(0).Rows(i).Item("") & ""
                End If
            Else
                If i = 0 Then
                    summary = _batchData.Tables(0).Rows(i).Item("") & "" & _batchData.Tables(0).Rows(i).Item("") & "" & _batchData.Tables(0).Rows(i).Item("") & ""
                Else
                    summary = summary & "" & _batchData.Tables(0).Rows(i).Item("") & "" & _batchData.Tables(0).Rows(i).Item("") & "" & _batchData.Tables(0).Rows(i).Item("") & ""
                End If
            End If
        Next
        Return summary
    End Function

    ''' <summary>
    ''' Text is built only when HasApprovedDetails(valueTypeId) is True. Otherwise the initial value
    ''' is returned and no detail query runs. valueTypeId decides whether to query, and valueId keys
    ''' the rows fetched.
    ''' </summary>
    Public Function BuildDetailText(ByVal valueId As Integer, ByVal valueTypeId As Integer) As String
        Dim detailText As String = ""
        If HasApprovedDetails(valueTypeId) Then
            ' _detailData is reused for both blocks, so it is cleared before each fill.
            _detailData.Clear()
            _sql = "" & AppSettings.CurrentUserId & "" & valueId & ""
            _database.FillDataSet(_sql, _detailData)
            For i = 0 To _detailData.Tables(0).Rows.Count - 1
                ' A row whose tested column is 0 contributes two values, and any other row
                ' contributes three.
                If _detailData.Tables(0).Rows(i).Item("") = 0 Then
                    If i = 0 Then
                        detailText = _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & ""
                    Else
                        detailText = detailText & "" & _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & ""
                    End If
                Else
                    If i = 0 Then
                        detailText = _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & ""
                    Else
                        detailText = detailText & "" & _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & ""
                    End If
                End If
            Next
            ' The second block is added only when the type also has linked details, and its text
            ' follows the first block's text.
            If HasLinkedDetails(valueTypeId) Then
                _detailData.Clear()
                _sql = "" & AppSettings.CurrentUserId & "" & valueId & ""
                _database.FillDataSet(_sql, _detailData)
                For i = 0 To _detailData.Tables(0).Rows.Count - 1
                    If _detailData.Tables(0).Rows(i).Item("") = 0 Then
                        ' Unlike the first loop, row 0 here starts the string only when the first
                        ' block produced nothing; otherwise it is appended. For example, two
                        ' approved rows followed by one linked row give three segments in that
                        ' order.
                        If i = 0 AndAlso detailText = "" Then
                            detailText = _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & ""
                        Else
                            detailText = detailText & "" & _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & ""
                        End If
                    Else
                        If i = 0 AndAlso detailText = "" Then
                            detailText = _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & ""
                        Else
                            detailText = detailText & "" & _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & "" & _detailData.Tables(0).Rows(i).Item("") & ""
                        End If
                    End If
                Next
            End If
        End If
        Return detailText
    End Function

    ''' <summary>
    ''' Binds the query's first table to the combo, with column 0 as the shown text and column 1 as
    ''' SelectedValue. The query must therefore return at least two columns.
    ''' </summary>
    Public Sub FillComboBox(ByVal comboBox As ComboBox, ByVal query As String)
        Dim sets As New DataSet
        sets.Clear()

        _sql = query
        _database.FillDataSet(_sql, sets)

        ' DataSource is assigned before DisplayMember and ValueMember. SetupFieldsForAction calls
        ' this for both _periodCombo and StatusCombo on every mode.
        comboBox.DataSource = sets.Tables(0)
        comboBox.DisplayMember = sets.Tables(0).Columns(0).ToString
        comboBox.ValueMember = sets.Tables(0).Columns(1).ToString

        sets.Dispose()
    End Sub

    ''' <summary>
    ''' Fills Items by hand instead of binding. The list is cleared, a fixed first entry is added,
    ''' and then column 1 of each row follows, so combo index n matches query row n - 1 and index 0
    ''' is the fixed entry.
    ''' </summary>
    Public Sub FillComboItems(ByVal comboBox As ComboBox, ByVal query As String)
        Dim sets As New DataSet
        sets.Clear()

        _sql = query
        _database.FillDataSet(_sql, sets)

        comboBox.Items.Clear()
        comboBox.Items.Add("Tất cả")
        For i = 0 To sets.Tables(0).Rows.Count - 1
            comboBox.Items.Add(sets.Tables(0).Rows(i).Item(1))
        Next

        sets.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds GridThree from a query that combines queryPart, a filter built from the pickers and
    ''' text boxes, and the code and reference boxes. ConfirmPostedEntry and OnListClick pass
    ''' AppSettings.DefaultFilter.
    ''' </summary>
    Public Sub RefreshResults(ByVal queryPart As String)
        Dim idNhaCungCap As String = ""
        Dim tuNgay As String = ""

        ' The supplier value is read only when a category is selected, and it then decides which
        ' of three contact filters is added below.
        If CategoryComboBox.SelectedIndex <> -1 Then
            _sql = "SELECT ThopGas FROM dbo.tblNhaCungCap WHERE NhaCungCapId=" & CategoryComboBox.SelectedValue
            idNhaCungCap = CStr(_database.ExecuteScalar(_sql))
        End If

        ' The filter starts with the current user and the two picker dates, both formatted with
        ' AppSettings.DateFormat. RangeEndPicker supplies the first date and EndDatePicker the
        ' second.
        tuNgay = "" & AppSettings.CurrentUserId & "" & Format(RangeEndPicker.Value, AppSettings.DateFormat) & "" & Format(EndDatePicker.Value, AppSettings.DateFormat) & ""

        ' Each branch trims ContactTextBox and doubles its single quotes. The last branch inserts
        ' the contact text twice.
        If String.Equals(idNhaCungCap, "") OrElse String.Equals(idNhaCungCap, "") OrElse String.Equals(idNhaCungCap, "") Then
            tuNgay = tuNgay & "" & Trim(ContactTextBox.Text).Replace("'", "''") & ""
        ElseIf String.Equals(idNhaCungCap, "") OrElse String.Equals(idNhaCungCap, "") OrElse String.Equals(idNhaCungCap, "") Then
            tuNgay = tuNgay & "" & Trim(ContactTextBox.Text).Replace("'", "''") & ""
        Else
            tuNgay = tuNgay & "" & Trim(ContactTextBox.Text).Replace("'", "''") & "" & Trim(ContactTextBox.Text).Replace("'", "''") & ""
        End If

        If CategoryComboBox.SelectedIndex <> -1 Then
            tuNgay = tuNgay & "" & CategoryComboBox.SelectedValue
        End If

        ' Val gives 0 for empty or non-numeric text, so DetailTextBox adds a filter only when it
        ' starts with a positive number. For example, "12abc" adds 12.
        If Val(DetailTextBox.Text) > 0 Then
            tuNgay = tuNgay & "" & Val(DetailTextBox.Text)
        End If

        ' Cleared before filling, so GridThree shows only this query's rows.
        _gridData.Clear()

        ' When OpenMode matches, the query is keyed by a cell of the current row of
        ' My.Forms.ListingForm.SessionInfo instead of the filters, and OpenMode is reset at once.
        If AppSettings.OpenMode = "" Then
            _sql = "" & My.Forms.ListingForm.SessionInfo.CurrentRow.Cells("").Value
            AppSettings.OpenMode = ""
        Else
            _sql = "" & queryPart & "" & tuNgay & "" & Trim(CodeTextBox.Text).Replace("'", "''") & "" & Trim(CodeTextBox.Text).Replace("'", "''") & "" & Trim(ReferenceTextBox.Text).Replace("'", "''") & ""
        End If

        ' When this second check matches, it replaces whatever query was built above with one
        ' keyed by AppSettings.SelectedRecordId, and it resets OpenMode in the same way.
        If AppSettings.OpenMode = "" Then
            _sql = "" & AppSettings.SelectedRecordId
            AppSettings.OpenMode = ""
        End If

        _database.FillDataSet(_sql, _gridData)
        GridThree.DataSource = _gridData.Tables(0)

        ' The label reads the row count from GridThree after binding, not from the data table.
        CountLabel2.Text = "" & GridThree.Rows.Count

        ' The column layout runs only while _columnsConfigured is False. It looks columns up by
        ' name, so it has to follow the binding above.
        If Not _columnsConfigured Then
            ConfigureResultGrid()
        End If
    End Sub

    ''' <summary>
    ''' Hides, aligns and renames columns of the bound GridThree by name, so every name used must
    ''' exist in the result table. A second hide step runs after the header texts are set.
    ''' </summary>
    Public Sub ConfigureResultGrid()
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False

        GridThree.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridThree.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridThree.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridThree.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridThree.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        GridThree.Columns("").HeaderText = ""
        GridThree.Columns("").HeaderText = ""
        GridThree.Columns("").HeaderText = ""
        GridThree.Columns("").HeaderText = ""
        GridThree.Columns("").HeaderText = ""
        GridThree.Columns("").HeaderText = ""
        GridThree.Columns("").HeaderText = ""
        GridThree.Columns("").HeaderText = ""
        GridThree.Columns("").HeaderText = ""

        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False
        GridThree.Columns("").Visible = False

        ' Columns are first sized to their current contents, and AllCells then keeps them sized to
        ' all cells as the data changes.
        GridThree.AutoResizeColumns()
        GridThree.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

#End Region

#Region "Sub"

    ''' <summary>
    ''' For each GridOne row whose tested value is above 0, calls a stored procedure and then runs a
    ''' text statement built from the same row. The procedure gets that row's values plus the
    ''' form-wide HintLabel, _pageNumber, AmountTextBox and StatusCombo values. Rows at 0 or below
    ''' are skipped.
    ''' </summary>
    Public Sub SubmitAdjustments()
        For i = 0 To GridOne.Rows.Count - 1
            If CDbl(GridOne.Rows(i).Cells("").Value) > 0 Then
                ' SetCommand starts a new command for each row, and the parameters are added after
                ' it in a fixed order. HintLabel and AmountTextBox go in through Val, so
                ' non-numeric text is sent as 0.
                _database.SetCommand("", CommandKind.StoredProcedure)

                _database.AddParameter("", SqlDataType.int, GridOne.Rows(i).Cells("").Value, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, Val(HintLabel.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, _pageNumber, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, Val(AmountTextBox.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, CDbl(GridOne.Rows(i).Cells("").Value), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.varchar, StatusCombo.Text, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)

                _database.ExecuteCommand()

                ' Runs only after ExecuteCommand for the same row, with its values read from the
                ' grid again and converted with CDbl.
                _sql = "" & CDbl(GridOne.Rows(i).Cells("").Value) & "" & CDbl(GridOne.Rows(i).Cells("").Value) & "" & GridOne.Rows(i).Cells("").Value
                _database.ExecuteNonQuery(_sql)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the same row test and the same parameter list as SubmitAdjustments, with its own
    ''' command and follow-up text.
    ''' </summary>
    Public Sub SubmitReversals()
        For i = 0 To GridOne.Rows.Count - 1
            If CDbl(GridOne.Rows(i).Cells("").Value) > 0 Then
                _database.SetCommand("", CommandKind.StoredProcedure)

                _database.AddParameter("", SqlDataType.int, GridOne.Rows(i).Cells("").Value, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, Val(HintLabel.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, _pageNumber, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, Val(AmountTextBox.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, CDbl(GridOne.Rows(i).Cells("").Value), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.varchar, StatusCombo.Text, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)

                _database.ExecuteCommand()

                _sql = "" & CDbl(GridOne.Rows(i).Cells("").Value) & "" & CDbl(GridOne.Rows(i).Cells("").Value) & "" & GridOne.Rows(i).Cells("").Value
                _database.ExecuteNonQuery(_sql)
            End If
        Next
    End Sub

    Public Sub SubmitApprovals()
        For i = 0 To GridOne.Rows.Count - 1
            ' AndAlso skips the database check for rows at 0 or below. The cell goes through CDbl
            ' and then CInt, which rounds halves to even, so 2.5 is checked as 2 and 3.5 as 4.
            If CDbl(GridOne.Rows(i).Cells("").Value) > 0 AndAlso HasPendingDetails(CInt(CDbl(GridOne.Rows(i).Cells("").Value))) Then
                _database.SetCommand("", CommandKind.StoredProcedure)

                ' This list starts with a fixed 0 and holds nine parameters, two more than
                ' SubmitAdjustments.
                _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, GridOne.Rows(i).Cells("").Value, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, Val(HintLabel.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, _pageNumber, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, Val(AmountTextBox.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, CDbl(GridOne.Rows(i).Cells("").Value), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, "", ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.varchar, StatusCombo.Text, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)

                _database.ExecuteCommand()

                ' Unlike the two methods above, this follow-up statement also carries
                ' AppSettings.CurrentUserId.
                _sql = "" & CDbl(GridOne.Rows(i).Cells("").Value) & "" & CDbl(GridOne.Rows(i).Cells("").Value) & "" & AppSettings.CurrentUserId & "" & GridOne.Rows(i).Cells("").Value
                _database.ExecuteNonQuery(_sql)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works like SubmitApprovals, except that the gate is HasLinkedDetails and the follow-up
    ''' statement uses one more cell of the row.
    ''' </summary>
    Public Sub SubmitCancellations()
        For i = 0 To GridOne.Rows.Count - 1
            ' HasLinkedDetails writes _sql, but the follow-up text is built only after
            ' ExecuteCommand, so the shared field holds this row's own statement when
            ' ExecuteNonQuery runs.
            If CDbl(GridOne.Rows(i).Cells("").Value) > 0 AndAlso HasLinkedDetails(CInt(CDbl(GridOne.Rows(i).Cells("").Value))) Then
                _database.SetCommand("", CommandKind.StoredProcedure)

                _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, GridOne.Rows(i).Cells("").Value, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, Val(HintLabel.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, _pageNumber, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, Val(AmountTextBox.Text), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.float, CDbl(GridOne.Rows(i).Cells("").Value), ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.int, "", ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.varchar, StatusCombo.Text, ParamDirection.Input, True)
                _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)

                _database.ExecuteCommand()

                _sql = "" & CDbl(GridOne.Rows(i).Cells("").Value) & "" & CDbl(GridOne.Rows(i).Cells("").Value) & "" & AppSettings.CurrentUserId & "" & GridOne.Rows(i).Cells("").Value & "" & GridOne.Rows(i).Cells("").Value
                _database.ExecuteNonQuery(_sql)
            End If
        Next
    End Sub

#End Region
End Class
