Partial Public Class ReportForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled from a cell of the focused summary row near the end of LoadRecordDetails, after the
    ''' grids are loaded.
    ''' </summary>
    Friend InfoBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Filled in LoadRecordDetails along with the other header fields, from a cell of the focused
    ''' summary row.
    ''' </summary>
    Friend DetailBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Copies the summary grid's focused row into the form. It rebuilds the item and detail grid
    ''' layouts, sets column visibility from the customer and asks the database for a mode. It then
    ''' loads the matching detail rows into _gridTable2, binds that table to MainGrid, and fills the
    ''' header controls and a second scalar lookup. The filter, sort and width options at the end
    ''' run on every call, even when nothing is loaded.
    ''' </summary>
    Public Sub LoadRecordDetails()

        ' Guard that leaves before any control is touched when the summary view reports a negative
        ' row count.
        If Me._summaryGridView.RowCount < 0 Then Exit Sub

        ' All loading depends on the summary view holding data rows. With none, only the grid
        ' options at the bottom are applied, and the values already shown stay in place.
        If Me._summaryGridView.DataRowCount > 0 Then
            ' Detail columns are removed before both builders run. The visibility and caption
            ' lines below look up columns by name, so they rely on the builders having just
            ' created them.
            Me.DetailGridView.Columns.Clear()
            Me.BuildPrimaryGrid()
            Me.BuildSecondaryGrid()

            ' First value for this label; it is overwritten from another cell of the same row
            ' further down, after the grids are loaded.
            Me._totalLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue("Registration No"))
            ' The customer text stored here is read twice: by the visibility switch right below,
            ' and by the inner switch of each mode branch, which picks the query and the row
            ' mapping.
            Me.FilterBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue("Customer"))
            ' Only the first matching Case runs. For "Harbor Works" the count, description, order
            ' quantity and amount columns are shown; for "Summit Holdings" the amount column and
            ' others are hidden. A customer matching no Case leaves visibility as the builders set
            ' it.
            Select Case Me.FilterBox.Text
                Case "Harbor Works"
                    Me.ItemsGridView.Columns("Count").Visible = True
                    Me.ItemsGridView.Columns("Description").Visible = True
                    Me.DetailGridView.Columns("OrderQty").Visible = True
                    Me.DetailGridView.Columns("Amount").Visible = True
                Case "Summit Holdings"
                    Me.ItemsGridView.Columns("").Visible = False
                    Me.ItemsGridView.Columns("").Visible = False
                    Me.ItemsGridView.Columns("").Visible = False
                    Me.DetailGridView.Columns("").Visible = False
                    Me.DetailGridView.Columns("Amount").Visible = False
                    Me.DetailGridView.Columns("").Visible = False
                Case "", "", ""
                    Me.ItemsGridView.Columns("").Visible = False
                    Me.ItemsGridView.Columns("").Visible = False
                    Me.DetailGridView.Columns("OrderQty").Visible = False
                    Me.DetailGridView.Columns("Amount").Visible = False
            End Select

            ' The focused row's Id is appended to the command text, so the scalar result below
            ' belongs to this record.
            Me._commandText = "" & Me._summaryGridView.GetFocusedRowCellValue("Id")
            ' The scalar query's value becomes the ModeCombo text, which then selects the loading
            ' branch. A mode matching no Case skips all grid loading, but the header fields below
            ' are still filled.
            Me.ModeCombo.Text = CStr(Me._queryRunner.sbExecuteScalar(Me._commandText))
            Select Case Me.ModeCombo.Text
                Case ""
                    ' The raw cell value goes to SelectedValue here, while the "Quotation" branch
                    ' converts it with CInt first. The end of the method reads
                    ' ItemCombo.SelectedValue back with CInt for the second lookup.
                    Me.ItemCombo.SelectedValue = Me._summaryGridView.GetFocusedRowCellValue("")
                    Me.NameLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
                    Me.CaptionLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
                    Me.AddressBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
                    Me.RemarkLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
                    ' The inner switch, with two Cases, uses the customer text from FilterBox.
                    ' Each branch sets captions, refills one DataSet and appends its rows to
                    ' _gridTable2.
                    Select Case Me.FilterBox.Text
                        Case ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            ' Clearing first keeps rows from a previous call out of the DataSet
                            ' before it is filled again.
                            Me._statementData.Clear()
                            ' Detail columns are cleared and rebuilt again here, after the caption
                            ' assignments above.
                            Me.DetailGridView.Columns.Clear()
                            Me.BuildSecondaryGrid()
                            Me._commandText = "" & Me._summaryGridView.GetFocusedRowCellValue("") & ""
                            Dim rowIndex As Integer = 0
                            ' Fills _statementData from the command, and only its first table is
                            ' read below. With zero rows the loop body never runs, and MainGrid is
                            ' not rebound by this branch.
                            Me._queryRunner.sbLoadCustomerSearchData(Me._commandText, Me._statementData)
                            ' Rows are appended to _gridTable2, and nothing in this method clears
                            ' that table, so the loop adds to whatever earlier calls left in it.
                            For rowIndex = 0 To Me._statementData.Tables(0).Rows.Count - 1
                                ' NewRow gives a detached row with the table's schema. Positions
                                ' not assigned below (9, 12, 17 and 18 here) keep the column's
                                ' default value. Indexes reach 19, so the table needs at least 20
                                ' columns.
                                Dim newRow As DataRow = Me._gridTable2.NewRow()
                                newRow(0) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(1) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(2) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(3) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                ' In this branch position 7 gets the fixed value 25; the other
                                ' branches take it from a query column.
                                newRow(7) = 25
                                newRow(8) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(10) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(11) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(13) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(4) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(5) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(6) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(19) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(14) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(15) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(16) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                ' The row joins the table only on Add. MainGrid.DataSource is then
                                ' reassigned on every pass, and ends bound to the same table.
                                Me._gridTable2.Rows.Add(newRow)
                                Me.MainGrid.DataSource = Me._gridTable2
                            Next
                        ' Same steps as the branch above for this customer: set captions, clear
                        ' _statementData, rebuild detail columns, then query and append.
                        Case "Summit Holdings"
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me._statementData.Clear()
                            Me.DetailGridView.Columns.Clear()
                            Me.BuildSecondaryGrid()
                            Me._commandText = "" & Me._summaryGridView.GetFocusedRowCellValue("") & ""
                            Dim rowIndex As Integer = 0
                            Me._queryRunner.sbLoadCustomerSearchData(Me._commandText, Me._statementData)
                            ' Same pattern as the previous loop, with different mapping. Position
                            ' 7 takes the source Id, position 15 the source registration number,
                            ' and positions 4, 5 and 6 are not filled here.
                            For rowIndex = 0 To Me._statementData.Tables(0).Rows.Count - 1
                                Dim newRow As DataRow = Me._gridTable2.NewRow()
                                newRow(0) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(1) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(2) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(3) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(7) = Me._statementData.Tables(0).Rows(rowIndex)("Id")
                                newRow(8) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(10) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(11) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(13) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(19) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(14) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                newRow(15) = Me._statementData.Tables(0).Rows(rowIndex)("Registration No")
                                newRow(16) = Me._statementData.Tables(0).Rows(rowIndex)("")
                                Me._gridTable2.Rows.Add(newRow)
                                Me.MainGrid.DataSource = Me._gridTable2
                            Next
                    End Select

                ' Quotation mode fills the same header controls, then the customer text selects a
                ' loader. Each loader rebuilds the detail columns and appends rows to _gridTable2.
                Case "Quotation"
                    ' CInt here throws if the cell holds a value that cannot be converted to an
                    ' integer, which stops the rest of the method.
                    Me.ItemCombo.SelectedValue = CInt(Me._summaryGridView.GetFocusedRowCellValue(""))
                    Me.NameLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
                    Me.CaptionLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
                    Me.AddressBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
                    Me.RemarkLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
                    ' Same customer-driven selection as in the first mode branch, here with four
                    ' Cases; only the first matching one runs.
                    Select Case Me.FilterBox.Text
                        Case ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            ' _customerData is cleared before the query, so only this record's
                            ' ticket lines are mapped.
                            Me._customerData.Clear()
                            Me.DetailGridView.Columns.Clear()
                            Me.BuildSecondaryGrid()
                            Dim Counter As Integer = 0
                            ' Selects ticket lines for the focused vehicle registration, joined to
                            ' the assortment list where MaterialCode equals Packaging and the
                            ' integer value of Quantity equals Count. Single quotes in the
                            ' registration are doubled before it goes inside the quoted literal,
                            ' so AB'12 is sent as 'AB''12' and stays one string.
                            Me._commandText = "SELECT Quantity ,ItemCode ,Count ,CountMeassure ,DeliveryMeassure ,Amount" &
                                    ",tblAssortmentList.Description  ,tblAssortmentList.Length ," &
                                    "tblAssortmentList.width ,tblAssortmentList.Total ,TicketNo,MaterialCode,Department  FROM    tstTicket" &
                                     " JOIN tblAssortmentList  ON tstTicket.MaterialCode =tblAssortmentList.Packaging" &
                                     " AND CAST(tstTicket.Quantity AS INT)  =tblAssortmentList.Count" &
                                    " WHERE VehicleRegistration  ='" & Convert.ToString(Me._summaryGridView.GetFocusedRowCellValue("Registration No")).Replace("'", "''") & "' "
                            Me._queryRunner.sbLoadCustomerSearchData(Me._commandText, Me._customerData)
                            ' Maps the query's named columns to fixed grid positions: Quantity 0,
                            ' ItemCode 1, Count 2, CountMeassure 3, Department 4, TicketNo 5,
                            ' MaterialCode 6, DeliveryMeassure 7, Amount 8, Description 10, Length
                            ' 11, Total 13, width 19. Positions 9 and 12 keep their defaults.
                            For Counter = 0 To Me._customerData.Tables(0).Rows.Count - 1
                                Dim row As DataRow = Me._gridTable2.NewRow()
                                row(0) = Me._customerData.Tables(0).Rows(Counter)("Quantity")
                                row(1) = Me._customerData.Tables(0).Rows(Counter)("ItemCode")
                                row(2) = Me._customerData.Tables(0).Rows(Counter)("Count")
                                row(3) = Me._customerData.Tables(0).Rows(Counter)("CountMeassure")
                                row(7) = Me._customerData.Tables(0).Rows(Counter)("DeliveryMeassure")
                                row(8) = Me._customerData.Tables(0).Rows(Counter)("Amount")
                                row(10) = Me._customerData.Tables(0).Rows(Counter)("Description")
                                row(11) = Me._customerData.Tables(0).Rows(Counter)("Length")
                                row(13) = Me._customerData.Tables(0).Rows(Counter)("Total")
                                row(4) = Me._customerData.Tables(0).Rows(Counter)("Department")
                                row(5) = Me._customerData.Tables(0).Rows(Counter)("TicketNo")
                                row(6) = Me._customerData.Tables(0).Rows(Counter)("MaterialCode")
                                row(19) = Me._customerData.Tables(0).Rows(Counter)("width")
                                row(14) = Me._customerData.Tables(0).Rows(Counter)("")
                                row(15) = Me._customerData.Tables(0).Rows(Counter)("")
                                row(16) = Me._customerData.Tables(0).Rows(Counter)("")
                                Me._gridTable2.Rows.Add(row)
                                Me.MainGrid.DataSource = Me._gridTable2
                            Next
                        Case ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me._customerData.Clear()
                            Me.DetailGridView.Columns.Clear()
                            Me.BuildSecondaryGrid()
                            Dim Counter As Integer = 0
                            ' This branch and the next two fill _detailData2, clearing it before
                            ' each fill, while _customerData is also cleared just above.
                            Me._detailData2.Clear()
                            Me._commandText = "" & Me._summaryGridView.GetFocusedRowCellValue("") & ""
                            Me._queryRunner.sbLoadCustomerSearchData(Me._commandText, Me._detailData2)
                            ' Unlike the earlier loaders, this mapping fills positions 9 and 12.
                            ' It leaves 4, 5 and 6 at their defaults.
                            For Counter = 0 To Me._detailData2.Tables(0).Rows.Count - 1
                                Dim row As DataRow = Me._gridTable2.NewRow()
                                row(0) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(1) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(2) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(3) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(7) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(8) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(9) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(10) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(11) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(12) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(13) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(19) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(14) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(15) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(16) = Me._detailData2.Tables(0).Rows(Counter)("")
                                Me._gridTable2.Rows.Add(row)
                                Me.MainGrid.DataSource = Me._gridTable2
                            Next
                        Case ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me._customerData.Clear()
                            Me.DetailGridView.Columns.Clear()
                            Me.BuildSecondaryGrid()
                            Dim Counter As Integer = 0
                            Me._detailData2.Clear()
                            Me._commandText = "" & Me._summaryGridView.GetFocusedRowCellValue("") & ""
                            Me._queryRunner.sbLoadCustomerSearchData(Me._commandText, Me._detailData2)
                            For Counter = 0 To Me._detailData2.Tables(0).Rows.Count - 1
                                Dim row As DataRow = Me._gridTable2.NewRow()
                                row(0) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(1) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(2) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(3) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(7) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(8) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(9) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(10) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(11) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(12) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(13) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(19) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(14) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(15) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(16) = Me._detailData2.Tables(0).Rows(Counter)("")
                                Me._gridTable2.Rows.Add(row)
                                Me.MainGrid.DataSource = Me._gridTable2
                            Next
                        Case ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.ItemsGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me.DetailGridView.Columns("").Caption = ""
                            Me._customerData.Clear()
                            Me.DetailGridView.Columns.Clear()
                            Me.BuildSecondaryGrid()
                            Dim Counter As Integer = 0
                            Me._detailData2.Clear()
                            ' The command for this branch is built around the focused row's
                            ' registration number.
                            Me._commandText = "" & Me._summaryGridView.GetFocusedRowCellValue("Registration No") & ""
                            Me._queryRunner.sbLoadCustomerSearchData(Me._commandText, Me._detailData2)
                            For Counter = 0 To Me._detailData2.Tables(0).Rows.Count - 1
                                Dim row As DataRow = Me._gridTable2.NewRow()
                                row(0) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(1) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(2) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(3) = Me._detailData2.Tables(0).Rows(Counter)("")
                                ' Positions 7 and 19 read the DeliveryMeassure and width columns,
                                ' the same names the ticket query above returns.
                                row(7) = Me._detailData2.Tables(0).Rows(Counter)("DeliveryMeassure")
                                row(8) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(9) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(10) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(11) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(12) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(13) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(19) = Me._detailData2.Tables(0).Rows(Counter)("width")
                                row(14) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(15) = Me._detailData2.Tables(0).Rows(Counter)("")
                                row(16) = Me._detailData2.Tables(0).Rows(Counter)("")
                                Me._gridTable2.Rows.Add(row)
                                Me.MainGrid.DataSource = Me._gridTable2
                            Next
                    End Select
            End Select

            ' Runs after whichever mode branch was taken, or none, and before the header controls
            ' below are filled.
            Me.ApplyTypeRules()
            ' Replaces the registration number written to this label at the start of the method.
            Me._totalLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            ' CDate throws if the cell value cannot be converted to a date, which stops the rest
            ' of the header from loading.
            Me.EntryDatePicker.Value = CDate(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.KeyBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.DetailBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.ReferenceTextBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.CodeBox2.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.FromBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            ' The cell value is compared with a string literal. On a match the picker is disabled
            ' and keeps its previous text; otherwise it is enabled and set from the same cell.
            If Me._summaryGridView.GetFocusedRowCellValue("") = "" Then
                Me.DatePicker.Enabled = False
            Else
                Me.DatePicker.Enabled = True
                Me.DatePicker.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            End If
            Me.CategoryCombo.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.AmountTextBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.CodeBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.QuantityBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.TotalLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            ' Val reads a leading number and gives 0 for text without one. So NotesBox is reset
            ' for "0" or "abc", but not for "12abc", which gives 12.
            If Val(Me.QuantityBox.Text) = 0 Then
                Me.NotesBox.Text = ""
            End If
            Me.CountLabel.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            Me.InfoBox.Text = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            ' The key is kept in a field, so it is still available after this call returns.
            Me._currentKey = CStr(Me._summaryGridView.GetFocusedRowCellValue(""))
            ' Built from the item id chosen above, converted with CInt, and the quantity text as
            ' typed. A SelectedValue that cannot be converted to an integer throws here.
            Me._commandText = "" & CStr(CInt(Me.ItemCombo.SelectedValue)) & "" & Me.QuantityBox.Text & ""
            ' The scalar result of the item and quantity lookup is shown as text.
            Me.ResultLabel.Text = CStr(Me._queryRunner.sbExecuteScalar(Me._commandText))
        End If

        ' These options run whether or not a record was loaded, turning off user filtering and
        ' sorting on both grids.
        Me.ItemsGridView.OptionsCustomization.AllowFilter = False
        Me.ItemsGridView.OptionsCustomization.AllowSort = False
        Me.DetailGridView.OptionsCustomization.AllowFilter = False
        Me.DetailGridView.OptionsCustomization.AllowSort = False
        ' Auto width is off, so BestFitColumns sizes each detail column to its content instead of
        ' squeezing all columns into the grid width.
        Me.DetailGridView.OptionsView.ColumnAutoWidth = False
        Me.DetailGridView.BestFitColumns()

    End Sub

End Class
