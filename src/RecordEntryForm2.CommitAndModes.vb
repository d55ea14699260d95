Partial Public Class RecordEntryForm2
    Inherits Form

    ''' <summary>
    ''' Shared scratch buffer for every statement in this part of the class: each step overwrites it
    ''' just before running it, so it only ever holds the most recent statement built.
    ''' </summary>
    Dim SQL As String

    ''' <summary>
    ''' Hidden again by ResetForm, so any code that shows this label and its text box must do so
    ''' after each reset.
    ''' </summary>
    Friend OptionalLabel As System.Windows.Forms.Label
    Friend OptionalTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Runs up to four blocks in order: a non-empty-grid check block, an empty-grid check, a
    ''' non-empty-grid write block and an empty-grid write block. GridTwo's row count never changes
    ''' during the call, so exactly one block of each pair runs. A failed check shows a message and
    ''' exits the whole method, so the later write blocks never run. Statements already executed for
    ''' earlier rows stay executed.
    ''' </summary>
    Public Sub ApplyChanges()

        If GridTwo.Rows.Count > 0 Then

            ' ModeCombo.Text picks the case group. Select Case takes the first matching group, and
            ' text matching no group skips this block silently.
            Select Case ModeCombo.Text
                Case "", "", ""
                    If GridTwo.Rows.Count > 0 Then
                        For i As Integer = 0 To GridTwo.Rows.Count - 1
                            ' Val reads only the leading numeric part of the cell text (for
                            ' example "12x" gives 12, "x" gives 0) and CInt rounds it. A cell
                            ' whose Value is Nothing raises an exception on ToString.
                            If HasPendingDetails(CInt(Val(GridTwo.Rows(i).Cells("").Value.ToString))) Then
                                SQL = "" & AppSettings.CompanyId & "" & GridTwo.Rows(i).Cells("").Value
                                ' The row passes only when the scalar converts to exactly 1. Any
                                ' other value, such as 0 or 2, ends the method at the first
                                ' failing row.
                                If CInt(_database.ExecuteScalar(SQL)) <> 1 Then
                                    MsgBox("", MsgBoxStyle.Information)
                                    Exit Sub
                                End If
                                ' CDate parses the label text with the current culture, so
                                ' HintLabel must hold a parseable date or the call throws. The
                                ' paired statements below run only when the count exceeds 1.
                                SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                                If CInt(_database.ExecuteScalar(SQL)) > 1 Then
                                    ' The range i To i runs the body exactly once, with j equal to
                                    ' i.
                                    For j As Integer = i To i
                                        SQL = "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value
                                        _database.ExecuteNonQuery(SQL)
                                        ' Runs after the first statement of the pair and
                                        ' additionally carries the date and the current
                                        ' StatusCombo text.
                                        SQL = "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value & "" & CDate(HintLabel.Text) & "" & StatusCombo.Text & ""
                                        _database.ExecuteNonQuery(SQL)
                                    Next
                                End If
                            End If
                            ' Tested independently of the pending case, so one row can go through
                            ' both branches in the same pass.
                            If HasLinkedDetails(CInt(Val(GridTwo.Rows(i).Cells("").Value.ToString))) Then
                                SQL = "" & AppSettings.CompanyId & "" & GridTwo.Rows(i).Cells("").Value
                                If CInt(_database.ExecuteScalar(SQL)) <> 1 Then
                                    MsgBox("", MsgBoxStyle.Information)
                                    Exit Sub
                                End If
                                ' The row needs two separate results of exactly 1 before its
                                ' paired statements run.
                                SQL = "" & AppSettings.CompanyId & "" & GridTwo.Rows(i).Cells("").Value & ""
                                If CInt(_database.ExecuteScalar(SQL)) <> 1 Then
                                    MsgBox("", MsgBoxStyle.Information)
                                    Exit Sub
                                End If
                                SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                                If CInt(_database.ExecuteScalar(SQL)) > 1 Then
                                    For j As Integer = i To i
                                        SQL = "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value
                                        _database.ExecuteNonQuery(SQL)
                                        SQL = "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value & "" & CDate(HintLabel.Text) & "" & StatusCombo.Text & ""
                                        _database.ExecuteNonQuery(SQL)
                                    Next
                                End If
                            End If
                        Next
                        ' A per-date check made once after every row has passed. If it fails, the
                        ' write blocks are still skipped.
                        SQL = "" & CDate(HintLabel.Text)
                        If CInt(_database.ExecuteScalar(SQL)) <> 1 Then
                            MsgBox("", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    End If

                Case "", "", ""
                    If GridTwo.Rows.Count > 0 Then
                        For i As Integer = 0 To GridTwo.Rows.Count - 1
                            ' Status text matching neither case skips the check, but the row still
                            ' reaches the count test below.
                            Select Case StatusCombo.Text
                                Case ""
                                    SQL = "" & GridTwo.Rows(i).Cells("").Value
                                    If CInt(_database.ExecuteScalar(SQL)) <> 1 Then
                                        MsgBox("", MsgBoxStyle.Information)
                                        Exit Sub
                                    End If
                                Case ""
                                    SQL = "" & GridTwo.Rows(i).Cells("").Value
                                    If CInt(_database.ExecuteScalar(SQL)) <> 1 Then
                                        MsgBox("", MsgBoxStyle.Information)
                                        Exit Sub
                                    End If
                            End Select
                            ' Same exactly-once pair as the first mode group, chosen when the
                            ' count for this row and date exceeds 1.
                            SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text) & ""
                            If CInt(_database.ExecuteScalar(SQL)) > 1 Then
                                For j As Integer = i To i
                                    SQL = "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value
                                    _database.ExecuteNonQuery(SQL)
                                    SQL = "" & GridTwo.Rows(j).Cells("").Value & "" & GridTwo.Rows(j).Cells("").Value & "" & CDate(HintLabel.Text) & "" & StatusCombo.Text & ""
                                    _database.ExecuteNonQuery(SQL)
                                Next
                            End If
                        Next
                        SQL = "" & CDate(HintLabel.Text)
                        If CInt(_database.ExecuteScalar(SQL)) <> 1 Then
                            MsgBox("", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    End If
            End Select

        End If

        ' With an empty grid, the empty Select does nothing, so only the date check below decides
        ' whether the write blocks run.
        If GridTwo.Rows.Count = 0 Then
            Select Case ModeCombo.Text
            End Select
            SQL = "" & CDate(HintLabel.Text)
            If CInt(_database.ExecuteScalar(SQL)) <> 1 Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        If GridTwo.Rows.Count > 0 Then

            Select Case ModeCombo.Text
                Case "", "", ""
                    If GridTwo.Rows.Count > 0 Then
                        For i As Integer = 0 To GridTwo.Rows.Count - 1
                            ' Reset for each row. CDbl converts the scalar for this row and date
                            ' before the status decides what to write.
                            Dim amount As Double = 0
                            SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                            amount = CDbl(_database.ExecuteScalar(SQL))
                            ' Status text matching neither case means the amount is read but
                            ' nothing is written for that row.
                            Select Case StatusCombo.Text
                                Case ""
                                    ' The Double is concatenated as text, so it takes the current
                                    ' culture's number format. The order is amount update, then
                                    ' the date statement, then the summary.
                                    SQL = "" & amount & "" & amount & "" & GridTwo.Rows(i).Cells("").Value
                                    _database.ExecuteNonQuery(SQL)
                                    SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                                    _database.ExecuteNonQuery(SQL)
                                    ' Unlike the Val calls elsewhere, CInt here converts the cell
                                    ' value directly, so text that is not numeric throws instead
                                    ' of becoming 0.
                                    SQL = "" & BuildSummary(CInt(GridTwo.Rows(i).Cells("").Value)) & "" & AppSettings.CompanyId & "" & GridTwo.Rows(i).Cells("").Value & ""
                                    _database.ExecuteNonQuery(SQL)
                                Case ""
                                    SQL = "" & amount & "" & amount & "" & GridTwo.Rows(i).Cells("").Value
                                    _database.ExecuteNonQuery(SQL)
                                    SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                                    _database.ExecuteNonQuery(SQL)
                                    SQL = "" & BuildSummary(CInt(GridTwo.Rows(i).Cells("").Value)) & "" & AppSettings.CompanyId & "" & GridTwo.Rows(i).Cells("").Value & ""
                                    _database.ExecuteNonQuery(SQL)
                            End Select
                        Next
                        ' Executed once after all rows, whatever the status was.
                        SQL = "" & CDate(HintLabel.Text)
                        _database.ExecuteNonQuery(SQL)
                    End If

                ' Uses the same pending and linked tests as the check pass, so each row is written
                ' through the same branches it was checked under.
                Case "", "", ""
                    If GridTwo.Rows.Count > 0 Then
                        For i As Integer = 0 To GridTwo.Rows.Count - 1
                            If HasPendingDetails(CInt(Val(GridTwo.Rows(i).Cells("").Value.ToString))) Then
                                Dim pending As Double = 0
                                SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                                pending = CDbl(_database.ExecuteScalar(SQL))
                                SQL = "" & pending & "" & pending & "" & GridTwo.Rows(i).Cells("").Value
                                _database.ExecuteNonQuery(SQL)
                                SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                                _database.ExecuteNonQuery(SQL)
                                ' BuildDetailText receives two integers taken from cells via Val,
                                ' so empty or non-numeric text becomes 0.
                                SQL = "" & BuildDetailText(CInt(Val(GridTwo.Rows(i).Cells("").Value.ToString)), CInt(Val(GridTwo.Rows(i).Cells("").Value.ToString))) & "" & GridTwo.Rows(i).Cells("").Value & ""
                                _database.ExecuteNonQuery(SQL)
                            End If
                            If HasLinkedDetails(CInt(Val(GridTwo.Rows(i).Cells("").Value.ToString))) Then
                                Dim linked As Double = 0
                                SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                                linked = CDbl(_database.ExecuteScalar(SQL))
                                SQL = "" & linked & "" & linked & "" & GridTwo.Rows(i).Cells("").Value
                                _database.ExecuteNonQuery(SQL)
                                SQL = "" & GridTwo.Rows(i).Cells("").Value & "" & CDate(HintLabel.Text)
                                _database.ExecuteNonQuery(SQL)
                                ' The linked variant also embeds AppSettings.CompanyId, which the
                                ' pending variant at the same step does not.
                                SQL = "" & BuildDetailText(CInt(Val(GridTwo.Rows(i).Cells("").Value.ToString)), CInt(Val(GridTwo.Rows(i).Cells("").Value.ToString))) & "" & AppSettings.CompanyId & "" & GridTwo.Rows(i).Cells("").Value & ""
                                _database.ExecuteNonQuery(SQL)
                            End If
                        Next
                        ' Val of an empty AmountTextBox gives 0, so this statement still runs with
                        ' a zero amount.
                        SQL = "" & CDate(HintLabel.Text) & "" & Val(AmountTextBox.Text)
                        _database.ExecuteNonQuery(SQL)
                        SQL = "" & CDate(HintLabel.Text)
                        _database.ExecuteNonQuery(SQL)
                    End If
            End Select

        End If

        If GridTwo.Rows.Count = 0 Then
            Select Case ModeCombo.Text
                Case "", "", ""
                    ' In this path AmountTextBox is converted with CDate, so it must hold a
                    ' parseable date rather than a number.
                    SQL = "" & CDate(HintLabel.Text) & "" & CDate(AmountTextBox.Text)
                    _database.ExecuteNonQuery(SQL)
            End Select
            ' Runs for every mode when the grid is empty, after the optional statement above.
            SQL = "" & CDate(HintLabel.Text)
            _database.ExecuteNonQuery(SQL)
        End If

    End Sub

    ''' <summary>
    ''' Brings the form to its idle browsing state: company-scoped lookups filled, dates taken from
    ''' settings, results refreshed, GridThree usable and the filter group locked.
    ''' </summary>
    Public Sub LoadLookups()
        _filterMode = CountByCode("")
        FillComboBox(CategoryComboBox, "" & AppSettings.CompanyId & "")
        FillComboBox(_periodCombo, "" & AppSettings.CompanyId & "")
        ' After the fill, no category is preselected, so the user must choose one.
        CategoryComboBox.SelectedIndex = -1
        RangeEndPicker.Value = AppSettings.RangeEndDate
        EndDatePicker.Value = AppSettings.EndDate
        RefreshResults(AppSettings.DefaultFilter)
        CloseButton.Enabled = True
        CancelButton.Enabled = False
        RefreshButton.Enabled = False
        RemoveButton.Enabled = False
        AddButton.Enabled = True
        SaveButton.Enabled = True
        GridThree.Enabled = True
        FilterGroup.Enabled = False
    End Sub

    ''' <summary>
    ''' Add state (_editMode 1): mode and status are editable, only the first tab is usable and
    ''' GridThree is locked while entering.
    ''' </summary>
    Public Sub BeginAdd()
        FilterGroup.Enabled = True
        ModeCombo.Enabled = True
        StatusCombo.Enabled = True
        GridThree.Enabled = False
        CloseButton.Enabled = False
        CancelButton.Enabled = False
        RefreshButton.Enabled = True
        RemoveButton.Enabled = False
        AddButton.Enabled = True
        SaveButton.Enabled = True
        SecondTab.Enabled = False
        MainTabs.SelectedTab = FirstTab
        ' Index 0 requires RegionCombo to hold at least one item. An empty list throws here.
        RegionCombo.SelectedIndex = 0
        ModeCombo.Focus()
        _editMode = 1
    End Sub

    ''' <summary>
    ''' Edit state (_editMode 0): mode and status are locked, so ApplyChanges branches on whatever
    ''' they held when editing began, and the second tab is opened.
    ''' </summary>
    Public Sub BeginEdit()
        ModeCombo.Enabled = False
        StatusCombo.Enabled = False
        FilterGroup.Enabled = True
        GridThree.Enabled = False
        CloseButton.Enabled = False
        CancelButton.Enabled = False
        RefreshButton.Enabled = True
        RemoveButton.Enabled = False
        AddButton.Enabled = True
        SaveButton.Enabled = True
        SecondTab.Enabled = True
        MainTabs.SelectedTab = SecondTab
        ModeCombo.Focus()
        _editMode = 0
    End Sub

    ''' <summary>
    ''' Returns to the idle state (_editMode -1) by clearing every input and both grids. With
    ''' GridTwo empty, a later ApplyChanges would take the empty-grid paths.
    ''' </summary>
    Public Sub ResetForm()
        FilterGroup.Enabled = False
        GridThree.Enabled = True
        CloseButton.Enabled = True
        CancelButton.Enabled = False
        RefreshButton.Enabled = False
        RemoveButton.Enabled = False
        AddButton.Enabled = True
        SaveButton.Enabled = True
        CloseButton.Focus()
        SearchTextBox.Clear()
        TotalTextBox.Clear()
        AmountTextBox.Clear()
        NoteTextBox.Clear()
        SizeTextBox.Clear()
        _quantityBox.Clear()
        TitleTextBox.Clear()
        _referenceBox.Clear()
        NameTextBox.Clear()
        GridOne.Rows.Clear()
        GridTwo.Rows.Clear()
        RegionCombo.SelectedIndex = 0
        OptionalLabel.Visible = False
        OptionalTextBox.Visible = False
        EndLabel.Text = ""
        FilterLabel.Text = ""
        ' Under implicit conversion, the integer 0 is stored as the text "0".
        WarningLabel.Text = 0
        ' Refilled on each reset, so the period list reflects the current company data.
        FillComboBox(_periodCombo, "" & AppSettings.CompanyId & "")
        _editMode = -1
    End Sub

    ''' <summary>
    ''' Results are refreshed before the reset. ResetAfterSave has the same two steps.
    ''' </summary>
    Public Sub ResetAfterDelete()
        RefreshResults(AppSettings.DefaultFilter)
        ResetForm()
    End Sub

    Public Sub ResetAfterSave()
        RefreshResults(AppSettings.DefaultFilter)
        ResetForm()
    End Sub

    ''' <summary>
    ''' Resets inputs only. Unlike the after-delete and after-save variants, it does not refresh the
    ''' results.
    ''' </summary>
    Public Sub ResetDisplay()
        ResetForm()
    End Sub

    ''' <summary>
    ''' In the idle state (-1) the form closes without asking. Otherwise only a Yes answer closes
    ''' it, and any other answer leaves the entry open.
    ''' </summary>
    Public Sub ConfirmClose()
        If _editMode = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

End Class
