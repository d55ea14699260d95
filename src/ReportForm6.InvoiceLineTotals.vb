' Recalculates invoice line amounts, a fixed charges row and the summary text boxes whenever cells
' are edited in the DevExpress grids of this form. The boolean _isCalculating is shared state: the
' three Changing handlers set it, and the matching CellValueChanged handlers do their work only
' while it is set, clearing it when they finish. A line edit updates the focused DataRow, sums all
' lines into TaxTextBox, DiscountTextBox and row 4 of DetailGridView2, and then calls
' RecalculateFirstTotals and RecalculateSecondTotals. The charges and payments handlers total
' their own grids and rebuild the same chain of summary boxes, each reading the boxes the other
' last wrote. Key handlers on the grids delete lines, rename column captions, clear cells and
' append rows, and the lookup handlers copy a chosen value into the focused line.
Partial Public Class ReportForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes derived values only for the focused line, which it reads through DetailGridView
    ''' rather than through the sender or e.RowHandle. The category chosen in CategoryLookUp decides
    ''' the rules. One category gets the full rate and threshold recalculation and grid-wide totals,
    ''' and every other category gets a per-row unit calculation followed by RecalculateRow.
    ''' </summary>
    Private Sub OnLinesCellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        ' A record index of -1 means no record is loaded, so there is no line to update.
        If _currentRecordIndex = -1 Then
            Exit Sub
        End If
        ' Proceeds only after a Changing handler has set the flag. A change raised without a
        ' preceding Changing event leaves the row untouched.
        If _isCalculating = False Then
            Exit Sub
        Else
            Try
                Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
                ' Negative handles belong to group rows or the new-item row, which have no DataRow
                ' to write into.
                If (DetailGridView.FocusedRowHandle < 0) Then Exit Sub
                Dim DR As DataRow = DetailGridView.GetFocusedDataRow
                Dim ColumnName As String = e.Column.FieldName

                ' Applies before the category branch, so these defaults are filled for every
                ' category.
                Select Case ColumnName
                    Case [Module].uq(Of String)(1290672888UI)
                        ' Val turns a non-numeric cell into 0, so the two copies hold the
                        ' NumberFormat text of 0 in that case.
                        DR([Module].up(Of String)(4133282889UI)) = Format(Val(DR([Module].ur(Of String)(3555938616UI))), AppSettings.NumberFormat)
                        DR([Module].us(Of String)(3514185265UI)) = Format(Val(DR([Module].ur(Of String)(3555938616UI))), AppSettings.NumberFormat)
                    Case [Module].uq(Of String)(1409542244UI), [Module].uq(Of String)(2832339761UI), [Module].us(Of String)(3794977626UI), [Module].up(Of String)(1178764455UI), [Module].us(Of String)(2682165728UI)
                        ' Fills the target cell only while it is still 0. A value the user has
                        ' already entered is not overwritten by the default copied from the other
                        ' column.
                        If Val(DetailGridView.GetFocusedRowCellValue([Module].uq(Of String)(2832339761UI))) = 0 Then
                            DR([Module].uq(Of String)(2832339761UI)) = Format(Val(DR([Module].up(Of String)(4133282889UI))), AppSettings.NumberFormat)
                        End If
                End Select

                ' Only this category value takes the rate, threshold and grid-wide total path.
                ' Every other value falls through to the Else branch at the bottom.
                If CategoryLookUp.GetColumnValue([Module].uq(Of String)(1569881799UI)) = [Module].uq(Of String)(987044350UI) Then
                    ' Copies the category's settings onto the line first, so the sums below and
                    ' the case branches use the current lookup row.
                    DR([Module].ut(Of String)(2581142542UI)) = Format(CategoryLookUp.GetColumnValue([Module].ur(Of String)(4061119106UI)), [Module].up(Of String)(2413454263UI))
                    DR([Module].ur(Of String)(2675437038UI)) = CategoryLookUp.GetColumnValue([Module].us(Of String)(997696010UI))
                    ' Only the first operand goes through Val. The other two are combined by
                    ' late-bound Object arithmetic, so an empty or non-numeric cell there raises
                    ' an exception, which the empty Catch swallows, leaving the remaining steps
                    ' undone.
                    DR([Module].uq(Of String)(2464649211UI)) = Val(DR([Module].ur(Of String)(1110213504UI))) + DR([Module].us(Of String)(1844354054UI)) - DR([Module].ut(Of String)(536615934UI))
                    DR([Module].uq(Of String)(1352401565UI)) = Val(DR([Module].us(Of String)(1158434312UI))) + DR([Module].ur(Of String)(3683195322UI)) - DR([Module].ut(Of String)(3718640659UI))

                    ColumnName = e.Column.FieldName
                    Select Case ColumnName
                        Case [Module].ut(Of String)(2241840010UI)
                            If DR IsNot Nothing Then
                                DR([Module].up(Of String)(4033162759UI)) = 0
                            End If
                        Case [Module].up(Of String)(622757464UI)
                            If DR IsNot Nothing Then
                                ' When the first cell reaches or passes the second, the third cell
                                ' is reset to 0. For example, 10 against a limit of 8 clears it,
                                ' while 5 against 8 leaves it as it is.
                                If DR([Module].ur(Of String)(4264729900UI)) >= Val(DR([Module].uq(Of String)(4150815199UI))) Then
                                    DR([Module].ur(Of String)(2124720427UI)) = 0
                                End If
                                If DR([Module].ut(Of String)(2581142542UI)) > 0 Then
                                    DR([Module].ur(Of String)(3056815694UI)) = Format(Val(DR([Module].us(Of String)(4042882431UI))) - Val(DR([Module].ur(Of String)(4264729900UI))), AppSettings.NumberFormat)
                                    DR([Module].uq(Of String)(2750182646UI)) = Format(Val(DR([Module].ut(Of String)(180626680UI))) - Val(CategoryLookUp.GetColumnValue([Module].us(Of String)(2133145321UI))), AppSettings.NumberFormat)
                                    DR([Module].ur(Of String)(2512456260UI)) = Val(DR([Module].us(Of String)(2138678184UI))) * CategoryLookUp.GetColumnValue([Module].ur(Of String)(1615393994UI))
                                    DR([Module].uq(Of String)(2464649211UI)) = Val(DR([Module].up(Of String)(595034885UI))) + Val(DR([Module].uq(Of String)(599621716UI))) - Val(DR([Module].ur(Of String)(3138835888UI)))
                                End If
                                DR([Module].ut(Of String)(2766883115UI)) = Format(Val(DR([Module].us(Of String)(4042882431UI))) - Val(DR([Module].us(Of String)(3195857710UI))), AppSettings.NumberFormat)
                                DR([Module].ut(Of String)(2766883115UI)) = Format(Val(DR([Module].up(Of String)(2125859086UI))) - Val(CategoryLookUp.GetColumnValue([Module].up(Of String)(4017616901UI))), AppSettings.NumberFormat)
                                ' When the difference is at or under the category threshold, both
                                ' derived amounts are forced to 0. For example, 12 − 10 = 2
                                ' against a threshold of 5 zeroes them, while 20 − 10 = 10 keeps
                                ' them.
                                If Val(DR([Module].us(Of String)(4042882431UI))) - Val(DR([Module].uq(Of String)(1137611100UI))) <= Val(CategoryLookUp.GetColumnValue([Module].ur(Of String)(260898432UI))) Then
                                    DR([Module].uq(Of String)(2750182646UI)) = 0
                                    DR([Module].ut(Of String)(2766883115UI)) = 0
                                End If
                                ' Multiplies by the lookup value without Val, so a non-numeric
                                ' lookup value throws and the rest of this case is skipped.
                                DR([Module].ut(Of String)(3351295796UI)) = Val(DR([Module].up(Of String)(2125859086UI))) * CategoryLookUp.GetColumnValue([Module].ur(Of String)(2793411500UI))
                                DR([Module].ut(Of String)(2499509375UI)) = Val(DR([Module].ur(Of String)(2675437038UI))) + Val(DR([Module].ut(Of String)(3351295796UI))) - Val(DR([Module].uq(Of String)(2657113009UI)))
                            End If
                        Case [Module].up(Of String)(4033162759UI)
                            If DR IsNot Nothing Then
                                ' The factor comes straight from the category row, so changing the
                                ' lookup and then editing this column re-prices the line.
                                DR([Module].ut(Of String)(161849874UI)) = Val(DR([Module].ur(Of String)(3056815694UI))) * CategoryLookUp.GetColumnValue([Module].up(Of String)(2695103331UI))
                                DR([Module].us(Of String)(2930753539UI)) = Val(DR([Module].up(Of String)(595034885UI))) + Val(DR([Module].ut(Of String)(161849874UI))) - Val(DR([Module].ut(Of String)(536615934UI)))
                            End If
                        Case [Module].us(Of String)(300723129UI)
                            If DR IsNot Nothing Then
                                DR([Module].up(Of String)(1763004883UI)) = Val(DR([Module].up(Of String)(2125859086UI))) * CategoryLookUp.GetColumnValue([Module].ut(Of String)(2846601738UI))
                                DR([Module].uq(Of String)(1352401565UI)) = Val(DR([Module].uq(Of String)(2277556694UI))) + Val(DR([Module].ut(Of String)(3351295796UI))) - Val(DR([Module].ut(Of String)(3718640659UI)))
                            End If
                        Case [Module].uq(Of String)(2464649211UI)
                            If DR IsNot Nothing Then
                                DR([Module].uq(Of String)(2464649211UI)) = Val(DR([Module].uq(Of String)(1052934176UI))) + Val(DR([Module].ut(Of String)(161849874UI))) - Val(DR([Module].us(Of String)(2817471658UI)))
                            End If
                        Case [Module].ur(Of String)(4204015233UI)
                            If DR IsNot Nothing Then
                                DR([Module].ut(Of String)(2499509375UI)) = Val(DR([Module].us(Of String)(1158434312UI))) + Val(DR([Module].ur(Of String)(3683195322UI))) - Val(DR([Module].ur(Of String)(2169565477UI)))
                            End If
                        Case [Module].uq(Of String)(755203313UI)
                            ' Passing the product through a format string and back through Val
                            ' means the subtracted amount has only the precision that format
                            ' keeps.
                            Dim formattedValue As String = Format(Val(DR([Module].ut(Of String)(2017350995UI))) * Val(CategoryLookUp.GetColumnValue([Module].us(Of String)(2385331087UI))), [Module].uq(Of String)(4285114660UI))
                            DR([Module].ur(Of String)(2169565477UI)) = Format(Val(DR([Module].ur(Of String)(2675437038UI))) - Val(formattedValue), AppSettings.NumberFormat)
                            DR([Module].up(Of String)(1050921746UI)) = Val(DR([Module].ut(Of String)(4178535448UI))) + Val(DR([Module].ur(Of String)(3683195322UI))) - Val(DR([Module].uq(Of String)(2657113009UI)))
                        Case [Module].up(Of String)(3639297670UI)
                            ' CDate throws on an empty or DBNull cell. The exception is caught
                            ' silently, so the day count is not written.
                            Dim dateValue As Date = CDate(DR([Module].ur(Of String)(857012821UI)))
                            Dim yearValue As Integer = dateValue.Year
                            Dim monthValue As Integer = dateValue.Month
                            ' Stores the length of the month of the entered date. For example, a
                            ' date in February 2024 gives 29, and one in April gives 30.
                            DR([Module].ut(Of String)(3508994038UI)) = Date.DaysInMonth(yearValue, monthValue)
                            DR([Module].uq(Of String)(755203313UI)) = DR([Module].ur(Of String)(1789108088UI))
                    End Select

                    ' Rebuilds the total from scratch over every grid row, so deleted or edited
                    ' lines are reflected. Row handles 0 to RowCount − 1 are taken as the
                    ' displayed rows in order.
                    TaxTextBox.Clear()
                    Dim chargeTotal As Double = 0
                    For i As Integer = 0 To DetailGridView.RowCount - 1
                        ' Only lines with a non-zero value here contribute. For example, rows with
                        ' 100 and 50 qualify and a row with 0 does not, so the box ends at 150.
                        If Val(DetailGridView.GetRowCellValue(i, [Module].ur(Of String)(4264729900UI))) <> 0 Then
                            TaxTextBox.Text = Val(TaxTextBox.Text) + Val(DetailGridView.GetRowCellValue(i, [Module].ur(Of String)(1110213504UI)))
                            ' The flag is set again before each write to the charges grid, so a
                            ' handler gated on it, such as OnChargesCellValueChanged, still sees
                            ' it set after an earlier write has cleared it.
                            _isCalculating = True
                            ' Row handle 4 is the fifth row of the charges grid. Every qualifying
                            ' line adds its amount, so the cell holds the running sum.
                            chargeTotal += Val(DetailGridView.GetRowCellValue(i, [Module].ut(Of String)(161849874UI))) - Val(DetailGridView.GetRowCellValue(i, [Module].uq(Of String)(243013648UI)))
                            ' If no line qualifies, this cell is never written and keeps its
                            ' previous value, even though TaxTextBox has been cleared.
                            DetailGridView2.SetRowCellValue(4, [Module].us(Of String)(2888829981UI), chargeTotal)
                        End If
                    Next

                    ' Same pattern as the loop above, but driven by a different condition column,
                    ' and the result goes to a different charges column.
                    DiscountTextBox.Clear()
                    chargeTotal = 0
                    For i As Integer = 0 To DetailGridView.RowCount - 1
                        If Val(DetailGridView.GetRowCellValue(i, [Module].us(Of String)(3195857710UI))) <> 0 Then
                            DiscountTextBox.Text = Val(DiscountTextBox.Text) + Val(DetailGridView.GetRowCellValue(i, [Module].up(Of String)(1178764455UI)))
                            _isCalculating = True
                            chargeTotal += Val(DetailGridView.GetRowCellValue(i, [Module].ut(Of String)(3351295796UI))) - Val(DetailGridView.GetRowCellValue(i, [Module].ur(Of String)(2169565477UI)))
                            DetailGridView2.SetRowCellValue(4, [Module].ut(Of String)(1390211575UI), chargeTotal)
                        End If
                    Next

                    ' Runs only after the text boxes and the charges row hold the new sums.
                    Call RecalculateFirstTotals()
                    Call RecalculateSecondTotals()
                Else
                    Select Case e.Column.FieldName
                        Case [Module].ur(Of String)(4085879505UI), [Module].ut(Of String)(2792633491UI), [Module].ut(Of String)(4111735898UI), [Module].ut(Of String)(3736969838UI)
                            ' The difference is formatted into text first, and the comparisons
                            ' below read it back through Val.
                            DR([Module].us(Of String)(1778104862UI)) = Format(Val(DR([Module].ur(Of String)(3555938616UI))) - Val(DR([Module].up(Of String)(2218380886UI))), [Module].uq(Of String)(1076176699UI))
                            ' UCase makes the match on the Satuan setting case-insensitive. The
                            ' result picks one of two unit formulas.
                            If UCase(AppSettings.Satuan) = [Module].up(Of String)(3393519186UI) Then
                                If Val(DR([Module].us(Of String)(1778104862UI))) > Val(DR([Module].up(Of String)(3465797090UI))) Then
                                    ' For example, (30 − 10) × 2 = 40 is written when the
                                    ' difference above exceeds the limit. Otherwise the else
                                    ' branch zeroes a different cell.
                                    DR([Module].us(Of String)(871236450UI)) = Format((Val(DR([Module].uq(Of String)(837360428UI))) - Val(DR([Module].ut(Of String)(3369624975UI)))) * Val(DR([Module].up(Of String)(3092605925UI))), [Module].ut(Of String)(289933544UI))
                                Else
                                    DR([Module].uq(Of String)(480752360UI)) = 0
                                End If
                            Else
                                If Val(DR([Module].up(Of String)(3849325217UI))) > Val(DR([Module].up(Of String)(3465797090UI))) Then
                                    DR([Module].ur(Of String)(1289593704UI)) = Format(Val(DR([Module].uq(Of String)(837360428UI))) * Val(DR([Module].uq(Of String)(718491072UI))), [Module].ur(Of String)(2593578110UI))
                                Else
                                    DR([Module].uq(Of String)(480752360UI)) = 0
                                End If
                            End If
                    End Select
                    ' Runs for every edit on this path, even when none of the listed columns
                    ' changed.
                    Call RecalculateRow(DR)
                End If
            Catch
            End Try
            ' Reached whether the work succeeded or threw, so the flag never stays set after this
            ' handler finishes.
            _isCalculating = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only when a data row is focused. Each key maps to one action: delete a line, leave the
    ''' grid, rename a column, clear cells or append a line.
    ''' </summary>
    Private Sub OnLinesKeyDown(sender As Object, e As KeyEventArgs)
        If DetailGridView.FocusedRowHandle >= 0 Then
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Delete
                    ' An id of 0 marks a line that exists only in the grid. A positive id marks a
                    ' line stored in the database, and a negative id matches neither branch, so
                    ' nothing happens.
                    Dim idValue As Double = Val(DetailGridView.GetFocusedRowCellValue([Module].uq(Of String)(794526651UI)))

                    If idValue = 0 Then
                        ' The prompt asks whether the user is sure about deleting. Any answer
                        ' except Yes cancels.
                        If MsgBox("Apakah anda yakin ingin menghapus..?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                            Exit Sub
                        End If
                        With DetailGridView
                            ' Only the grid row is removed. Nothing is written to the database on
                            ' this path.
                            .DeleteRow(DetailGridView.FocusedRowHandle)
                        End With

                    ElseIf idValue > 0 Then
                        If MsgBox("Data Sudah terhapus di Purchase Order, apakah anda tetap yakin ingin menghapus..?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                            Exit Sub
                        Else
                            ' Val forces the appended key to numeric text. For example, a cell
                            ' holding 42 appends "42", and a blank cell appends "0".
                            _sqlText = [Module].uq(Of String)(1673507524UI) & CStr(Val(DetailGridView.GetFocusedRowCellValue([Module].ut(Of String)(2176718025UI))))
                            ' The database row goes first, then the grid row, then SaveAllRecords
                            ' persists the remaining lines and ShowReadyState resets the form.
                            _command.ExecuteNonQuery(_sqlText)

                            With DetailGridView
                                .DeleteRow(DetailGridView.FocusedRowHandle)
                            End With
                            Call SaveAllRecords()
                            Call ShowReadyState()
                        End If
                    End If
                Case System.Windows.Forms.Keys.Escape
                    ' Escape moves keyboard focus out of the lines grid to the summary grid.
                    SummaryView.Focus()
                Case System.Windows.Forms.Keys.F3
                    ' InputBox returns an empty string on Cancel, which leaves the column's caption as
                    ' it is. The -1 positions let InputBox choose where the dialog
                    ' appears.
                    Dim newCaption As String = InputBox([Module].up(Of String)(4246882763UI), [Module].ur(Of String)(358995516UI), DetailGridView.FocusedColumn.FieldName, -1, -1)
                    If newCaption <> "" Then DetailGridView.FocusedColumn.Caption = newCaption
                Case System.Windows.Forms.Keys.Back
                    ' Each check clears its cell only when the column found by that name carries
                    ' the expected Name. If no column has the name, ColumnByName returns Nothing
                    ' and the .Name access throws, and this handler has no Catch.
                    If DetailGridView.Columns.ColumnByName([Module].us(Of String)(819992442UI)).Name = [Module].ur(Of String)(4212260951UI) Then
                        DetailGridView.SetFocusedRowCellValue([Module].us(Of String)(819992442UI), "")
                    End If
                    If DetailGridView.Columns.ColumnByName([Module].uq(Of String)(995793497UI)).Name = [Module].ur(Of String)(490628522UI) Then
                        ' DBNull.Value is used for these cells rather than an empty string, unlike
                        ' the first one.
                        DetailGridView.SetFocusedRowCellValue([Module].uq(Of String)(995793497UI), DBNull.Value)
                    End If
                    If DetailGridView.Columns.ColumnByName([Module].up(Of String)(4195304661UI)).Name = [Module].uq(Of String)(971311712UI) Then
                        DetailGridView.SetFocusedRowCellValue([Module].uq(Of String)(3890128240UI), DBNull.Value)
                    End If
                    If DetailGridView.Columns.ColumnByName([Module].uq(Of String)(2759777234UI)).Name = [Module].ur(Of String)(2565339755UI) Then
                        DetailGridView.SetFocusedRowCellValue([Module].ur(Of String)(1021813210UI), DBNull.Value)
                    End If
                Case System.Windows.Forms.Keys.Enter
                    ' Acts only when Enter is pressed on the last data row, which is where a new
                    ' line gets appended.
                    If DetailGridView.FocusedRowHandle = DetailGridView.DataRowCount - 1 Then
                        Dim categoryValue As Object = CategoryLookUp.GetColumnValue([Module].ut(Of String)(2198955285UI))
                        If categoryValue = [Module].ur(Of String)(3685521654UI) Then
                            If Val(DetailGridView.GetRowCellValue(DetailGridView.FocusedRowHandle, AppSettings.ValueColumn)) > 0 Then
                                Dim table As DataTable = CType(ResultGrid.DataSource, DataTable)
                                ' Assigns the same DataTable back as the data source, and only
                                ' when the value column is positive.
                                ResultGrid.DataSource = table
                            End If
                            ' Sends a key sequence to the active control after the check, whether
                            ' or not the source was reassigned.
                            SendKeys.Send([Module].us(Of String)(1811725772UI))
                        ElseIf categoryValue = [Module].uq(Of String)(1793330123UI) OrElse categoryValue = [Module].us(Of String)(1122739210UI) Then
                            ' The key column is checked as text when it matches this setting and
                            ' as a positive number otherwise. A blank or 0 key stops the defaults
                            ' being filled.
                            If AppSettings.KeyColumn = [Module].uq(Of String)(2683082688UI) Then
                                If Trim(CStr(DetailGridView.GetRowCellValue(DetailGridView.FocusedRowHandle, AppSettings.KeyColumn))) <> "" Then
                                    Dim table As DataTable = CType(ResultGrid.DataSource, DataTable)
                                    ' Fills the last table row with defaults taken from the first
                                    ' two rows of _dataSetGroups table 0, so that table needs at
                                    ' least two rows. The index table.Rows.Count − 1 is used as a
                                    ' grid row handle.
                                    DetailGridView.SetRowCellValue(table.Rows.Count - 1, [Module].ur(Of String)(847362038UI), _dataSetGroups.Tables(0).Rows(0)([Module].up(Of String)(3551836045UI)))
                                    DetailGridView.SetRowCellValue(table.Rows.Count - 1, [Module].us(Of String)(468846973UI), _dataSetGroups.Tables(0).Rows(1)([Module].up(Of String)(3551836045UI)))
                                    ResultGrid.DataSource = table
                                End If
                            Else
                                If Val(DetailGridView.GetRowCellValue(DetailGridView.FocusedRowHandle, AppSettings.KeyColumn)) > 0 Then
                                    Dim table As DataTable = CType(ResultGrid.DataSource, DataTable)
                                    DetailGridView.SetRowCellValue(table.Rows.Count - 1, [Module].ut(Of String)(2547962192UI), _dataSetGroups.Tables(0).Rows(0)([Module].us(Of String)(2333910034UI)))
                                    DetailGridView.SetRowCellValue(table.Rows.Count - 1, [Module].us(Of String)(468846973UI), _dataSetGroups.Tables(0).Rows(1)([Module].uq(Of String)(624298232UI)))
                                    ResultGrid.DataSource = table
                                End If
                            End If
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Totals the summary grid and refreshes the whole chain of summary boxes. It runs only while a
    ''' Changing handler has left the flag set, and it clears the flag at the end.
    ''' </summary>
    Private Sub OnPaymentsCellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        If _isCalculating Then
            Dim jml As Integer = SummaryView.RowCount - 1
            Dim Total As Double = 0
            Dim TotalOut As Double = 0
            For i As Integer = 0 To jml
                ' Rows whose text contains the marker are subtracted and all other rows are added.
                ' For example, 100 and then a marked 30 gives 70.
                If SummaryView.GetRowCellValue(i, [Module].us(Of String)(3141015747UI)).ToString().Contains([Module].us(Of String)(3759883301UI)) Then
                    Total -= Val(SummaryView.GetRowCellValue(i, [Module].ut(Of String)(1952422104UI)))
                    TotalOut -= Val(SummaryView.GetRowCellValue(i, [Module].uq(Of String)(1902070240UI)))
                Else
                    Total += Val(SummaryView.GetRowCellValue(i, [Module].ur(Of String)(2342197038UI)))
                    TotalOut += Val(SummaryView.GetRowCellValue(i, [Module].uq(Of String)(1902070240UI)))
                End If
            Next

            AdjustBox.Text = CStr(Total)
            FaxBox.Text = CStr(TotalOut)

            ' PriceBox and NetBaseBox are written only by the charges handler, so these figures
            ' combine this grid's new sums with the charges totals as last computed.
            RemarkBox.Text = CStr(Val(TaxTextBox.Text) + Val(AdjustBox.Text))
            ' For example, Tax 150 and Adjust 20 give Remark 170. Adding Price 30 gives 200, and
            ' subtracting Code 50 leaves a Balance of 150.
            PriceTextBox2.Text = Format(Val(RemarkBox.Text) + Val(PriceBox.Text), AppSettings.CurrencyFormat)
            BalanceBox.Text = CStr(Val(PriceTextBox2.Text) - Val(CodeBox.Text))
            '-----------------------------------------------------------------------------------------------------------------------'
            GrossBox.Text = CStr(Val(DiscountTextBox.Text) + Val(FaxBox.Text))
            ' The second chain mirrors the first: the Discount and Fax sums plus NetBase, minus
            ' DiscountBase.
            AmountTextBox.Text = Format(Val(GrossBox.Text) + Val(NetBaseBox.Text), AppSettings.CurrencyFormat)
            AmountBox.Text = CStr(Val(AmountTextBox.Text) - Val(DiscountBaseBox.Text))
            _isCalculating = False
        End If
    End Sub

    ''' <summary>
    ''' Same calculation as the payments handler, but over DetailGridView2. It writes PriceBox and
    ''' NetBaseBox and leaves AdjustBox and FaxBox as the payments handler last set them.
    ''' </summary>
    Private Sub OnChargesCellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        If _isCalculating Then
            Dim jml As Integer = DetailGridView2.RowCount - 1
            Dim Total As Double = 0
            Dim TotalOut As Double = 0
            For i As Integer = 0 To jml
                ' Rows containing the marker count negatively. The fixed row 4 written by the line
                ' handler is included like any other row.
                If DetailGridView2.GetRowCellValue(i, [Module].ut(Of String)(3241839723UI)).ToString().Contains([Module].uq(Of String)(1055918221UI)) Then
                    Total -= Val(DetailGridView2.GetRowCellValue(i, [Module].ur(Of String)(1662772649UI)))
                    TotalOut -= Val(DetailGridView2.GetRowCellValue(i, [Module].us(Of String)(1388785661UI)))
                Else
                    Total += Val(DetailGridView2.GetRowCellValue(i, [Module].us(Of String)(2888829981UI)))
                    TotalOut += Val(DetailGridView2.GetRowCellValue(i, [Module].ur(Of String)(906072905UI)))
                End If
            Next

            ' The recomputed chain below matches the payments handler line for line, so the boxes
            ' end up the same whichever grid changed last.
            PriceBox.Text = CStr(Total)
            NetBaseBox.Text = CStr(TotalOut)

            RemarkBox.Text = CStr(Val(TaxTextBox.Text) + Val(AdjustBox.Text))
            PriceTextBox2.Text = Format(Val(RemarkBox.Text) + Val(PriceBox.Text), AppSettings.CurrencyFormat)
            BalanceBox.Text = CStr(Val(PriceTextBox2.Text) - Val(CodeBox.Text))
            '-----------------------------------------------------------------------------------------------------------------------'
            GrossBox.Text = CStr(Val(DiscountTextBox.Text) + Val(FaxBox.Text))
            AmountTextBox.Text = Format(Val(GrossBox.Text) + Val(NetBaseBox.Text), AppSettings.CurrencyFormat)
            AmountBox.Text = CStr(Val(AmountTextBox.Text) - Val(DiscountBaseBox.Text))
            ' Clearing the flag here is why the line handler sets it again before each write to
            ' the charges grid.
            _isCalculating = False
        End If
    End Sub

    Private Sub OnItemsKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 renames the focused column's caption on the items grid. Cancel keeps the
            ' caption.
            Dim newCaption As String = InputBox([Module].uq(Of String)(4120008890UI), [Module].ut(Of String)(1024798810UI), ItemGridView.FocusedColumn.FieldName, -1, -1)
            ' Only the caption changes. The FieldName the code looks columns up by stays the same.
            If newCaption <> "" Then ItemGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    ''' <summary>
    ''' Moving onto the named column of the lines grid sends a key sequence straight away, so the
    ''' user passes through that column without typing there.
    ''' </summary>
    Private Sub OnFocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs)
        Try
            ' A null FocusedColumn throws here, and the empty Catch ignores it.
            If e.FocusedColumn.Name = [Module].uq(Of String)(3762447579UI) Then
                SendKeys.Send([Module].ur(Of String)(4167784440UI))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' If the sender is not a TextEdit, TryCast returns Nothing, the .Text access throws, and the
    ''' exception is swallowed, so nothing happens.
    ''' </summary>
    Private Sub OnQuantityLeave(sender As Object, e As EventArgs)
        Try
            ' An empty cell here means the line is not filled in, so focus leaves for the summary
            ' grid instead of checking the editor.
            If Convert.ToString(DetailGridView.GetRowCellValue(DetailGridView.FocusedRowHandle, [Module].up(Of String)(275206629UI))) <> "" Then
                ' Quantity 0 is refused: the user is shown a message, the cell is reset to 0, and
                ' focus returns to the unit column for correction.
                If Val(TryCast(sender, DevExpress.XtraEditors.TextEdit).Text) = 0 Then
                    MsgBox([Module].ut(Of String)(451425766UI), MsgBoxStyle.Information)
                    DetailGridView.SetFocusedRowCellValue([Module].ut(Of String)(4178535448UI), 0)
                    DetailGridView.FocusedColumn = _columnUnit
                End If
            Else
                SummaryView.Focus()
                SummaryView.FocusedColumn = SummaryView.Columns.ColumnByName([Module].uq(Of String)(3398035350UI))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnNetAmountChanged(sender As Object, e As EventArgs)
        Try
            ' Comparing the cell to True through late binding throws on DBNull. That exception is
            ' swallowed, so a line without the flag is left unchanged.
            If DetailGridView.GetFocusedRowCellValue([Module].up(Of String)(407010163UI)) = True Then
                ' Reads and writes the same cell, so each call lowers it by the other cell's value
                ' once more. For example, 100 with 10 becomes 90, and a second call makes it 80.
                DetailGridView.SetFocusedRowCellValue([Module].us(Of String)(2930753539UI), Format(Val(DetailGridView.GetFocusedRowCellValue([Module].us(Of String)(2930753539UI))) - Val(DetailGridView.GetFocusedRowCellValue([Module].ur(Of String)(1289593704UI))), [Module].uq(Of String)(2117163238UI)))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnBalanceChanged(sender As Object, e As EventArgs)
        Try
            ' Same pattern as OnNetAmountChanged, gated on a different flag column. The result is
            ' written to a cell other than the ones it reads.
            If DetailGridView.GetFocusedRowCellValue([Module].ur(Of String)(3937685811UI)) = True Then
                DetailGridView.SetFocusedRowCellValue([Module].ut(Of String)(2499509375UI), Format(Val(DetailGridView.GetFocusedRowCellValue([Module].up(Of String)(1050921746UI))) - Val(DetailGridView.GetFocusedRowCellValue([Module].uq(Of String)(480752360UI))), [Module].uq(Of String)(2117163238UI)))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnProductSelected(sender As Object, e As EventArgs)
        Try
            ' Takes the value from the focused row of the lookup's popup view, not from the
            ' editor's EditValue.
            Dim selectedValue As Object = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit).Properties.View.GetFocusedRowCellValue([Module].up(Of String)(3551836045UI))
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, [Module].ut(Of String)(2547962192UI), selectedValue)
            ' After copying the value into the line, sends a key sequence to move on in the grid.
            SendKeys.Send([Module].us(Of String)(1811725772UI))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnUnitSelected(sender As Object, e As EventArgs)
        Try
            ' Works like OnProductSelected but reads another popup column and writes the unit
            ' cell. Failures are swallowed, leaving the line unchanged.
            Dim selectedValue As Object = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit).Properties.View.GetFocusedRowCellValue([Module].uq(Of String)(624298232UI))
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, [Module].us(Of String)(468846973UI), selectedValue)
            SendKeys.Send([Module].us(Of String)(1811725772UI))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the flag that OnLinesCellValueChanged requires. Without this call the value-changed
    ''' handler does nothing.
    ''' </summary>
    Private Sub OnLinesCellChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        _isCalculating = True
    End Sub

    ''' <summary>
    ''' Arms the charges totals. The line handler also sets the same flag itself before writing to
    ''' the charges grid.
    ''' </summary>
    Private Sub OnChargesCellChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        _isCalculating = True
    End Sub

    ''' <summary>
    ''' Arms OnPaymentsCellValueChanged, which clears the flag again once it has rebuilt the summary
    ''' boxes.
    ''' </summary>
    Private Sub OnPaymentsCellChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        _isCalculating = True
    End Sub
End Class
