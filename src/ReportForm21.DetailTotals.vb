Partial Public Class ReportForm21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by RefreshReport and ComputeRowBalance, which each set Maximum to the number of inner
    ''' rows they are about to process, advance Value once per row, and set it back to 0 after the
    ''' last row.
    ''' </summary>
    Friend prbStatus As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Rebuilds DetailsGrid in four passes: load one grid row per row of the first query, patch
    ''' cells from the input and output lookups by matching keys, run per-row detail lookups, then
    ''' append a totals row. OnResetClick, OnLevelOneCellClick and OnIncreaseClick call it;
    ''' _dateColumn and _errorMessage must already be set by OnFormLoad.
    ''' </summary>
    Public Sub RefreshReport()
        ' Both are emptied so that grid row i and table row i refer to the same record in the loop
        ' below.
        DetailsGrid.Rows.Clear()
        _ordersData.Clear()
        _currentQuery = "SqlText1" & _dateColumn & "SqlText2" & _dateColumn & "SqlText3" & _dateColumn & "SqlText4" & _dateColumn & "SqlText5"
        _queryExecutor.FillDataSet(_currentQuery, _ordersData)
        For i As Integer = 0 To _ordersData.Tables(0).Rows.Count - 1
            DetailsGrid.Rows.Add()
            ' GridColumn5 to GridColumn8 start as fixed text. GridColumn5 is replaced only on a
            ' key match in the input pass, and GridColumn8 only when its test holds in the detail
            ' pass.
            DetailsGrid.Rows(i).Cells("GridColumn1").Value = _ordersData.Tables(0).Rows(i)("DataField1")
            DetailsGrid.Rows(i).Cells("GridColumn2").Value = _ordersData.Tables(0).Rows(i)("DataField2")
            DetailsGrid.Rows(i).Cells("GridColumn3").Value = Format(_ordersData.Tables(0).Rows(i)("DataField3"), "Format1")
            DetailsGrid.Rows(i).Cells("GridColumn4").Value = Format(_ordersData.Tables(0).Rows(i)("DataField4"), "Format2")
            DetailsGrid.Rows(i).Cells("GridColumn5").Value = "Format1"
            DetailsGrid.Rows(i).Cells("GridColumn6").Value = "Format1"
            DetailsGrid.Rows(i).Cells("GridColumn7").Value = "Format3"
            DetailsGrid.Rows(i).Cells("GridColumn8").Value = "Format4"
        Next

        Dim inputData As DataSet = CreateDataSet()
        ' _errorMessage holds the period start date set in OnFormLoad, so this lookup is bounded
        ' by that date and the picker's date.
        _currentQuery = "SqlText6" & _errorMessage & "SqlText7" & Format(DatePicker.Value, "DateFormat1") & "SqlText8"
        _queryExecutor.FillDataSet(_currentQuery, inputData)
        ' Every input row is compared with every grid row, so 5 input rows and 40 grid rows make
        ' 200 comparisons. If several input rows match one grid row, the last one's value stays.
        For i As Integer = 0 To inputData.Tables(0).Rows.Count - 1
            For j As Integer = 0 To DetailsGrid.Rows.Count - 1
                If DetailsGrid.Rows(j).Cells("GridColumn9").Value = inputData.Tables(0).Rows(i)("DataField5") Then
                    DetailsGrid.Rows(j).Cells("GridColumn5").Value = Format(inputData.Tables(0).Rows(i)("DataField6"), "Format5")
                End If
            Next
        Next

        Dim outputData As DataSet = CreateDataSet()
        _currentQuery = "SqlText9" & _errorMessage & "SqlText10" & Format(DatePicker.Value, "DateFormat2") & "SqlText11"
        _queryExecutor.FillDataSet(_currentQuery, outputData)
        ' This is the same matching as the input pass, but it compares GridColumn10 with
        ' DataField7 and writes GridColumn11.
        For i As Integer = 0 To outputData.Tables(0).Rows.Count - 1
            For j As Integer = 0 To DetailsGrid.Rows.Count - 1
                If DetailsGrid.Rows(j).Cells("GridColumn10").Value = outputData.Tables(0).Rows(i)("DataField7") Then
                    DetailsGrid.Rows(j).Cells("GridColumn11").Value = Format(outputData.Tables(0).Rows(i)("DataField8"), "Format4")
                End If
            Next
        Next

        ' One DataSet is reused for all grid rows and cleared at the start of each iteration, so
        ' earlier rows' detail records do not pile up in table 0.
        Dim detailData As DataSet = CreateDataSet()
        For i As Integer = 0 To DetailsGrid.Rows.Count - 1
            detailData.Clear()
            ' Val turns the key cell into a number, so an empty or non-numeric key is sent as 0.
            _currentQuery = "SqlText12" & _dateColumn & "SqlText13" & _dateColumn & "SqlText14" & _dateColumn & "SqlText15" & _dateColumn & "SqlText16" & Val(DetailsGrid.Rows(i).Cells("GridColumn9").Value) & "SqlText17"
            _queryExecutor.FillDataSet(_currentQuery, detailData)
            ' The bar restarts for each grid row. A row with no detail records leaves Maximum at 0
            ' and the inner loop does not run.
            prbStatus.Maximum = detailData.Tables(0).Rows.Count
            prbStatus.Value = 0
            For j As Integer = 0 To detailData.Tables(0).Rows.Count - 1
                _currentQuery = "SqlText18" & detailData.Tables(0).Rows(j)("DataField9") & "SqlText19" & _errorMessage & "SqlText20" & Format(DatePicker.Value, "DateFormat1") & "SqlText21"
                ' Two scalar lookups give the debit and credit movement for this detail record
                ' between the period start and the picker's date.
                Dim debitAmount As Double = CDbl(_queryExecutor.ExecuteScalar(_currentQuery))
                _currentQuery = "SqlText22" & detailData.Tables(0).Rows(j)("DataField9") & "SqlText23" & _errorMessage & "SqlText24" & Format(DatePicker.Value, "DateFormat3") & "SqlText25"
                Dim creditAmount As Double = CDbl(_queryExecutor.ExecuteScalar(_currentQuery))
                ' The cell is overwritten on every detail record that passes, so only the last
                ' passing record's figure remains. For example, GridColumn7 worth 0, DataField3
                ' 100, debit 50, DataField4 30 and credit 20 give 0 + 150 - 50 = 100.
                If Val(detailData.Tables(0).Rows(j)("DataField10")) + debitAmount > Val(detailData.Tables(0).Rows(j)("DataField11")) + creditAmount Then
                    DetailsGrid.Rows(i).Cells("GridColumn12").Value = Format(Val(DetailsGrid.Rows(i).Cells("GridColumn7").Value) + (Val(detailData.Tables(0).Rows(j)("DataField3")) + debitAmount) - (Val(detailData.Tables(0).Rows(j)("DataField4")) + creditAmount), "Format4")
                End If
                If Val(detailData.Tables(0).Rows(j)("DataField12")) + creditAmount > Val(detailData.Tables(0).Rows(j)("DataField13")) + debitAmount Then
                    DetailsGrid.Rows(i).Cells("GridColumn8").Value = Format(Val(DetailsGrid.Rows(i).Cells("GridColumn13").Value) + (Val(detailData.Tables(0).Rows(j)("DataField14")) + creditAmount) - (Val(detailData.Tables(0).Rows(j)("DataField13")) + debitAmount), "Format2")
                End If
                prbStatus.Value += 1
                ' This resets the bar once the last detail record is counted, so it shows empty
                ' before the next grid row.
                If detailData.Tables(0).Rows.Count - 1 = j Then
                    prbStatus.Value = 0
                End If
                ' This is also overwritten for each detail record, so the last one decides it. For
                ' example, debit 50, DataField15 200, credit 20 and DataField4 30 give 200.
                DetailsGrid.Rows(i).Cells("GridColumn14").Value = debitAmount + Val(detailData.Tables(0).Rows(j)("DataField15")) - creditAmount - Val(detailData.Tables(0).Rows(j)("DataField4"))
            Next
            ' Repaints after each grid row so results appear while later rows are still being
            ' looked up.
            DetailsGrid.Refresh()
        Next

        ' The totals row is added after all lookups, so the summing loop stops at Count - 2 to
        ' keep it out of its own sums.
        DetailsGrid.Rows.Add()
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn15").Value = 0
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn16").Value = 0
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn17").Value = 0
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn11").Value = 0
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn18").Value = 0
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn19").Value = 0
        For i As Integer = 0 To DetailsGrid.Rows.Count - 2
            ' Each total cell starts empty, and Val reads that as 0. For example, GridColumn3
            ' values 10, 20 and 30 sum to 60.
            DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn20").Value = Val(DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn20").Value) + Val(DetailsGrid.Rows(i).Cells("GridColumn3").Value)
            DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn21").Value = Val(DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn21").Value) + Val(DetailsGrid.Rows(i).Cells("GridColumn22").Value)
            DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn23").Value = Val(DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn23").Value) + Val(DetailsGrid.Rows(i).Cells("GridColumn24").Value)
            DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn25").Value = Val(DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn25").Value) + Val(DetailsGrid.Rows(i).Cells("GridColumn11").Value)
            DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn26").Value = Val(DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn26").Value) + Val(DetailsGrid.Rows(i).Cells("GridColumn12").Value)
            DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn8").Value = Val(DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn8").Value) + Val(DetailsGrid.Rows(i).Cells("GridColumn19").Value)
        Next
        ' The label cell gets the text plus the formatted difference of the totals row's
        ' GridColumn7 and GridColumn8.
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn28").Value = "LabelText1" & Format(Val(DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn7").Value) - Val(DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn8").Value), "Format2")
    End Sub

    ''' <summary>
    ''' Fills DetailsGrid from a single list query, then fills each row with scalar lookups and a
    ''' call to ComputeRowBalance. It keeps six running totals in local variables rather than
    ''' reading them back from the grid, and writes them into an appended totals row.
    ''' </summary>
    Public Sub ComputeTotals()
        DetailsGrid.Rows.Clear()
        _ordersData.Clear()
        _currentQuery = "SqlText26"
        _queryExecutor.FillDataSet(_currentQuery, _ordersData)
        For i As Integer = 0 To _ordersData.Tables(0).Rows.Count - 1
            DetailsGrid.Rows.Add()
            DetailsGrid.Rows(i).Cells("GridColumn29").Value = _ordersData.Tables(0).Rows(i)("DataField16")
            DetailsGrid.Rows(i).Cells("GridColumn30").Value = _ordersData.Tables(0).Rows(i)("DataField17")
            DetailsGrid.Rows(i).Cells("GridColumn9").Value = _ordersData.Tables(0).Rows(i)("DataField18")
            DetailsGrid.Rows(i).Cells("GridColumn31").Value = _ordersData.Tables(0).Rows(i)("DataField19")
        Next
        ' Taken before the totals row is added, so the loop covers only data rows.
        Dim lastIndex As Integer = DetailsGrid.Rows.Count - 1
        Dim firstTotal As Double = 0
        Dim secondTotal As Double = 0
        Dim thirdTotal As Double = 0
        Dim fourthTotal As Double = 0
        Dim fifthTotal As Double = 0
        Dim sixthTotal As Double = 0
        For i As Integer = 0 To lastIndex
            _currentQuery = "SqlText27" & _dateColumn & "SqlText28" & DetailsGrid.Rows(i).Cells("GridColumn9").Value & "SqlText29"
            DetailsGrid.Rows(i).Cells("GridColumn3").Value = Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), "Format1")
            _currentQuery = "SqlText30" & _dateColumn & "SqlText31" & DetailsGrid.Rows(i).Cells("GridColumn32").Value & "SqlText32"
            DetailsGrid.Rows(i).Cells("GridColumn33").Value = Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), "Format4")
            ' Passing the sum through Format and back through CDbl gives the running total the
            ' precision of that format at each step, not only at the end.
            firstTotal = CDbl(Format(firstTotal + Val(DetailsGrid.Rows(i).Cells("GridColumn3").Value), "Format5"))
            secondTotal = CDbl(Format(secondTotal + Val(DetailsGrid.Rows(i).Cells("GridColumn16").Value), "Format5"))
            _currentQuery = "SqlText33" & DetailsGrid.Rows(i).Cells("GridColumn10").Value & "SqlText34" & _errorMessage & "SqlText35" & Format(DatePicker.Value, "DateFormat2") & "SqlText36"
            DetailsGrid.Rows(i).Cells("GridColumn24").Value = Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), "Format5")
            _currentQuery = "SqlText37" & DetailsGrid.Rows(i).Cells("GridColumn9").Value & "SqlText34" & _errorMessage & "SqlText38" & Format(DatePicker.Value, "DateFormat1") & "SqlText39"
            DetailsGrid.Rows(i).Cells("GridColumn25").Value = Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), "Format1")
            thirdTotal = CDbl(Format(thirdTotal + Val(DetailsGrid.Rows(i).Cells("GridColumn17").Value), "Format1"))
            fourthTotal = CDbl(Format(fourthTotal + Val(DetailsGrid.Rows(i).Cells("GridColumn6").Value), "Format5"))
            ' Must run before the next two lines, which add the GridColumn26 and GridColumn36
            ' values this call writes for row i.
            ComputeRowBalance(i)
            fifthTotal = CDbl(Format(fifthTotal + Val(DetailsGrid.Rows(i).Cells("GridColumn26").Value), "Format5"))
            sixthTotal = CDbl(Format(sixthTotal + Val(DetailsGrid.Rows(i).Cells("GridColumn36").Value), "Format1"))
            DetailsGrid.Refresh()
        Next
        ' The totals row is added only after every data row has been processed, so the loop above
        ' never meets it.
        DetailsGrid.Rows.Add()
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn34").Value = Format(thirdTotal, "Format3")
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn11").Value = Format(fourthTotal, "Format1")
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn20").Value = Format(firstTotal, "Format3")
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn21").Value = Format(secondTotal, "Format2")
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn12").Value = Format(fifthTotal, "Format5")
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn27").Value = Format(sixthTotal, "Format3")
        ' The difference is joined without Format, so it shows the full Double text.
        DetailsGrid.Rows(DetailsGrid.Rows.Count - 1).Cells("GridColumn35").Value = "LabelText2" & (fifthTotal - sixthTotal)
    End Sub

    ''' <summary>
    ''' Sums the net debit and net credit over every record returned for the row's GridColumn32 key,
    ''' and writes the two sums into that row. rowIndex must be an existing row, and _invoicesData
    ''' is shared form state that this call empties first.
    ''' </summary>
    Public Sub ComputeRowBalance(ByVal rowIndex As Integer)
        _invoicesData.Clear()
        _currentQuery = "SqlText40" & DetailsGrid.Rows(rowIndex).Cells("GridColumn32").Value & "SqlText41"
        _queryExecutor.FillDataSet(_currentQuery, _invoicesData)
        prbStatus.Maximum = _invoicesData.Tables(0).Rows.Count
        prbStatus.Value = 0
        Dim lastIndex As Integer = _invoicesData.Tables(0).Rows.Count - 1
        Dim debitBalance As Double = 0
        Dim creditBalance As Double = 0
        For i As Integer = 0 To lastIndex
            ' Each record needs four scalar lookups: opening debit and credit by _dateColumn, then
            ' debit and credit movement between the period start and the picker's date.
            _currentQuery = "SqlText42" & _dateColumn & "SqlText43" & _invoicesData.Tables(0).Rows(i)("DataField20") & "SqlText29"
            Dim firstDebit As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), "Format1"))
            _currentQuery = "SqlText44" & _dateColumn & "SqlText45" & _invoicesData.Tables(0).Rows(i)("DataField21") & "SqlText46"
            Dim firstCredit As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), "Format2"))
            _currentQuery = "SqlText47" & _invoicesData.Tables(0).Rows(i)("DataField9") & "SqlText48" & _errorMessage & "SqlText7" & Format(DatePicker.Value, "DateFormat4") & "SqlText49"
            Dim secondDebit As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), "Format4"))
            _currentQuery = "SqlText50" & _invoicesData.Tables(0).Rows(i)("DataField9") & "SqlText48" & _errorMessage & "SqlText35" & Format(DatePicker.Value, "DateFormat3") & "SqlText49"
            Dim secondCredit As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), "Format1"))
            ' Only the larger side grows, so a record whose two sides are equal adds nothing. For
            ' example, debits 100 + 50 against credits 80 + 0 add 70 to debitBalance.
            If firstDebit + secondDebit > firstCredit + secondCredit Then
                debitBalance = CDbl(Format(debitBalance + (firstDebit + secondDebit - (firstCredit + secondCredit)), "Format4"))
            End If
            If firstCredit + secondCredit > firstDebit + secondDebit Then
                creditBalance = CDbl(Format(creditBalance + (firstCredit + secondCredit - (firstDebit + secondDebit)), "Format5"))
            End If
            prbStatus.Value += 1
            If _invoicesData.Tables(0).Rows.Count - 1 = i Then
                prbStatus.Value = 0
            End If
        Next
        ' The sums are written only after the loop, so a key with no records sets both cells to a
        ' formatted 0.
        DetailsGrid.Rows(rowIndex).Cells("GridColumn26").Value = Format(debitBalance, "Format1")
        DetailsGrid.Rows(rowIndex).Cells("GridColumn36").Value = Format(creditBalance, "Format4")
    End Sub
End Class
