Partial Public Class RecordEditorForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled from the focused MainGrid row near the end of ReloadRecords. Friend access lets the
    ''' form's other partial files and designer code reach it.
    ''' </summary>
    Friend InfoLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Also set from the focused MainGrid row in ReloadRecords, after NameBox and before
    ''' QuantityTextBox.
    ''' </summary>
    Friend ContactBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Copies the focused MainGrid record into the edit controls and rebuilds the detail rows in
    ''' SecondaryGrid. RefreshOnTextChanged, RefreshOnKeyUp and ValidateAndSave call it after
    ''' switching to EditPage. The order matters: grids are rebuilt before their columns are
    ''' touched, and the record type is read from the database before the branch that loads details.
    ''' </summary>
    Public Sub ReloadRecords()
        ' A negative handle means no data row is focused. The method then returns before anything,
        ' including the grid options at the end.
        If MainGrid.FocusedRowHandle < 0 Then Exit Sub

        ' With no rows, the controls keep their old values and only the grid options at the bottom
        ' are applied.
        If MainGrid.RowCount > 0 Then

            ' This runs before ActionCombo2 is reassigned further down, so the combo list is
            ' filled for the previously loaded type, not the one about to be read.
            Select Case ActionCombo2.Text
                Case ""
                    FillComboFromView(CategoryCombo, "" & AppSettings.CompanyId & "")

                Case ""
                    FillComboFromView(CategoryCombo, "" & AppSettings.CompanyId & "")
            End Select

            ' Columns are cleared and both grids rebuilt first, so the lookups by column name
            ' below run against the freshly built column sets.
            DetailGrid.Columns.Clear()
            BuildPrimaryGrid()
            BuildSecondaryGrid()
            StatusLabel.Text = MainGrid.GetFocusedRowCellValue("")
            ' ActionCombo drives two things: which columns are visible here, and which query and
            ' column mapping fill the detail rows later.
            ActionCombo.Text = MainGrid.GetFocusedRowCellValue("")

            ' A type that matches no case keeps the visibility that BuildPrimaryGrid and
            ' BuildSecondaryGrid left.
            Select Case ActionCombo.Text
                Case ""
                    ListGridView.Columns("").Visible = True
                    ListGridView.Columns("").Visible = True
                    DetailGrid.Columns("").Visible = True
                    DetailGrid.Columns("").Visible = True
                Case ""
                    ListGridView.Columns("").Visible = False
                    ListGridView.Columns("").Visible = False
                    ListGridView.Columns("").Visible = False
                    DetailGrid.Columns("").Visible = False
                    DetailGrid.Columns("").Visible = False
                    DetailGrid.Columns("").Visible = False
                Case "", ""
                    ListGridView.Columns("").Visible = False
                    ListGridView.Columns("").Visible = False
                    DetailGrid.Columns("").Visible = False
                    DetailGrid.Columns("").Visible = False
            End Select

            ' The focused row's key is appended to the query, and the single scalar result becomes
            ' ActionCombo2's text. That value then chooses between the two groups of four types
            ' below.
            _sqlText = "" & MainGrid.GetFocusedRowCellValue("")
            ActionCombo2.Text = _dataGateway.ExecuteScalar(_sqlText)

            ' A type outside both groups skips the header fields and the detail load, and
            ' continues at ApplyModeSelection.
            Select Case ActionCombo2.Text
                Case "", "", "", ""
                    ' The header fields come straight from the focused row, so they match MainGrid
                    ' even when the detail query returns nothing.
                    CategoryCombo.SelectedValue = MainGrid.GetFocusedRowCellValue("")
                    _categoryLabel.Text = MainGrid.GetFocusedRowCellValue("")
                    UnitLabel.Text = MainGrid.GetFocusedRowCellValue("")
                    ReferenceBox.Text = MainGrid.GetFocusedRowCellValue("")
                    _sourceLabel.Text = MainGrid.GetFocusedRowCellValue("")

                    Select Case ActionCombo.Text
                        Case ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            ' _resultSet is emptied before FillDataSet, and the loop then walks
                            ' every row of its first table.
                            _resultSet.Clear()
                            DetailGrid.Columns.Clear()
                            BuildSecondaryGrid()
                            _sqlText = "" & MainGrid.GetFocusedRowCellValue("") & ""
                            Dim i As Integer = 0
                            _dataGateway.FillDataSet(_sqlText, _resultSet)
                            ' Each query row becomes one new _gridTable row. Values are placed by
                            ' position, so _gridTable needs at least 20 columns because index 19
                            ' is written. Positions not assigned here, 9, 12, 17 and 18, keep the
                            ' new row's defaults.
                            For i = 0 To _resultSet.Tables(0).Rows.Count - 1
                                Dim dr As DataRow
                                dr = _gridTable.NewRow
                                dr(0) = _resultSet.Tables(0).Rows(i)("")
                                dr(1) = _resultSet.Tables(0).Rows(i)("")
                                dr(2) = _resultSet.Tables(0).Rows(i)("")
                                dr(3) = _resultSet.Tables(0).Rows(i)("")
                                ' Only this type stores a fixed 25 in position 7 instead of
                                ' reading it from the query.
                                dr(7) = 25
                                dr(8) = _resultSet.Tables(0).Rows(i)("")
                                dr(10) = _resultSet.Tables(0).Rows(i)("")
                                dr(11) = _resultSet.Tables(0).Rows(i)("")
                                dr(13) = _resultSet.Tables(0).Rows(i)("")
                                dr(4) = _resultSet.Tables(0).Rows(i)("")
                                dr(5) = _resultSet.Tables(0).Rows(i)("")
                                dr(6) = _resultSet.Tables(0).Rows(i)("")
                                dr(19) = _resultSet.Tables(0).Rows(i)("")
                                dr(14) = _resultSet.Tables(0).Rows(i)("")
                                dr(15) = _resultSet.Tables(0).Rows(i)("")
                                dr(16) = _resultSet.Tables(0).Rows(i)("")
                                _gridTable.Rows.Add(dr)
                                ' DataSource is set inside the loop, so an empty result leaves
                                ' SecondaryGrid bound to whatever it had before.
                                SecondaryGrid.DataSource = _gridTable
                            Next

                        ' This type differs from the first in its mapping: positions 7 and 9 come
                        ' from the query, while positions 4 to 6 stay unset.
                        Case ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            _resultSet.Clear()
                            DetailGrid.Columns.Clear()
                            BuildSecondaryGrid()
                            _sqlText = "" & MainGrid.GetFocusedRowCellValue("") & ""
                            Dim i As Integer = 0
                            _dataGateway.FillDataSet(_sqlText, _resultSet)
                            ' Same row-by-row copy as above. Here positions 0 to 3, 7 to 11, 13
                            ' and 14 to 16 plus 19 are filled, for 14 values per row.
                            For i = 0 To _resultSet.Tables(0).Rows.Count - 1
                                Dim dr As DataRow
                                dr = _gridTable.NewRow
                                dr(0) = _resultSet.Tables(0).Rows(i)("")
                                dr(1) = _resultSet.Tables(0).Rows(i)("")
                                dr(2) = _resultSet.Tables(0).Rows(i)("")
                                dr(3) = _resultSet.Tables(0).Rows(i)("")
                                dr(7) = _resultSet.Tables(0).Rows(i)("")
                                dr(8) = _resultSet.Tables(0).Rows(i)("")
                                dr(9) = _resultSet.Tables(0).Rows(i)("")
                                dr(10) = _resultSet.Tables(0).Rows(i)("")
                                dr(11) = _resultSet.Tables(0).Rows(i)("")
                                dr(13) = _resultSet.Tables(0).Rows(i)("")
                                dr(19) = _resultSet.Tables(0).Rows(i)("")
                                dr(14) = _resultSet.Tables(0).Rows(i)("")
                                dr(15) = _resultSet.Tables(0).Rows(i)("")
                                dr(16) = _resultSet.Tables(0).Rows(i)("")
                                _gridTable.Rows.Add(dr)
                                SecondaryGrid.DataSource = _gridTable
                            Next

                        ' This mapping fills 14 positions and leaves 9, 12, 14 and 16 empty.
                        ' Unlike the other branches, no text follows the row key in the query.
                        Case ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            _resultSet.Clear()
                            DetailGrid.Columns.Clear()
                            BuildSecondaryGrid()
                            _sqlText = "" & MainGrid.GetFocusedRowCellValue("")
                            Dim i As Integer = 0
                            _dataGateway.FillDataSet(_sqlText, _resultSet)
                            ' With zero query rows the loop body never runs. _gridTable is
                            ' unchanged and SecondaryGrid keeps its current source.
                            For i = 0 To _resultSet.Tables(0).Rows.Count - 1
                                Dim dr As DataRow
                                dr = _gridTable.NewRow
                                dr(0) = _resultSet.Tables(0).Rows(i)("")
                                dr(1) = _resultSet.Tables(0).Rows(i)("")
                                dr(2) = _resultSet.Tables(0).Rows(i)("")
                                dr(3) = _resultSet.Tables(0).Rows(i)("")
                                dr(7) = _resultSet.Tables(0).Rows(i)("")
                                dr(8) = _resultSet.Tables(0).Rows(i)("")
                                dr(10) = _resultSet.Tables(0).Rows(i)("")
                                dr(11) = _resultSet.Tables(0).Rows(i)("")
                                dr(13) = _resultSet.Tables(0).Rows(i)("")
                                dr(4) = _resultSet.Tables(0).Rows(i)("")
                                dr(5) = _resultSet.Tables(0).Rows(i)("")
                                dr(6) = _resultSet.Tables(0).Rows(i)("")
                                dr(19) = _resultSet.Tables(0).Rows(i)("")
                                dr(15) = _resultSet.Tables(0).Rows(i)("")
                                _gridTable.Rows.Add(dr)
                                SecondaryGrid.DataSource = _gridTable
                            Next
                    End Select

                ' The second group copies the same five header fields from the focused row. Its
                ' detail loads use _loadedPages or _invoiceSet instead of _resultSet.
                Case "", "", "", ""
                    CategoryCombo.SelectedValue = MainGrid.GetFocusedRowCellValue("")
                    _categoryLabel.Text = MainGrid.GetFocusedRowCellValue("")
                    UnitLabel.Text = MainGrid.GetFocusedRowCellValue("")
                    ReferenceBox.Text = MainGrid.GetFocusedRowCellValue("")
                    _sourceLabel.Text = MainGrid.GetFocusedRowCellValue("")

                    Select Case ActionCombo.Text
                        Case ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            ' This branch fills _loadedPages, which is emptied first, and maps the
                            ' same 16 positions as the first type of the first group. It reads
                            ' position 7 from the query rather than using the fixed value.
                            _loadedPages.Clear()
                            DetailGrid.Columns.Clear()
                            BuildSecondaryGrid()
                            Dim i As Integer = 0
                            _sqlText = "" & MainGrid.GetFocusedRowCellValue("") & ""
                            _dataGateway.FillDataSet(_sqlText, _loadedPages)
                            ' Rows are read by position 0 of the Tables collection, so the query's
                            ' first result table is the one copied.
                            For i = 0 To _loadedPages.Tables(0).Rows.Count - 1
                                Dim dr As DataRow
                                dr = _gridTable.NewRow
                                dr(0) = _loadedPages.Tables(0).Rows(i)("")
                                dr(1) = _loadedPages.Tables(0).Rows(i)("")
                                dr(2) = _loadedPages.Tables(0).Rows(i)("")
                                dr(3) = _loadedPages.Tables(0).Rows(i)("")
                                dr(7) = _loadedPages.Tables(0).Rows(i)("")
                                dr(8) = _loadedPages.Tables(0).Rows(i)("")
                                dr(10) = _loadedPages.Tables(0).Rows(i)("")
                                dr(11) = _loadedPages.Tables(0).Rows(i)("")
                                dr(13) = _loadedPages.Tables(0).Rows(i)("")
                                dr(4) = _loadedPages.Tables(0).Rows(i)("")
                                dr(5) = _loadedPages.Tables(0).Rows(i)("")
                                dr(6) = _loadedPages.Tables(0).Rows(i)("")
                                dr(19) = _loadedPages.Tables(0).Rows(i)("")
                                dr(14) = _loadedPages.Tables(0).Rows(i)("")
                                dr(15) = _loadedPages.Tables(0).Rows(i)("")
                                dr(16) = _loadedPages.Tables(0).Rows(i)("")
                                _gridTable.Rows.Add(dr)
                                SecondaryGrid.DataSource = _gridTable
                            Next

                        ' These two types fill _invoiceSet, cleared just before the query. They
                        ' are the only branches that also write position 12, giving 15 values per
                        ' row.
                        Case ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            _loadedPages.Clear()
                            DetailGrid.Columns.Clear()
                            BuildSecondaryGrid()
                            Dim i As Integer = 0
                            ' _invoiceSet is emptied before the fill, so its first table holds
                            ' only this record's rows when the loop reads it.
                            _invoiceSet.Clear()
                            _sqlText = "" & MainGrid.GetFocusedRowCellValue("") & ""
                            _dataGateway.FillDataSet(_sqlText, _invoiceSet)
                            ' For example, a query returning 3 rows adds 3 rows to _gridTable,
                            ' each with positions 0 to 16 except 4 to 6, plus 19.
                            For i = 0 To _invoiceSet.Tables(0).Rows.Count - 1
                                Dim dr As DataRow
                                dr = _gridTable.NewRow
                                dr(0) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(1) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(2) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(3) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(7) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(8) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(9) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(10) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(11) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(12) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(13) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(19) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(14) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(15) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(16) = _invoiceSet.Tables(0).Rows(i)("")
                                _gridTable.Rows.Add(dr)
                                SecondaryGrid.DataSource = _gridTable
                            Next

                        ' Its column mapping is the same as the branch above, so the two types
                        ' differ only in their captions and query text.
                        Case ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            ListGridView.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            DetailGrid.Columns("").Caption = ""
                            _loadedPages.Clear()
                            DetailGrid.Columns.Clear()
                            BuildSecondaryGrid()
                            Dim i As Integer = 0
                            _invoiceSet.Clear()
                            _sqlText = "" & MainGrid.GetFocusedRowCellValue("") & ""
                            _dataGateway.FillDataSet(_sqlText, _invoiceSet)
                            For i = 0 To _invoiceSet.Tables(0).Rows.Count - 1
                                ' Declared and created on one line here. The behaviour matches the
                                ' separate Dim and NewRow in the other branches.
                                Dim dr As DataRow = _gridTable.NewRow
                                dr(0) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(1) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(2) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(3) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(7) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(8) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(9) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(10) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(11) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(12) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(13) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(19) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(14) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(15) = _invoiceSet.Tables(0).Rows(i)("")
                                dr(16) = _invoiceSet.Tables(0).Rows(i)("")
                                _gridTable.Rows.Add(dr)
                                SecondaryGrid.DataSource = _gridTable
                            Next
                    End Select
            End Select

            ' This runs for every type, after the detail rows are in place, and before the
            ' remaining fields are copied from the focused row.
            ApplyModeSelection()
            ' StatusLabel is set again from the focused row after the type-specific work. The
            ' print and export handlers later compare the focused row against it.
            StatusLabel.Text = MainGrid.GetFocusedRowCellValue("")
            _datePicker.Value = MainGrid.GetFocusedRowCellValue("")
            CodeTextBox.Text = MainGrid.GetFocusedRowCellValue("")
            NotesBox.Text = MainGrid.GetFocusedRowCellValue("")
            EmailBox.Text = MainGrid.GetFocusedRowCellValue("")
            SortCombo.Text = MainGrid.GetFocusedRowCellValue("")
            ContactBox.Text = MainGrid.GetFocusedRowCellValue("")
            NameBox.Text = MainGrid.GetFocusedRowCellValue("")
            QuantityTextBox.Text = MainGrid.GetFocusedRowCellValue("")
            AmountLabel.Text = MainGrid.GetFocusedRowCellValue("")
            ' Val reads leading digits and gives 0 for blank or non-numeric text. For example,
            ' "abc" and "" both clear DescriptionBox, while "12x" reads as 12 and keeps it.
            If Val(QuantityTextBox.Text) = 0 Then
                DescriptionBox.Text = ""
            End If
            InfoLabel.Text = MainGrid.GetFocusedRowCellValue("")
            AddressBox.Text = MainGrid.GetFocusedRowCellValue("")
            ' _currentValue keeps a copy of this cell from the focused row for code outside this
            ' method.
            _currentValue = MainGrid.GetFocusedRowCellValue("")
            ' Val turns the selected category into a number before it is joined into the query,
            ' and every single quote in the quantity is doubled. For example, O'Neil becomes
            ' O''Neil.
            _sqlText = "" & Val(CategoryCombo.SelectedValue) & "" & Replace(QuantityTextBox.Text, "'", "''") & ""
            ' The scalar from this lookup, built from the category and quantity, becomes the
            ' region label's text.
            _regionLabel.Text = _dataGateway.ExecuteScalar(_sqlText)

        End If

        ' These options run whenever a row handle is focused, even when RowCount is 0. Filtering
        ' and sorting stay off in both editable grids after every reload.
        ListGridView.OptionsCustomization.AllowFilter = False
        ListGridView.OptionsCustomization.AllowSort = False
        DetailGrid.OptionsCustomization.AllowFilter = False
        DetailGrid.OptionsCustomization.AllowSort = False
        DetailGrid.OptionsView.ShowGroupPanel = False
        ' Best-fit runs after the detail columns were rebuilt and filled, so widths follow the
        ' newly loaded values.
        DetailGrid.BestFitColumns()
        ' ApplyGridStyle comes last, after the option changes and column sizing, so it is the
        ' final setting applied to DetailGrid.
        AppSettings.ApplyGridStyle(DetailGrid, "")
    End Sub

End Class
