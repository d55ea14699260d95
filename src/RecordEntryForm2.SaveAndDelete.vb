Partial Public Class RecordEntryForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every statement in this file is built into _query just before it runs. No method reads the
    ''' field back later, so it carries no state between calls.
    ''' </summary>
    Private _query As String

    ''' <summary>
    ''' SaveRecord finds a record number for the chosen mode and stops with a message when it is 0.
    ''' It then works out an adjustment, runs the insert procedure, reads a value into HintLabel,
    ''' and finally calls one submit method picked by mode and status.
    ''' </summary>
    Public Sub SaveRecord()
        ' Starting at 0 matters when ModeCombo matches none of the cases below. _pageNumber then
        ' stays 0, and the check after the Select returns before anything is written.
        _pageNumber = 0
        Dim periodFilter As String = ""
        ' periodFilter is only used in the _editMode 1 query below. It brackets the period start
        ' and end, both formatted with SqlDateFormat.
        periodFilter = "[sql 1]" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "[sql 2]" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "[sql 3]"
        Dim startPoint As Integer = 0
        Dim endPoint As Integer = 0
        Dim adjustment As Integer
        ' The branches disagree on direction. Modes 1, 2 and 5 take startPoint from DateLabel and
        ' endPoint from the period combo, while modes 3, 4 and 6 swap the two.
        Select Case ModeCombo.Text
            Case "[mode 1]", "[mode 2]"
                _query = "[sql 4]" & _periodCombo.SelectedValue
                ' CInt throws when the scalar is DBNull, so only a numeric 0 reaches the message
                ' below.
                _pageNumber = CInt(_database.ExecuteScalar(_query))
                startPoint = CInt(DateLabel.Text)
                endPoint = CInt(_periodCombo.SelectedValue)
            Case "[mode 3]", "[mode 4]"
                _query = "[sql 5]" & _periodCombo.SelectedValue
                _pageNumber = CInt(_database.ExecuteScalar(_query))
                startPoint = CInt(_periodCombo.SelectedValue)
                endPoint = CInt(DateLabel.Text)
            Case "[mode 5]"
                _query = "[sql 6]"
                _pageNumber = CInt(_database.ExecuteScalar(_query))
                endPoint = CInt(_periodCombo.SelectedValue)
                startPoint = CInt(DateLabel.Text)
            Case "[mode 6]"
                _query = "[sql 7]"
                _pageNumber = CInt(_database.ExecuteScalar(_query))
                startPoint = CInt(_periodCombo.SelectedValue)
                endPoint = CInt(DateLabel.Text)
        End Select

        ' A zero record number, whether from a branch or from no matching mode, ends the save
        ' here.
        If _pageNumber = 0 Then
            MsgBox("[message 1]", MsgBoxStyle.Information)
            Return
        End If
        adjustment = 0
        ' With _editMode 0, Val reads SearchTextBox, so "7x" gives 7 and a blank gives 0. With
        ' mode 1, the database count is read and incremented, so a stored 4 becomes 5. Any other
        ' _editMode keeps adjustment at 0.
        Select Case _editMode
            Case 0
                adjustment = CInt(Val(SearchTextBox.Text))
            Case 1
                _query = "[sql 8]" & _pageNumber & "[sql 9]" & periodFilter & "[sql 10]" & AppSettings.BranchId
                adjustment = CInt(_database.ExecuteScalar(_query))
                adjustment = adjustment + 1
        End Select
        ' The arguments are positional: record number, start point, end point, adjustment.
        ExecuteInsertProcedure(_pageNumber, startPoint, endPoint, adjustment)
        _query = "[sql 11]" & _pageNumber & "[sql 12]" & AppSettings.BranchId & "[sql 13]" & My.Computer.Name & "[sql 14]" & AppSettings.UserName & "[sql 15]"
        ' HintLabel keeps this scalar as text. PushPendingChanges and every ConfirmDelete method
        ' later read it back through Val.
        HintLabel.Text = CStr(_database.ExecuteScalar(_query))
        ' This second Select tests mode values different from the first one. If the mode or the
        ' status matches no case, no submit method runs.
        Select Case ModeCombo.Text
            Case "[mode 7]", "[mode 8]", "[mode 9]"
                Select Case StatusCombo.Text
                    Case "[status 1]"
                        SubmitAdjustments()
                    Case "[status 2]"
                        SubmitReversals()
                End Select
            Case "[mode 10]", "[mode 11]", "[mode 12]"
                Select Case StatusCombo.Text
                    Case "[status 1]"
                        SubmitApprovals()
                    Case "[status 3]", "[status 4]"
                        SubmitCancellations()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' ExecuteInsertProcedure creates a stored-procedure command on _database and adds 33 input
    ''' parameters in a fixed order, then runs it with Execute. CreateCommand must come first and
    ''' Execute last.
    ''' </summary>
    Public Sub ExecuteInsertProcedure(ByVal recordNumber As Integer, ByVal startPoint As Integer, ByVal endPoint As Integer, ByVal adjustment As Integer)
        _database.CreateCommand("[procedure 1]", CommandKind.StoredProcedure)
        ' Both date parameters carry the same picker value, formatted with DateFormat.
        _database.AddParameter("[param 1]", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("[param 2]", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("[param 3]", SqlDataType.int, recordNumber, ParamDirection.Input, True)
        _database.AddParameter("[param 4]", SqlDataType.int, adjustment, ParamDirection.Input, True)
        _database.AddParameter("[param 5]", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val turns blank or non-numeric text into 0, so an empty box sends 0 and does not raise
        ' an error.
        _database.AddParameter("[param 6]", SqlDataType.float, Val(NameTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("[param 7]", SqlDataType.int, startPoint, ParamDirection.Input, True)
        _database.AddParameter("[param 8]", SqlDataType.float, Val(NameTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("[param 9]", SqlDataType.int, endPoint, ParamDirection.Input, True)
        _database.AddParameter("[param 10]", SqlDataType.varchar, Trim(_referenceBox.Text), ParamDirection.Input, True)
        _database.AddParameter("[param 11]", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The adjustment value is sent a second time here, as varchar, after the int at param 4.
        _database.AddParameter("[param 12]", SqlDataType.varchar, adjustment, ParamDirection.Input, True)
        _database.AddParameter("[param 13]", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("[param 14]", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("[param 15]", SqlDataType.varchar, RegionCombo.Text, ParamDirection.Input, True)
        _database.AddParameter("[param 16]", SqlDataType.float, Val(_quantityBox.Text), ParamDirection.Input, True)
        _database.AddParameter("[param 17]", SqlDataType.float, Val(TitleTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("[param 18]", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("[param 19]", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _database.AddParameter("[param 20]", SqlDataType.int, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("[param 21]", SqlDataType.int, Val(NameLabel.Text), ParamDirection.Input, True)
        _database.AddParameter("[param 22]", SqlDataType.varchar, SizeTextBox.Text, ParamDirection.Input, True)
        ' The two role branches add parameters with different names. Only [role 1] gets a picker
        ' date, and every other role sends DBNull.Value as a null DateTime.
        If AppSettings.UserRole = "[role 1]" Then
            _database.AddParameter("[param 23]", SqlDataType.varchar, "[value 1]", ParamDirection.Input, True)
            _database.AddParameter("[param 24]", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _database.AddParameter("[param 25]", SqlDataType.varchar, "[value 2]", ParamDirection.Input, True)
            _database.AddParameter("[param 26]", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _database.AddParameter("[param 27]", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' This timestamp is the current time, formatted as DateFormat followed by the time format.
        _database.AddParameter("[param 28]", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & "[time format]"), ParamDirection.Input, True)
        _database.AddParameter("[param 29]", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _database.AddParameter("[param 30]", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("[param 31]", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("[param 32]", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        _database.AddParameter("[param 33]", SqlDataType.varchar, StatusCombo.Text, ParamDirection.Input, True)
        _database.AddParameter("[param 34]", SqlDataType.float, Val(WarningLabel.Text), ParamDirection.Input, True)
        _database.AddParameter("[param 35]", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Execute()
    End Sub

    ''' <summary>
    ''' PushPendingChanges writes the form fields as one text statement for two groups of modes. If
    ''' GridOne has rows, it then calls a submit method chosen by a cell of GridThree's current row.
    ''' </summary>
    Public Sub PushPendingChanges()
        Select Case ModeCombo.Text
            Case "[mode 13]", "[mode 10]"
                ' Free-text fields have single quotes doubled so each stays one SQL literal.
                ' Numeric fields go through Val, so a blank box is written as 0. The final piece
                ' is HintLabel's value as set by SaveRecord.
                _query = "[sql 16]" & Format(_datePicker.Value, AppSettings.SqlDateFormat) & "[sql 17]" & Format(_datePicker.Value, AppSettings.SqlDateFormat) & "[sql 18]" & Val(NameTextBox.Text) & "[sql 19]" & Val(NameTextBox.Text) & "[sql 20]" & Trim(SearchTextBox.Text).Replace("'", "''") & "[sql 21]" & Val(DateLabel.Text) & "[sql 22]" & _periodCombo.SelectedValue & "[sql 23]" & "[sql 24]" & Trim(_referenceBox.Text).Replace("'", "''") & "[sql 25]" & Val(AmountTextBox.Text) & "[sql 26]" & RegionCombo.Text.Replace("'", "''") & "[sql 27]" & "[sql 28]" & Val(_quantityBox.Text) & "[sql 29]" & Val(TitleTextBox.Text) & "[sql 30]" & Val(WarningLabel.Text) & "[sql 31]" & "[sql 32]" & Val(NameLabel.Text) & "[sql 33]" & Trim(SizeTextBox.Text).Replace("'", "''") & "[sql 15]" & "[sql 34]" & Val(HintLabel.Text) & ""
                _database.ExecuteNonQuery(_query)
            Case "[mode 4]", "[mode 14]"
                ' This branch has the same field order as the one above, with a different
                ' statement text around the values.
                _query = "[sql 35]" & Format(_datePicker.Value, AppSettings.SqlDateFormat) & "[sql 36]" & Format(_datePicker.Value, AppSettings.SqlDateFormat) & "[sql 37]" & Val(NameTextBox.Text) & "[sql 38]" & Val(NameTextBox.Text) & "[sql 39]" & Trim(SearchTextBox.Text).Replace("'", "''") & "[sql 40]" & Val(DateLabel.Text) & "[sql 41]" & _periodCombo.SelectedValue & "[sql 42]" & "[sql 43]" & Trim(_referenceBox.Text).Replace("'", "''") & "[sql 44]" & Val(AmountTextBox.Text) & "[sql 45]" & RegionCombo.Text.Replace("'", "''") & "[sql 46]" & "[sql 47]" & Val(_quantityBox.Text) & "[sql 48]" & Val(TitleTextBox.Text) & "[sql 49]" & Val(WarningLabel.Text) & "[sql 50]" & "[sql 51]" & Val(NameLabel.Text) & "[sql 52]" & Trim(SizeTextBox.Text).Replace("'", "''") & "[sql 53]" & "[sql 54]" & Val(HintLabel.Text) & ""
                _database.ExecuteNonQuery(_query)
        End Select
        ' When GridOne has no rows, the method stops after the write and submits nothing.
        If GridOne.Rows.Count <= 0 Then
            Return
        End If
        ' These mode groups differ from the ones in SaveRecord's second Select.
        Select Case ModeCombo.Text
            Case "[mode 15]", "[mode 8]"
                ' Value is an Object, so the comparisons below are resolved at run time against
                ' the string.
                Dim status As Object = GridThree.CurrentRow.Cells("[column 1]").Value
                ' A status that is neither value leaves the row unsubmitted.
                If status = "[status 5]" Then
                    SubmitAdjustments()
                ElseIf status = "[status 6]" Then
                    SubmitReversals()
                End If
            Case "[mode 1]", "[mode 11]"
                Dim kind As Object = GridThree.CurrentRow.Cells("[column 2]").Value
                ' Two different kind values lead to SubmitCancellations.
                If kind = "[status 7]" Then
                    SubmitApprovals()
                ElseIf kind = "[status 3]" OrElse kind = "[status 8]" Then
                    SubmitCancellations()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' On Yes, ConfirmDeleteDetail runs two statements built from GridTwo's current row, one after
    ''' the other. Any other answer runs nothing.
    ''' </summary>
    Public Sub ConfirmDeleteDetail()
        If MsgBox("[message 2]", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Cell values are joined into the text exactly as they come from the grid, with no Val
            ' or quote handling.
            _query = "[sql 55]" & GridTwo.CurrentRow.Cells("[column 3]").Value & "[sql 56]" & GridTwo.CurrentRow.Cells("[column 4]").Value & "[sql 57]" & GridTwo.CurrentRow.Cells("[column 5]").Value
            _database.ExecuteNonQuery(_query)
            ' The follow-up statement adds HintLabel, through Val, and the raw StatusCombo text.
            _query = "[sql 58]" & GridTwo.CurrentRow.Cells("[column 6]").Value & "[sql 59]" & GridTwo.CurrentRow.Cells("[column 7]").Value & "[sql 60]" & Val(HintLabel.Text) & "[sql 61]" & StatusCombo.Text & "[sql 53]"
            _database.ExecuteNonQuery(_query)
        End If
    End Sub

    ''' <summary>
    ''' ConfirmDeleteSummary uses the same two-statement pattern as ConfirmDeleteDetail, reading a
    ''' different mix of GridTwo columns.
    ''' </summary>
    Public Sub ConfirmDeleteSummary()
        If MsgBox("[message 3]", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _query = "[sql 62]" & GridTwo.CurrentRow.Cells("[column 4]").Value & "[sql 63]" & GridTwo.CurrentRow.Cells("[column 8]").Value & "[sql 64]" & GridTwo.CurrentRow.Cells("[column 7]").Value
            _database.ExecuteNonQuery(_query)
            ' This reuses the opening text of ConfirmDeleteDetail's second statement, but with
            ' other columns.
            _query = "[sql 58]" & GridTwo.CurrentRow.Cells("[column 9]").Value & "[sql 65]" & GridTwo.CurrentRow.Cells("[column 10]").Value & "[sql 66]" & Val(HintLabel.Text) & "[sql 61]" & StatusCombo.Text & "[sql 53]"
            _database.ExecuteNonQuery(_query)
        End If
    End Sub

    ''' <summary>
    ''' ConfirmDeleteCategory confirms first, then runs both statements in order from GridTwo's
    ''' current row.
    ''' </summary>
    Public Sub ConfirmDeleteCategory()
        If MsgBox("[message 4]", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _query = "[sql 67]" & GridTwo.CurrentRow.Cells("[column 8]").Value & "[sql 68]" & GridTwo.CurrentRow.Cells("[column 3]").Value & "[sql 57]" & GridTwo.CurrentRow.Cells("[column 5]").Value
            _database.ExecuteNonQuery(_query)
            ' HintLabel goes through Val here too, so a blank label is written as 0.
            _query = "[sql 69]" & GridTwo.CurrentRow.Cells("[column 11]").Value & "[sql 70]" & GridTwo.CurrentRow.Cells("[column 7]").Value & "[sql 66]" & Val(HintLabel.Text) & "[sql 71]" & StatusCombo.Text & "[sql 72]"
            _database.ExecuteNonQuery(_query)
        End If
    End Sub

    ''' <summary>
    ''' ConfirmDeleteGroup uses the same prompt as ConfirmDeleteCategory, and its second statement
    ''' starts with the same text.
    ''' </summary>
    Public Sub ConfirmDeleteGroup()
        If MsgBox("[message 4]", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _query = "[sql 73]" & GridTwo.CurrentRow.Cells("[column 12]").Value & "[sql 68]" & GridTwo.CurrentRow.Cells("[column 4]").Value & "[sql 74]" & GridTwo.CurrentRow.Cells("[column 13]").Value
            _database.ExecuteNonQuery(_query)
            ' Columns 9 and 10 are read here, the same pair as ConfirmDeleteSummary's second
            ' statement.
            _query = "[sql 69]" & GridTwo.CurrentRow.Cells("[column 9]").Value & "[sql 75]" & GridTwo.CurrentRow.Cells("[column 10]").Value & "[sql 76]" & Val(HintLabel.Text) & "[sql 77]" & StatusCombo.Text & "[sql 15]"
            _database.ExecuteNonQuery(_query)
        End If
    End Sub
End Class
