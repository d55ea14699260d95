Partial Public Class ReportForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The data set is created once with the form and then reused. RefreshButtonClick clears it
    ''' before each fill, so a search never shows rows left over from the previous one.
    ''' </summary>
    Private _cacheDataSet As DataSet = CreateDataSet()

    ''' <summary>
    ''' The SearchBox text narrows the refresh query, SelectAllCheck drives the tick column of
    ''' ResultGrid2, and OptionCombo is filled when the form loads.
    ''' </summary>
    Friend SearchBox As System.Windows.Forms.TextBox
    Friend SelectAllCheck As System.Windows.Forms.CheckBox
    Friend OptionCombo As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Load sets the report dates from AppSettings and fills the combos before it picks index 0.
    ''' Setting SelectedIndex to 0 on a combo with no items throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Gán giá trị mặc định cho các control
        _queryFilter = CStr(AppSettings.UserDataSet.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
        ' _reportDate keeps the current date as text, while the pickers below take it as a date
        ' value.
        _reportDate = CStr(AppSettings.CurrentDate)
        EndDatePicker.Value = AppSettings.CurrentDate
        StartDatePicker.Value = AppSettings.StartDate
        ' gán giá trị cho các combo box
        FilterCombo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ' With ListItems as the source, suggestions come only from the combo's own items, so they
        ' appear once BindComboData on the next line has filled it.
        FilterCombo.AutoCompleteSource = AutoCompleteSource.ListItems
        BindComboData(FilterCombo, "")
        FillComboValues(OptionCombo, "")
        ' FilterCombo2 is not filled here, so it must already hold at least one item for index 0
        ' to be set.
        FilterCombo2.SelectedIndex = 0
        OptionCombo.SelectedIndex = 0

        ' Columns are set up last, after every combo has a selection.
        InitializeColumns()

    End Sub


    ''' <summary>
    ''' Clicks and key presses on the source grid both call UpdateFieldVisibility, so mouse use and
    ''' keyboard use leave the fields in the same state.
    ''' </summary>
    Private Sub SourceGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        UpdateFieldVisibility()
    End Sub



    Private Sub SourceGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        UpdateFieldVisibility()
    End Sub


    ''' <summary>
    ''' The detail grid pairs its click and key handlers the same way, but they call
    ''' UpdateFilterVisibility.
    ''' </summary>
    Private Sub DetailGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        UpdateFilterVisibility()
    End Sub


    Private Sub DetailGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        UpdateFilterVisibility()
    End Sub

    ''' <summary>
    ''' The Right arrow moves focus from the filter combo to the detail grid. Together with
    ''' DetailGridNavigate, this lets the user move between the three controls with arrow keys.
    ''' </summary>
    Private Sub FilterComboKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Right Then
            DetailGrid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Left always returns focus to ResultGrid. Right moves to FilterCombo only when the current
    ''' row's Loại Tuyến cell equals the tested value.
    ''' </summary>
    Private Sub DetailGridNavigate(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Left
                ResultGrid.Focus()
            Case Keys.Right
                If DetailGrid.CurrentRow.Cells("Loại Tuyến").Value = "" Then
                    FilterCombo.Focus()
                End If
        End Select

    End Sub




    ''' <summary>
    ''' Builds one of three command texts from the filter and search box, fills _cacheDataSet, and
    ''' copies four columns of its first table into ResultGrid2 row by row.
    ''' </summary>
    Private Sub RefreshButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        _cacheDataSet.Clear()
        ResultGrid2.Rows.Clear()


        ' When no filter is chosen, the fixed command is used with neither the filter value nor
        ' the search text.
        If FilterCombo.SelectedIndex = -1 Then
            _commandText = "Go"
        Else
            If Trim(SearchBox.Text) = "" Then
                _commandText = "Go" & FilterCombo.SelectedValue & "Ghi Chú"
            Else
                ' Single quotes in the search text are doubled so the text stays inside its quoted
                ' literal. For example, a'b is sent as a''b.
                _commandText = "GoPngoT" & FilterCombo.SelectedValue & "Go" & Replace(Trim(SearchBox.Text), "'", "''") & "Ghi Chú"
            End If
        End If

        _dataAccess.FillDataSet(_commandText, _cacheDataSet)
        ' ResultGrid2 was emptied above, so each Rows.Add creates the row whose index is intloop,
        ' and its cells are then set by column name.
        For intloop As Integer = 0 To _cacheDataSet.Tables(0).Rows.Count - 1
            ResultGrid2.Rows.Add()
            ResultGrid2.Rows(intloop).Cells("Trả nợ").Value = _cacheDataSet.Tables(0).Rows(intloop)("Trả nợ")
            ResultGrid2.Rows(intloop).Cells("Tên Phương Tiện").Value = _cacheDataSet.Tables(0).Rows(intloop)("Tên Phương Tiện") ' doc ket qua da bo vao dataset
            ResultGrid2.Rows(intloop).Cells("Ngày bán").Value = _cacheDataSet.Tables(0).Rows(intloop)("Ngày bán")
            ResultGrid2.Rows(intloop).Cells("NgàyTT").Value = _cacheDataSet.Tables(0).Rows(intloop)("NgàyTT")
        Next

        ' An empty result returns here, before the column and cell selection below, so Rows(0) is
        ' read only when at least one row exists.
        If ResultGrid2.Rows.Count = 0 Then
            MsgBox("Không tìm được data theo yêu cầu", vbInformation)
            FilterCombo.Focus()
            Exit Sub
        End If

        ' The Tên Phương Tiện column is shown only for filter value 5 and is hidden for every
        ' other value.
        If FilterCombo.SelectedValue = 5 Then
            ResultGrid2.Columns("Tên Phương Tiện").Visible = True
        Else
            ResultGrid2.Columns("Tên Phương Tiện").Visible = False
        End If
        ResultGrid2.Focus()
        ResultGrid2.Rows(0).Cells("Tên Phương Tiện").Selected = True

    End Sub

    ''' <summary>
    ''' Sets the tichokhiin cell of every ResultGrid2 row to the box's new state, so ticking and
    ''' unticking act on all rows at once.
    ''' </summary>
    Private Sub SelectAllCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If SelectAllCheck.Checked Then
            Dim rowLoop As Integer

            For rowLoop = 0 To ResultGrid2.Rows.Count - 1
                ResultGrid2.Rows(rowLoop).Cells("tichokhiin").Value = True
            Next rowLoop
        Else
            Dim rowLoop As Integer

            For rowLoop = 0 To ResultGrid2.Rows.Count - 1
                ResultGrid2.Rows(rowLoop).Cells("tichokhiin").Value = False
            Next rowLoop
        End If
    End Sub

    ''' <summary>
    ''' Chooses the report from the Loại Sao Kê cell of ResultGrid's current row and, for most
    ''' kinds, from a cell of DetailGrid's current row. Values that match no case do nothing.
    ''' </summary>
    Private Sub OpenSelectedReport(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case ResultGrid.CurrentRow.Cells("Loại Sao Kê").Value
            Case "Lương"
                Select Case DetailGrid.CurrentRow.Cells("Loại Tuyến").Value
                    Case "Hạ Long"
                        ' MdiParent is set before Show so that the default ListingForm instance
                        ' opens inside SessionInfo.
                        My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.ListingForm.Show()
                    Case ""
                        ' SaveAndOpenReport writes the ticked statements to a text file and then
                        ' asks how to print it.
                        SaveAndOpenReport()
                End Select
            Case "Thu"
                Select Case DetailGrid.CurrentRow.Cells("Loại Tuyến").Value
                    Case "Hạ Long"
                        PrintCrystalReport()
                    Case ""
                    Case ""
                    Case ""
                    Case ""
                        PrintCrystalReportFiltered("")
                End Select
            Case "Công Nợ"
                Select Case DetailGrid.CurrentRow.Cells("Loại Tuyến").Value
                    Case "Hạ Long"
                        PrintDetailReport()
                    Case ""
                        PrintSummaryReport(5, "")
                    Case ""
                        PrintSummaryReport(1, "")
                End Select
            Case "Chuyến Thầu"
                Select Case DetailGrid.CurrentRow.Cells("").Value
                    Case ""
                        PrintDetailReport()
                    Case ""
                        PrintTotalsReport(5)
                    Case ""
                        PrintTotalsReport(1)
                End Select
            Case ""
                ' This kind goes straight to GenerateReport without reading DetailGrid.
                GenerateReport()
            Case ""
                If DetailGrid.CurrentRow.Cells("").Value = "" Then
                    My.Forms.DetailForm.MdiParent = My.Forms.SessionInfo
                    My.Forms.DetailForm.Show()
                End If
        End Select
    End Sub

    Private Sub CloseButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
