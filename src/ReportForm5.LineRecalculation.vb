' Recalculates derived values on a data row of the items grid whenever one of its cells is edited,
' then, in one mode, rebuilds form-level totals. The handler reads the focused DataRow of anfn and
' runs Select Case blocks keyed on the changed column's field name. Results are written straight
' back into that row as formatted strings or numbers. A value read from the anhn lookup picks
' which block set runs and also supplies the multipliers. The andn flag gates entry and is cleared
' after each pass, so it must be set True again before the next edit is processed, and ancd must
' not be -1.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

#Region "biến"
    ''' <summary>
    ''' Checked against -1 by the cell handler; while it holds -1, no recalculation happens.
    ''' </summary>
    Private ancd As Integer
    ''' <summary>
    ''' Entry gate for the cell handler: it must be True for an edit to be processed, and it is
    ''' reset to False at the end of every pass, including passes that raise an exception.
    ''' </summary>
    Dim andn As Boolean
    ''' <summary>
    ''' Items grid whose focused row is recalculated and whose rows are scanned to build totals.
    ''' </summary>
    Friend anfn As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Lookup whose current item selects the recalculation mode and supplies the multipliers
    ''' applied to row amounts.
    ''' </summary>
    Friend anhn As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' Receives a running sum over items-grid rows, rebuilt from empty on each pass of the first
    ''' mode.
    ''' </summary>
    Friend anjo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Grid whose row at handle 4 receives per-row differences during the totals scan.
    ''' </summary>
    Friend ankl As DevExpress.XtraGrid.Views.Grid.GridView
#End Region

#Region "Form"
    ''' <summary>
    ''' Handles value changes in the items grid. It works on the focused row of anfn rather than on
    ''' a row taken from the event arguments, so the edited cell and the focus are expected to be on
    ''' the same row.
    ''' </summary>
    Private Sub OnItemsCellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        ' Both guards must pass. An edit that arrives while andn is False is ignored, and nothing
        ' is cleared.
        If ancd = -1 OrElse Not andn Then Exit Sub
        Try
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView
            view = sender
            ' A negative handle means there is no focused data row (for example a group row), so
            ' there is nothing to recalculate.
            If GetFocusedRowHandle(anfn) < 0 Then Exit Sub
            Dim row As DataRow = GetFocusedDataRow(anfn)
            Dim fieldName = GetColumnFieldName(GetChangedColumn(e))
            ' This first block runs for every edit regardless of mode, and its results are already
            ' in the row when the mode-specific block that follows reads it.
            Select Case fieldName
                Case Constants.uq(1290672888)
                    ' Editing this field copies its own numeric value, and the value of a second
                    ' field, into two other fields, each formatted with the application amount
                    ' format.
                    SetRowValue(row, Constants.us(2821860022), FormatValue(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(1290672888)))), AppSettings.AmountFormat))
                    SetRowValue(row, Constants.ut(2792633491), FormatValue(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ur(3555938616)))), AppSettings.AmountFormat))
                    Exit Select
                Case Constants.uq(1409542244), Constants.ur(1073568165), Constants.ur(1110213504), Constants.uq(2277556694), Constants.uq(832772430)
                    ' The copy happens only while the focused row's other cell is zero, so once
                    ' that cell holds a value, an edit here no longer overwrites the target.
                    If ToNumber(GetObjectValue(GetFocusedCellValue(anfn, Constants.uq(2832339761)))) = 0 Then
                        SetRowValue(row, Constants.us(3514185265), FormatValue(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(1409542244)))), AppSettings.AmountFormat))
                    End If
            End Select
            ' Chooses between the two recalculation modes by comparing a column of the lookup's
            ' current item with a fixed key; any other result falls to the Else branch.
            If IsEqualObject(GetLookUpColumnValue(anhn, Constants.uq(1569881799)), Constants.up(2238773503), False) = True Then
                ' The field name is read again to drive the mode-specific cases.
                fieldName = GetColumnFieldName(GetChangedColumn(e))
                Select Case fieldName
                    Case Constants.up(1752667921)
                        If row IsNot Nothing Then
                            SetRowValue(row, Constants.us(2138678184), 0)
                        End If
                    Case Constants.us(4042882431)
                        If row IsNot Nothing Then
                            ' When the helper reports the first field as at least the second, the
                            ' second is reset to zero before the differences below use it.
                            If IsObjectGreaterOrEqual(GetRowValueByName(row, Constants.ut(2241840010)), ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ut(2234418813)))), False) Then
                                SetRowValue(row, Constants.ut(2234418813), 0)
                            End If
                            ' Differences and lookup-based products are refreshed only when the
                            ' helper reports this field as greater than zero; otherwise those
                            ' fields keep their previous values.
                            If IsGreater(GetRowValueByName(row, Constants.ur(1110213504)), 0, False) Then
                                SetRowValue(row, Constants.ur(3056815694), FormatValue(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(622757464)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(1752667921)))), AppSettings.AmountFormat))
                                SetRowValue(row, Constants.ut(180626680), FormatValue(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(4033162759)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(3388740318)))), AppSettings.AmountFormat))
                                ' Product of a row amount and a lookup column; for example, 200
                                ' with a lookup factor of 0.1 stores 20.
                                SetRowValue(row, Constants.us(1844354054), MultiplyObjects(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(4033162759)))), GetLookUpColumnValue(anhn, Constants.up(2695103331))))
                                SetRowValue(row, Constants.ut(3146989065), ToNumber(GetObjectValue(GetRowValueByName(row, Constants.us(3794977626)))) + ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ur(2512456260)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(3583302837)))))
                            End If
                            ' The second difference below is built from the field written here, so
                            ' these two lines must stay in this order.
                            SetRowValue(row, Constants.up(2125859086), FormatValue(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ut(2234418813)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(1137611100)))), AppSettings.AmountFormat))
                            SetRowValue(row, Constants.ut(2766883115), FormatValue(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(2125859086)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.us(2175176282)))), AppSettings.AmountFormat))
                            ' Worked case: 100 minus 40 gives 60. If the threshold field holds 80,
                            ' then 60 <= 80, and both dependent fields are zeroed.
                            If ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ur(2124720427)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(1752667921)))) <= ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ut(2212085006)))) Then
                                SetRowValue(row, Constants.ut(180626680), 0)
                                SetRowValue(row, Constants.uq(1468419449), 0)
                            End If
                            SetRowValue(row, Constants.us(3514292668), MultiplyObjects(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ut(2766883115)))), GetLookUpColumnValue(anhn, Constants.uq(1838256860))))
                            SetRowValue(row, Constants.ur(4204015233), ToNumber(GetObjectValue(GetRowValueByName(row, Constants.us(1158434312)))) + ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ur(3683195322)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(2657113009)))))
                        End If
                    Case Constants.up(4033162759)
                        If row IsNot Nothing Then
                            SetRowValue(row, Constants.up(2826583545), MultiplyObjects(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.us(2138678184)))), GetLookUpColumnValue(anhn, Constants.us(2691745452))))
                            SetRowValue(row, Constants.uq(2464649211), ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ut(2581142542)))) + ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(2826583545)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.up(3583302837)))))
                        End If
                    Case Constants.ur(3302737933)
                        If row IsNot Nothing Then
                            SetRowValue(row, Constants.uq(516978), MultiplyObjects(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ut(2766883115)))), GetLookUpColumnValue(anhn, Constants.uq(1838256860))))
                            SetRowValue(row, Constants.uq(1352401565), ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ur(2675437038)))) + ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(516978)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.us(1039467697)))))
                        End If
                    Case Constants.us(2930753539)
                        If row IsNot Nothing Then
                            SetRowValue(row, Constants.ur(2372623543), ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ur(1110213504)))) + ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ur(2512456260)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.us(2817471658)))))
                        End If
                    Case Constants.ut(2499509375)
                        If row IsNot Nothing Then
                            SetRowValue(row, Constants.ut(2499509375), ToNumber(GetObjectValue(GetRowValueByName(row, Constants.us(1158434312)))) + ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(516978)))) - ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(2657113009)))))
                            ' The value is a / b * c, evaluated left to right; for example, 3000 /
                            ' 30 * 10 stores 1000, formatted as an amount.
                            SetRowValue(row, Constants.ut(2212085006), FormatValue(ToNumber(GetObjectValue(GetRowValueByName(row, Constants.ur(260898432)))) / ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(4125015480)))) * ToNumber(GetObjectValue(GetRowValueByName(row, Constants.uq(755203313)))), AppSettings.AmountFormat))
                        End If
                    Case Constants.up(3639297670)
                        Dim monthDate As Date = ToDate(GetRowValueByName(row, Constants.ur(857012821)))
                        Dim yearValue As Integer = monthDate.Year
                        Dim monthValue As Integer = monthDate.Month
                        ' The day count of the row's month (for example, 29 for February in a leap
                        ' year) is written to one field and mirrored into another.
                        row(Constants.us(3093983058)) = Date.DaysInMonth(yearValue, monthValue)
                        row(Constants.us(2649455217)) = row(Constants.us(3093983058))
                    Case Constants.uq(4125015480)
                        row(Constants.ur(260529893)) = row(Constants.uq(4125015480))
                        ' Val turns cell contents into a Double, reading a leading number and
                        ' giving 0 when none is found. The product is passed through its own
                        ' format key before being subtracted.
                        Dim deduction As String = Format(Val(row(Constants.up(612420502))) * Val(row(Constants.up(2867032520))), Constants.up(857781897))
                        row(Constants.uq(2657113009)) = Format(Val(row(Constants.ut(4178535448))) - Val(deduction), AppSettings.AmountFormat)
                        row(Constants.us(227347669)) = Val(row(Constants.us(1158434312))) + Val(row(Constants.us(3514292668))) - Val(row(Constants.ut(3718640659)))
                        ' Same a / b * c pattern as above, now using the value copied at the start
                        ' of this case as the multiplier.
                        row(Constants.uq(1829080864)) = Format(Val(row(Constants.ur(260898432))) / Val(row(Constants.up(2509387213))) * Val(row(Constants.ur(260529893))), AppSettings.AmountFormat)
                    Case Constants.up(612420502)
                        Dim deduction As String = Format(Val(row(Constants.ur(260529893))) * Val(row(Constants.up(2867032520))), Constants.ur(3843872852))
                        row(Constants.ur(2169565477)) = Format(Val(row(Constants.up(1178764455))) - Val(deduction), AppSettings.AmountFormat)
                        row(Constants.up(1050921746)) = Val(row(Constants.us(1158434312))) + Val(row(Constants.uq(516978))) - Val(row(Constants.up(1389813718)))
                        row(Constants.uq(1829080864)) = Format(Val(row(Constants.ur(260898432))) / Val(row(Constants.up(2509387213))) * Val(row(Constants.up(612420502))), AppSettings.AmountFormat)
                    Case Constants.us(2175176282)
                        If row IsNot Nothing Then
                            ' Compares the raw cell object rather than a Val result, so the
                            ' comparison follows VB late-bound rules for whatever type the cell
                            ' holds.
                            If row(Constants.us(3195857710)) >= Val(row(Constants.up(622757464))) Then
                                row(Constants.ur(2124720427)) = 0
                            End If
                            If row(Constants.uq(1052934176)) > 0 Then
                                row(Constants.ur(3056815694)) = Format(Val(row(Constants.us(4042882431))) - Val(row(Constants.uq(1137611100))), AppSettings.AmountFormat)
                                row(Constants.ut(180626680)) = Format(Val(row(Constants.us(2138678184))) - Val(row(Constants.ut(3516345019))), AppSettings.AmountFormat)
                                row(Constants.us(1844354054)) = Val(row(Constants.ur(3056815694))) * anhn.GetColumnValue(Constants.ur(1615393994))
                                row(Constants.ur(2372623543)) = Val(row(Constants.ur(1110213504))) + Val(row(Constants.up(2826583545))) - Val(row(Constants.ut(536615934)))
                            End If
                            row(Constants.up(2125859086)) = Format(Val(row(Constants.ut(2234418813))) - Val(row(Constants.ut(2241840010))), AppSettings.AmountFormat)
                            row(Constants.us(300723129)) = Format(Val(row(Constants.uq(1468419449))) - Val(row(Constants.uq(1829080864))), AppSettings.AmountFormat)
                            ' Same threshold test as in the earlier case: when the difference does
                            ' not exceed the threshold field, both dependent fields are zeroed.
                            If Val(row(Constants.ur(2124720427))) - Val(row(Constants.up(1752667921))) <= Val(row(Constants.up(4017616901))) Then
                                row(Constants.uq(2750182646)) = 0
                                row(Constants.us(300723129)) = 0
                            End If
                            row(Constants.ur(3683195322)) = Val(row(Constants.ur(3302737933))) * anhn.GetColumnValue(Constants.up(1416676241))
                            row(Constants.ur(4204015233)) = Val(row(Constants.ut(4178535448))) + Val(row(Constants.us(3514292668))) - Val(row(Constants.us(1039467697)))
                            ' The threshold-style field is rebuilt last, after the test above has
                            ' already used its previous value.
                            row(Constants.up(4017616901)) = Format(Val(row(Constants.ut(2212085006))) / Val(row(Constants.ur(1789108088))) * Val(row(Constants.ut(2017350995))), AppSettings.AmountFormat)
                        End If
                    Case Constants.uq(2277556694)
                        ' The deduction is the product of two row values, passed through a format
                        ' string, then subtracted from a base amount.
                        Dim deduction As String = Format(Val(row(Constants.ut(2017350995))) * Val(row(Constants.ut(4280719533))), Constants.ur(3843872852))
                        row(Constants.us(1039467697)) = Format(Val(row(Constants.ut(4178535448))) - Val(deduction), AppSettings.AmountFormat)
                        row(Constants.ur(4204015233)) = Val(row(Constants.ut(4178535448))) + Val(row(Constants.ur(3683195322))) - Val(row(Constants.ur(2169565477)))
                        row(Constants.up(1763004883)) = Val(row(Constants.ut(2766883115))) * anhn.GetColumnValue(Constants.uq(1838256860))
                        row(Constants.uq(1352401565)) = Val(row(Constants.us(1158434312))) + Val(row(Constants.ut(3351295796))) - Val(row(Constants.ur(2169565477)))
                    Case Constants.uq(666187023)
                        Dim deduction As String = Format(Val(row(Constants.ur(260529893))) * Val(row(Constants.ur(1729683227))), Constants.ut(844635106))
                        row(Constants.ut(3718640659)) = Format(Val(row(Constants.us(1158434312))) - Val(deduction), AppSettings.AmountFormat)
                        row(Constants.uq(1352401565)) = Val(row(Constants.ur(2675437038))) + Val(row(Constants.uq(516978))) - Val(row(Constants.ur(2169565477)))
                        ' This field is rewritten after the line above has already read it. The
                        ' sum above therefore uses the old value, while the next line uses the new
                        ' one.
                        row(Constants.uq(516978)) = Val(row(Constants.ur(3302737933))) * anhn.GetColumnValue(Constants.ur(2793411500))
                        row(Constants.ut(2499509375)) = Val(row(Constants.us(1158434312))) + Val(row(Constants.uq(516978))) - Val(row(Constants.uq(2657113009)))
                End Select

                ' Totals are rebuilt from scratch on every pass: the box is cleared, then each
                ' qualifying row is added.
                CityTextBox.Clear()
                For rowIndex As Integer = 0 To anfn.RowCount - 1
                    ' Only rows whose flag field is non-zero contribute.
                    If Val(anfn.GetRowCellValue(rowIndex, Constants.ur(4264729900))) <> 0 Then
                        ' The text is written with InvariantCulture so that Val, which reads a
                        ' period as the decimal point, parses it back correctly on the next row.
                        CityTextBox.Text = (Val(CityTextBox.Text) + Val(anfn.GetRowCellValue(rowIndex, Constants.uq(1052934176)))).ToString(System.Globalization.CultureInfo.InvariantCulture)
                        ' andn is raised here during the scan, but the reset after the Try still
                        ' clears it once the pass ends.
                        andn = True
                        ' Handle 4 is written once per qualifying row, so the difference that
                        ' remains is the one from the last qualifying row.
                        ankl.SetRowCellValue(4, Constants.ut(3616605783), Val(anfn.GetRowCellValue(rowIndex, Constants.us(1844354054))) - Val(anfn.GetRowCellValue(rowIndex, Constants.us(2817471658))))
                    End If
                Next rowIndex
                ' The second total is built the same way, from a different field.
                anjo.Clear()
                For rowIndex As Integer = 0 To anfn.RowCount - 1
                    If Val(anfn.GetRowCellValue(rowIndex, Constants.ur(4264729900))) <> 0 Then
                        anjo.Text = (Val(anjo.Text) + Val(anfn.GetRowCellValue(rowIndex, Constants.us(1158434312)))).ToString(System.Globalization.CultureInfo.InvariantCulture)
                        andn = True
                        ankl.SetRowCellValue(4, Constants.ur(906072905), Val(anfn.GetRowCellValue(rowIndex, Constants.ur(3683195322))) - Val(anfn.GetRowCellValue(rowIndex, Constants.ur(2169565477))))
                    End If
                Next rowIndex
                ' Form-level totals are recomputed after both text boxes are filled, primary
                ' before secondary.
                RecalculateTotalsPrimary()
                RecalculateTotalsSecondary()
            Else
                ' In this mode the field name is read directly from the event's column.
                fieldName = e.Column.FieldName
                Select Case fieldName
                    ' An edit to any of these four fields triggers the difference and rate
                    ' calculations below.
                    Case Constants.up(3465797090), Constants.ut(2792633491), Constants.ut(4111735898), Constants.ur(1349387104)
                        row(Constants.ur(2572249660)) = Format(Val(row(Constants.us(1848742418))) - Val(row(Constants.us(3514185265))), Constants.ur(3857001591))
                        ' AppSettings.bwfx is compared after upper-casing, so its letter case does
                        ' not matter; it chooses between two formulas.
                        If UCase(AppSettings.bwfx) = Constants.us(3192424213) Then
                            If Val(row(Constants.us(1778104862))) > Val(row(Constants.uq(2475731693))) Then
                                ' The difference of two fields times a third; for example, (120 -
                                ' 100) * 5 stores 100, formatted with its own format key.
                                row(Constants.ut(4082051110)) = Format((Val(row(Constants.us(1778104862))) - Val(row(Constants.us(3279812229)))) * Val(row(Constants.ur(1349387104))), Constants.ut(289933544))
                            Else
                                row(Constants.uq(480752360)) = 0
                            End If
                        Else
                            If Val(row(Constants.uq(837360428))) > Val(row(Constants.ut(3369624975))) Then
                                row(Constants.us(871236450)) = Format(Val(row(Constants.us(1778104862))) * Val(row(Constants.uq(718491072))), Constants.uq(2117163238))
                            Else
                                row(Constants.ur(1289593704)) = 0
                            End If
                        End If
                End Select
                ' CalculateRow runs for every edit in this mode, whether or not a case above
                ' matched.
                CalculateRow(row)
            End If
        Catch ex As Exception
        End Try
        ' Runs after success and after any exception, since the empty Catch ends the pass quietly.
        ' Further edits are ignored until andn is set True again.
        andn = False
    End Sub

#End Region

End Class
