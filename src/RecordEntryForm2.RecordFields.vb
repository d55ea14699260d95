Partial Public Class RecordEntryForm2
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
    '*************************************************************
    '* START OF PROGRAM GLOBAL VARIABLE AND OBJECT DECLARATION   *
    '*************************************************************

    Private _queryText As String                                    'variable to hold SQL strings
    ''' <summary>
    ''' Friend label that RefreshForm fills last, with the text of the scalar returned by the query
    ''' built from the period value and the amount. Being Friend, other code in the same assembly
    ''' can read or set it.
    ''' </summary>
    Friend ResultLabel As System.Windows.Forms.Label
    '*************************************************************
    '* END OF PROGRAM GLOBAL VARIABLE AND OBJECT DECLARATION     *
    '*************************************************************
#End Region

#Region "Procedures And Functions in this Form "
    '*************************************************************
    '* PROCEDURES AND FUNCTIONS IN THIS FORM BEGIN               *
    '*************************************************************
#Region "FILL FORM FIELDS"
    ''' <summary>
    ''' Loads the record in GridThree's current row into the form. It refills the period list, sets
    ''' column visibility from the status, and reloads the mode from the database. Then it rebuilds
    ''' GridTwo's detail rows from a dataset chosen by mode and status, copies the header fields,
    ''' and finally looks up ResultLabel. The guard below checks only the row count, so the rest
    ''' relies on GridThree.CurrentRow being set whenever the grid has rows.
    ''' </summary>
    Public Sub RefreshForm()
        ' With no rows the method returns before touching anything, so every control and GridTwo
        ' keep whatever the previous record left in them.
        If GridThree.Rows.Count <= 0 Then
            Exit Sub
        End If
        Select Case ModeCombo.Text
            Case ""
                FillComboBox(_periodCombo, "" & AppSettings.BranchId & "")
            Case ""
                FillComboBox(_periodCombo, "" & AppSettings.BranchId & "")
        End Select
        ' GridTwo is emptied here as well as inside each detail branch. If the mode or status
        ' matches no branch below, the grid then ends up empty instead of showing the previous
        ' record's details.
        GridTwo.Rows.Clear()
        ' HintLabel is set again from the current row in the header section, and that later
        ' assignment is the one that remains.
        HintLabel.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        ' StatusCombo is read before both status selects because it decides column visibility here
        ' and which detail branch runs later.
        StatusCombo.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        ' The first status shows two columns in each grid, the second hides three in each, and the
        ' last case, with two values, hides two in each. There is no Case Else, so a status
        ' matching none of these keeps the visibility the previous record set.
        Select Case StatusCombo.Text
            Case ""
                GridOne.Columns("").Visible = True
                GridOne.Columns("").Visible = True
                GridTwo.Columns("").Visible = True
                GridTwo.Columns("").Visible = True
            Case ""
                GridOne.Columns("").Visible = False
                GridOne.Columns("").Visible = False
                GridOne.Columns("").Visible = False
                GridTwo.Columns("").Visible = False
                GridTwo.Columns("").Visible = False
                GridTwo.Columns("").Visible = False
            Case "", ""
                GridOne.Columns("").Visible = False
                GridOne.Columns("").Visible = False
                GridTwo.Columns("").Visible = False
                GridTwo.Columns("").Visible = False
        End Select
        ' The mode is not taken from the grid. A query keyed on a value from the current row is
        ' run, and its scalar result, cast to text, becomes ModeCombo.Text, which drives the
        ' select that follows.
        _queryText = CStr("" & GridThree.CurrentRow.Cells("").Value)
        ModeCombo.Text = CStr(_database.GetScalar(_queryText))
        Select Case ModeCombo.Text
            Case "", "", ""
                _periodCombo.SelectedValue = GridThree.CurrentRow.Cells("").Value
                ' CStr raises an InvalidCastException when a cell holds DBNull, so every cell read
                ' this way must hold a value that converts to text.
                StatusLabel.Text = CStr(GridThree.CurrentRow.Cells("").Value)
                DateLabel.Text = CStr(GridThree.CurrentRow.Cells("").Value)
                NoteTextBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
                Select Case StatusCombo.Text
                    Case ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        ' Clearing _cacheData first means Tables(0) starts empty before the load,
                        ' so the loop below copies only rows returned for this record.
                        _cacheData.Clear()
                        GridTwo.Rows.Clear()
                        '*************************************************************
                        '* POPULATE BODY DETAILS                                     *
                        '*************************************************************
                        _queryText = CStr("" & GridThree.CurrentRow.Cells("").Value & "")
                        ' The same rowIndex addresses both the dataset row and the GridTwo row.
                        ' That works only because GridTwo was just cleared, so each Rows.Add
                        ' appends at position rowIndex.
                        Dim rowIndex As Integer = 0
                        _database.LoadDataSet(_queryText, _cacheData)
                        ' lastRow is the index of the final dataset row. With 3 rows it is 2 and
                        ' the loop runs for 0, 1 and 2, adding grid rows 0 to 2. With 0 rows it is
                        ' -1 and the loop body never runs.
                        Dim lastRow As Integer = _cacheData.Tables(0).Rows.Count - 1
                        For rowIndex = 0 To lastRow
                            GridTwo.Rows.Add()
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            ' This one column gets the same fixed number on every row instead of a
                            ' field from the dataset row.
                            GridTwo.Rows(rowIndex).Cells("").Value = 25
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                        Next
                    ' The second status variant follows the same load-and-copy pattern. It copies
                    ' thirteen dataset fields per row and sets no fixed value.
                    Case ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        _cacheData.Clear()
                        GridTwo.Rows.Clear()
                        '*************************************************************
                        '* POPULATE BODY DETAILS                                     *
                        '*************************************************************
                        _queryText = CStr("" & GridThree.CurrentRow.Cells("").Value & "")
                        Dim rowIndex As Integer = 0
                        _database.LoadDataSet(_queryText, _cacheData)
                        Dim lastRow As Integer = _cacheData.Tables(0).Rows.Count - 1
                        For rowIndex = 0 To lastRow
                            GridTwo.Rows.Add()
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _cacheData.Tables(0).Rows(rowIndex)("")
                        Next
                End Select
            ' The second mode group fills the same header controls as the first. Its detail rows
            ' come from _reportData or _auditData instead of _cacheData.
            Case "", "", ""
                _periodCombo.SelectedValue = GridThree.CurrentRow.Cells("").Value
                StatusLabel.Text = CStr(GridThree.CurrentRow.Cells("").Value)
                DateLabel.Text = CStr(GridThree.CurrentRow.Cells("").Value)
                NoteTextBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
                Select Case StatusCombo.Text
                    Case ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        _reportData.Clear()
                        GridTwo.Rows.Clear()
                        '*************************************************************
                        '* POPULATE BODY DETAILS                                     *
                        '*************************************************************
                        Dim rowIndex As Integer = 0
                        ' The detail query is built by concatenating the current row's key value
                        ' into the SQL text, so the result depends on that cell at the moment of
                        ' the call.
                        _queryText = CStr("" & GridThree.CurrentRow.Cells("").Value & "")
                        _database.LoadDataSet(_queryText, _reportData)
                        ' The count minus one gives the last index. For example, 4 rows run the
                        ' loop from 0 to 3, and GridTwo ends with 4 rows.
                        Dim lastRow As Integer = _reportData.Tables(0).Rows.Count - 1
                        For rowIndex = 0 To lastRow
                            GridTwo.Rows.Add()
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _reportData.Tables(0).Rows(rowIndex)("")
                        Next
                    ' In this status the sixteen-column copy changes to a fifteen-column copy read
                    ' from _auditData.
                    Case ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        _reportData.Clear()
                        GridTwo.Rows.Clear()
                        '*************************************************************
                        '* POPULATE BODY DETAILS                                     *
                        '*************************************************************
                        Dim rowIndex As Integer = 0
                        ' The loop in this branch reads _auditData, so that is the dataset cleared
                        ' just before it is loaded. Clearing it keeps rows left from an earlier
                        ' record out of Tables(0).
                        _auditData.Clear()
                        _queryText = CStr("" & GridThree.CurrentRow.Cells("").Value & "")
                        _database.LoadDataSet(_queryText, _auditData)
                        Dim lastRow As Integer = _auditData.Tables(0).Rows.Count - 1
                        For rowIndex = 0 To lastRow
                            GridTwo.Rows.Add()
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                        Next
                    ' This status uses the same _auditData load and fifteen-column copy as the
                    ' previous case, with its own header texts.
                    Case ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridOne.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        GridTwo.Columns("").HeaderText = ""
                        _reportData.Clear()
                        GridTwo.Rows.Clear()
                        '*************************************************************
                        '* POPULATE BODY DETAILS                                     *
                        '*************************************************************
                        Dim rowIndex As Integer = 0
                        ' As in the previous branch, _auditData is emptied before LoadDataSet so
                        ' positional reads by rowIndex see only this query's rows.
                        _auditData.Clear()
                        _queryText = CStr("" & GridThree.CurrentRow.Cells("").Value & "")
                        _database.LoadDataSet(_queryText, _auditData)
                        Dim lastRow As Integer = _auditData.Tables(0).Rows.Count - 1
                        For rowIndex = 0 To lastRow
                            GridTwo.Rows.Add()
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                            GridTwo.Rows(rowIndex).Cells("").Value = _auditData.Tables(0).Rows(rowIndex)("")
                        Next
                End Select
        End Select
        '*************************************************************
        '* POPULATE HEADER DETAILS                                   *
        '*************************************************************
        HintLabel.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        ' CDate raises an InvalidCastException if the cell is DBNull or does not convert to a
        ' date, and then the remaining header fields are left unset.
        _datePicker.Value = CDate(GridThree.CurrentRow.Cells("").Value)
        SearchTextBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        NameTextBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        _referenceBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        RegionCombo.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        _quantityBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        TitleTextBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        AmountTextBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        WarningLabel.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        ' Val reads only the leading number in the text. "12x" gives 12, while "abc" and an empty
        ' box give 0. Only when the result is 0 is TotalTextBox overwritten; otherwise it keeps
        ' its earlier text.
        If Val(AmountTextBox.Text) = 0 Then
            TotalTextBox.Text = ""
        End If
        NameLabel.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        SizeTextBox.Text = CStr(GridThree.CurrentRow.Cells("").Value)
        ' _currentMode is read from the row and compared with a literal. On a match, the date
        ' comes from the row at CurrentRow.Index, which is the same row as CurrentRow.
        _currentMode = CStr(GridThree.CurrentRow.Cells("").Value)
        If _currentMode = "" Then
            _selectedDate = CDate(GridThree.Rows(GridThree.CurrentRow.Index).Cells("").Value)
        End If
        ' Val turns the selected period into a number before it is put into the SQL. Doubling each
        ' single quote in the amount keeps a quote typed by the user inside the SQL string
        ' literal, so 5'6 is sent as 5''6.
        _queryText = "" & Val(_periodCombo.SelectedValue) & "" & Replace(AmountTextBox.Text, "'", "''") & ""
        ' The scalar is cast to text for the label. This query runs after every branch, so
        ' ResultLabel is refreshed whichever mode or status was loaded.
        ResultLabel.Text = CStr(_database.GetScalar(_queryText))
    End Sub

#End Region

    '*************************************************************
    '* PROCEDURES AND FUNCTIONS IN THIS FORM END                 *
    '*************************************************************
#End Region

End Class
