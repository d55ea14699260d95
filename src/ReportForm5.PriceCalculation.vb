' Recomputes the money columns of one detail row and the form's totals, and handles export and
' print actions for the main grid. CalculateRow reads values from DetailGridView's focused row to
' pick formulas, writes each result back into the given DataRow as formatted text, rebuilds two
' running sums in text boxes over every detail row, and then calls RecalculateTotalsPrimary and
' RecalculateTotalsSecondary. The search and filter handlers call that same pair in the same
' order. RecalculateTotals fills the four numeric fields from the detail grid. PrintReport loads a
' four-row table through dataAccess, asks the user for a reply and calls a PrintReport overload
' once or four times.
Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only by PrintReport, which passes it queryText and a fresh DataSet to fill.
    ''' </summary>
    Dim dataAccess As New DataAccess3
    ''' <summary>
    ''' Holds the last query sent through dataAccess; PrintReport assigns it just before each
    ''' FillDataSet call.
    ''' </summary>
    Dim queryText As String
    ''' <summary>
    ''' Sums that only RecalculateTotals writes; it resets them to zero first, so they reflect the
    ''' detail grid as it was at the last call.
    ''' </summary>
    Dim totalColumnA As Double
    ''' <summary>
    ''' Unlike the other three fields, this is not a sum: RecalculateTotals overwrites it on every
    ''' row, so it ends with the last row's value, or 0 when the grid has no rows.
    ''' </summary>
    Dim lastColumnB As Double
    Dim totalColumnC As Double
    Dim totalColumnD As Double

    ''' <summary>
    ''' ExportToFile exports this grid, and PrintReport reads its selection count and focused row.
    ''' </summary>
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' CalculateRow reads its focused row to choose formulas. CalculateRow and RecalculateTotals
    ''' also read every row index from 0 to RowCount - 1.
    ''' </summary>
    Friend DetailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Its text is read with Val. PrintReport compares that number to the focused main row and
    ''' passes it, through CInt, to the print overload.
    ''' </summary>
    Friend IdLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds a running sum as invariant-culture text, which CalculateRow rebuilds from scratch on
    ''' each call.
    ''' </summary>
    Friend TotalTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text is read with Val as a multiplier in CalculateRow, so non-numeric or empty text
    ''' makes that product 0.
    ''' </summary>
    Friend RateLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' The branches depend on the focused detail row, not on e, so the chosen formulas match e only
    ''' when e holds the focused row's data. Each step stores Format output as text, and later steps
    ''' read those columns back with CDbl. Because of this, the order of the steps decides which
    ''' values each formula sees.
    ''' </summary>
    Public Sub CalculateRow(ByVal e As DataRow)
        ' First pass: one column of the focused row picks a case. Each case does a multiply, an
        ' add and a subtract into columns of e, then stores a marker value. A value that matches
        ' no case leaves e untouched in this pass.
        Select Case DetailGridView.GetFocusedRowCellValue(StringPool.Text2(Of String)(641875198UI))
            Case StringPool.Text4(Of String)(3902834047UI)
                ' Each result passes through Format with AppSettings.NumberFormat and is stored as
                ' text. For example, source values 4 and 2.5 give 10 before formatting.
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text2(Of String)(832772430UI))) * CDbl(e(StringPool.Text2(Of String)(1052934176UI))), AppSettings.NumberFormat)
                ' The add and the subtract read whatever e holds at that moment, including any
                ' column a previous line of the same case has just written.
                e(StringPool.Text4(Of String)(2930753539UI)) = Format(CDbl(e(StringPool.Text5(Of String)(3146989065UI))) + CDbl(e(StringPool.Text3(Of String)(2512456260UI))), AppSettings.NumberFormat)
                e(StringPool.Text1(Of String)(3928221748UI)) = Format(CDbl(e(StringPool.Text5(Of String)(3146989065UI))) - CDbl(e(StringPool.Text5(Of String)(536615934UI))), AppSettings.NumberFormat)
                ' Writes a marker string back into the same column that selected this case.
                e(StringPool.Text2(Of String)(641875198UI)) = StringPool.Text5(Of String)(380911229UI)
            Case StringPool.Text3(Of String)(2248084631UI)
                e(StringPool.Text3(Of String)(2372623543UI)) = Format(CDbl(e(StringPool.Text5(Of String)(1831610422UI))) * CDbl(e(StringPool.Text1(Of String)(595034885UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text5(Of String)(3146989065UI))) + CDbl(e(StringPool.Text4(Of String)(1844354054UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text4(Of String)(2930753539UI))) - CDbl(e(StringPool.Text5(Of String)(536615934UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(3004919408UI)) = StringPool.Text2(Of String)(3157080475UI)
            Case StringPool.Text1(Of String)(3191895073UI)
                e(StringPool.Text1(Of String)(3928221748UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2206376482UI))) * CDbl(e(StringPool.Text5(Of String)(2581142542UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text5(Of String)(3146989065UI))) + CDbl(e(StringPool.Text4(Of String)(1844354054UI))), AppSettings.NumberFormat)
                e(StringPool.Text5(Of String)(3146989065UI)) = Format(CDbl(e(StringPool.Text4(Of String)(2930753539UI))) - CDbl(e(StringPool.Text3(Of String)(3138835888UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(641875198UI)) = StringPool.Text1(Of String)(3191895073UI)
            Case StringPool.Text5(Of String)(913375531UI)
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text1(Of String)(2218380886UI))) * CDbl(e(StringPool.Text3(Of String)(1110213504UI))), AppSettings.NumberFormat)
                e(StringPool.Text3(Of String)(2372623543UI)) = Format(CDbl(e(StringPool.Text4(Of String)(2930753539UI))) + CDbl(e(StringPool.Text5(Of String)(161849874UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text2(Of String)(2464649211UI))) - CDbl(e(StringPool.Text3(Of String)(3138835888UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(641875198UI)) = StringPool.Text5(Of String)(913375531UI)
            Case StringPool.Text1(Of String)(3938277403UI)
                ' Multiplying by 1 only converts the source value to Double before Format is
                ' applied.
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(1 * CDbl(e(StringPool.Text4(Of String)(3794977626UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(2930753539UI)) = Format(CDbl(e(StringPool.Text1(Of String)(3928221748UI))) + CDbl(e(StringPool.Text3(Of String)(2512456260UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(2930753539UI)) = Format(CDbl(e(StringPool.Text3(Of String)(2372623543UI))) - CDbl(e(StringPool.Text3(Of String)(3138835888UI))), AppSettings.NumberFormat)
                e(StringPool.Text3(Of String)(847362038UI)) = StringPool.Text3(Of String)(3716869426UI)
            Case StringPool.Text3(Of String)(48281758UI)
                ' Chooses among three products by comparing focused-row cells. When the first two
                ' differ, a greater-than test picks one of two products, and when they are equal a
                ' third product is used. The cells are compared as Object, so the result follows
                ' VB late-bound comparison of whatever types the cells hold.
                If DetailGridView.GetFocusedRowCellValue(StringPool.Text5(Of String)(2792633491UI)) <> DetailGridView.GetFocusedRowCellValue(StringPool.Text5(Of String)(2206376482UI)) Then
                    If DetailGridView.GetFocusedRowCellValue(StringPool.Text5(Of String)(2792633491UI)) > DetailGridView.GetFocusedRowCellValue(StringPool.Text4(Of String)(2821860022UI)) Then
                        e(StringPool.Text5(Of String)(3146989065UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2206376482UI))) * CDbl(e(StringPool.Text1(Of String)(595034885UI))), AppSettings.NumberFormat)
                    Else
                        e(StringPool.Text5(Of String)(3146989065UI)) = Format(CDbl(e(StringPool.Text2(Of String)(2832339761UI))) * CDbl(e(StringPool.Text4(Of String)(3794977626UI))), AppSettings.NumberFormat)
                    End If
                Else
                    e(StringPool.Text3(Of String)(2372623543UI)) = Format(CDbl(e(StringPool.Text1(Of String)(4133282889UI))) * CDbl(e(StringPool.Text2(Of String)(1052934176UI))), AppSettings.NumberFormat)
                End If
                ' Runs after whichever product the branch above wrote, so it reads the value that
                ' branch left in e.
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text3(Of String)(2372623543UI))) + CDbl(e(StringPool.Text1(Of String)(2826583545UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(2930753539UI)) = Format(CDbl(e(StringPool.Text2(Of String)(2464649211UI))) - CDbl(e(StringPool.Text3(Of String)(3138835888UI))), AppSettings.NumberFormat)
                e(StringPool.Text3(Of String)(847362038UI)) = StringPool.Text1(Of String)(400029399UI)
            Case StringPool.Text1(Of String)(1156748691UI)
                ' Same three-way pattern as the previous case, but the inner test is less-than and
                ' other cells are compared.
                If DetailGridView.GetFocusedRowCellValue(StringPool.Text1(Of String)(2218380886UI)) <> DetailGridView.GetFocusedRowCellValue(StringPool.Text4(Of String)(2821860022UI)) Then
                    If DetailGridView.GetFocusedRowCellValue(StringPool.Text1(Of String)(2218380886UI)) < DetailGridView.GetFocusedRowCellValue(StringPool.Text2(Of String)(1409542244UI)) Then
                        e(StringPool.Text5(Of String)(3146989065UI)) = Format(CDbl(e(StringPool.Text1(Of String)(4133282889UI))) * CDbl(e(StringPool.Text5(Of String)(2581142542UI))), AppSettings.NumberFormat)
                    Else
                        e(StringPool.Text1(Of String)(3928221748UI)) = Format(CDbl(e(StringPool.Text3(Of String)(1073568165UI))) * CDbl(e(StringPool.Text1(Of String)(595034885UI))), AppSettings.NumberFormat)
                    End If
                Else
                    e(StringPool.Text5(Of String)(3146989065UI)) = Format(CDbl(e(StringPool.Text4(Of String)(2821860022UI))) * CDbl(e(StringPool.Text2(Of String)(1052934176UI))), AppSettings.NumberFormat)
                End If
                e(StringPool.Text4(Of String)(2930753539UI)) = Format(CDbl(e(StringPool.Text3(Of String)(2372623543UI))) + CDbl(e(StringPool.Text4(Of String)(1844354054UI))), AppSettings.NumberFormat)
                e(StringPool.Text3(Of String)(2372623543UI)) = Format(CDbl(e(StringPool.Text5(Of String)(3146989065UI))) - CDbl(e(StringPool.Text3(Of String)(3138835888UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(3004919408UI)) = StringPool.Text2(Of String)(1756447922UI)
            Case StringPool.Text3(Of String)(1897523942UI)
                ' A product of three values divided by 10000: for example, 200, 50 and 3 give
                ' 30000 / 10000 = 3 before formatting.
                e(StringPool.Text3(Of String)(2372623543UI)) = Format(CDbl(e(StringPool.Text2(Of String)(832772430UI))) * CDbl(e(StringPool.Text5(Of String)(1831610422UI))) * CDbl(e(StringPool.Text4(Of String)(3794977626UI))) / 10000, AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text4(Of String)(2930753539UI))) + CDbl(e(StringPool.Text5(Of String)(161849874UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text5(Of String)(3146989065UI))) - CDbl(e(StringPool.Text5(Of String)(536615934UI))), AppSettings.NumberFormat)
                e(StringPool.Text3(Of String)(847362038UI)) = StringPool.Text4(Of String)(2467375872UI)
            Case StringPool.Text2(Of String)(2527161171UI)
                ' A three-way product with no divisor: for example, 2, 3 and 4 give 24 before
                ' formatting.
                e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text2(Of String)(1409542244UI))) * CDbl(e(StringPool.Text3(Of String)(1110213504UI))) * CDbl(e(StringPool.Text5(Of String)(2241840010UI))), AppSettings.NumberFormat)
                e(StringPool.Text5(Of String)(3146989065UI)) = Format(CDbl(e(StringPool.Text1(Of String)(3928221748UI))) + CDbl(e(StringPool.Text5(Of String)(161849874UI))), AppSettings.NumberFormat)
                e(StringPool.Text3(Of String)(2372623543UI)) = Format(CDbl(e(StringPool.Text2(Of String)(2464649211UI))) - CDbl(e(StringPool.Text3(Of String)(3138835888UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(3004919408UI)) = StringPool.Text4(Of String)(2584692027UI)
        End Select
        ' A flag on the focused row picks the finishing step. When it is True, one value is
        ' subtracted and then added back into another column. Otherwise, one column is copied into
        ' two others, each under its own format string.
        If DetailGridView.GetFocusedRowCellValue(StringPool.Text5(Of String)(8015828UI)) = True Then
            ' This line and the three below use format patterns from StringPool instead of
            ' AppSettings.NumberFormat, so these columns can be shaped differently from the
            ' earlier results.
            e(StringPool.Text5(Of String)(3146989065UI)) = Format(CDbl(e(StringPool.Text2(Of String)(2464649211UI))) - CDbl(e(StringPool.Text2(Of String)(480752360UI))), StringPool.Text3(Of String)(2593578110UI))
            e(StringPool.Text3(Of String)(2355694316UI)) = Format(CDbl(e(StringPool.Text5(Of String)(3146989065UI))) + CDbl(e(StringPool.Text2(Of String)(480752360UI))), StringPool.Text2(Of String)(2117163238UI))
        Else
            e(StringPool.Text4(Of String)(2930753539UI)) = Format(CDbl(e(StringPool.Text2(Of String)(2464649211UI))), StringPool.Text4(Of String)(630989048UI))
            e(StringPool.Text4(Of String)(510877934UI)) = Format(CDbl(e(StringPool.Text2(Of String)(2464649211UI))), StringPool.Text5(Of String)(289933544UI))
        End If
        ' Second pass: the same structure as the first, but chosen by a different column of the
        ' focused row and writing a second set of columns of e.
        Select Case DetailGridView.GetFocusedRowCellValue(StringPool.Text1(Of String)(346398122UI))
            Case StringPool.Text1(Of String)(3437243529UI)
                e(StringPool.Text4(Of String)(227347669UI)) = Format(CDbl(e(StringPool.Text1(Of String)(530892047UI))) * CDbl(e(StringPool.Text2(Of String)(2277556694UI))), AppSettings.NumberFormat)
                ' Reads and writes the same column, so it adds onto whatever that column held
                ' before this call.
                e(StringPool.Text3(Of String)(4204015233UI)) = Format(CDbl(e(StringPool.Text3(Of String)(4204015233UI))) + CDbl(e(StringPool.Text1(Of String)(1763004883UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(227347669UI)) = Format(CDbl(e(StringPool.Text4(Of String)(227347669UI))) - CDbl(e(StringPool.Text5(Of String)(3718640659UI))), AppSettings.NumberFormat)
                e(StringPool.Text1(Of String)(346398122UI)) = StringPool.Text1(Of String)(3437243529UI)
            Case StringPool.Text4(Of String)(605202586UI)
                e(StringPool.Text1(Of String)(1050921746UI)) = Format(CDbl(e(StringPool.Text4(Of String)(1848742418UI))) * CDbl(e(StringPool.Text5(Of String)(4178535448UI))), AppSettings.NumberFormat)
                e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text3(Of String)(4204015233UI))) + CDbl(e(StringPool.Text2(Of String)(516978UI))), AppSettings.NumberFormat)
                e(StringPool.Text1(Of String)(1050921746UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2499509375UI))) - CDbl(e(StringPool.Text4(Of String)(1039467697UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(636333957UI)) = StringPool.Text1(Of String)(4193962821UI)
            Case StringPool.Text2(Of String)(236946013UI)
                e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text2(Of String)(1409542244UI))) * CDbl(e(StringPool.Text5(Of String)(4178535448UI))), AppSettings.NumberFormat)
                e(StringPool.Text3(Of String)(4204015233UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2499509375UI))) + CDbl(e(StringPool.Text5(Of String)(3351295796UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(227347669UI)) = Format(CDbl(e(StringPool.Text3(Of String)(4204015233UI))) - CDbl(e(StringPool.Text2(Of String)(2657113009UI))), AppSettings.NumberFormat)
                e(StringPool.Text5(Of String)(1844810359UI)) = StringPool.Text1(Of String)(1540276818UI)
            Case StringPool.Text3(Of String)(3686972726UI)
                e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text4(Of String)(3514185265UI))) * CDbl(e(StringPool.Text3(Of String)(2675437038UI))), AppSettings.NumberFormat)
                e(StringPool.Text1(Of String)(1050921746UI)) = Format(CDbl(e(StringPool.Text2(Of String)(1352401565UI))) + CDbl(e(StringPool.Text3(Of String)(3683195322UI))), AppSettings.NumberFormat)
                e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text4(Of String)(227347669UI))) - CDbl(e(StringPool.Text4(Of String)(1039467697UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(636333957UI)) = StringPool.Text3(Of String)(3686972726UI)
            Case StringPool.Text1(Of String)(3800097732UI)
                e(StringPool.Text2(Of String)(1352401565UI)) = Format(1 * CDbl(e(StringPool.Text2(Of String)(2277556694UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(1352401565UI)) = Format(CDbl(e(StringPool.Text3(Of String)(4204015233UI))) + CDbl(e(StringPool.Text1(Of String)(1763004883UI))), AppSettings.NumberFormat)
                e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text2(Of String)(1352401565UI))) - CDbl(e(StringPool.Text5(Of String)(3718640659UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(636333957UI)) = StringPool.Text1(Of String)(3800097732UI)
            Case StringPool.Text3(Of String)(2158394531UI)
                e(StringPool.Text4(Of String)(227347669UI)) = Format(CDbl(e(StringPool.Text2(Of String)(1290672888UI))) * CDbl(e(StringPool.Text2(Of String)(2277556694UI))), AppSettings.NumberFormat)
                ' The same nested pattern as in the first pass. An inequality between two focused
                ' cells leads to a second comparison that picks one of two products, and equality
                ' uses a third product.
                If DetailGridView.GetFocusedRowCellValue(StringPool.Text1(Of String)(2218380886UI)) <> DetailGridView.GetFocusedRowCellValue(StringPool.Text4(Of String)(2821860022UI)) Then
                    If DetailGridView.GetFocusedRowCellValue(StringPool.Text3(Of String)(1073568165UI)) > DetailGridView.GetFocusedRowCellValue(StringPool.Text5(Of String)(2206376482UI)) Then
                        e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text1(Of String)(4133282889UI))) * CDbl(e(StringPool.Text2(Of String)(2277556694UI))), AppSettings.NumberFormat)
                    Else
                        e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2792633491UI))) * CDbl(e(StringPool.Text2(Of String)(2277556694UI))), AppSettings.NumberFormat)
                    End If
                Else
                    e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text1(Of String)(4133282889UI))) * CDbl(e(StringPool.Text5(Of String)(4178535448UI))), AppSettings.NumberFormat)
                End If
                ' Runs after the branch above, so it reads the product that branch left in e.
                e(StringPool.Text2(Of String)(1352401565UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2499509375UI))) + CDbl(e(StringPool.Text5(Of String)(3351295796UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(1352401565UI)) = Format(CDbl(e(StringPool.Text2(Of String)(1352401565UI))) - CDbl(e(StringPool.Text1(Of String)(1389813718UI))), AppSettings.NumberFormat)
                e(StringPool.Text5(Of String)(1844810359UI)) = StringPool.Text2(Of String)(1849517559UI)
            Case StringPool.Text3(Of String)(2784774159UI)
                If DetailGridView.GetFocusedRowCellValue(StringPool.Text5(Of String)(2792633491UI)) <> DetailGridView.GetFocusedRowCellValue(StringPool.Text1(Of String)(4133282889UI)) Then
                    If DetailGridView.GetFocusedRowCellValue(StringPool.Text3(Of String)(1073568165UI)) < DetailGridView.GetFocusedRowCellValue(StringPool.Text3(Of String)(483833876UI)) Then
                        e(StringPool.Text1(Of String)(1050921746UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2206376482UI))) * CDbl(e(StringPool.Text5(Of String)(4178535448UI))), AppSettings.NumberFormat)
                    Else
                        e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text1(Of String)(2218380886UI))) * CDbl(e(StringPool.Text3(Of String)(2675437038UI))), AppSettings.NumberFormat)
                    End If
                Else
                    e(StringPool.Text2(Of String)(1352401565UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2206376482UI))) * CDbl(e(StringPool.Text4(Of String)(1158434312UI))), AppSettings.NumberFormat)
                End If
                e(StringPool.Text2(Of String)(1352401565UI)) = Format(CDbl(e(StringPool.Text1(Of String)(1050921746UI))) + CDbl(e(StringPool.Text4(Of String)(3514292668UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(1352401565UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2499509375UI))) - CDbl(e(StringPool.Text1(Of String)(1389813718UI))), AppSettings.NumberFormat)
                e(StringPool.Text3(Of String)(1423599049UI)) = StringPool.Text3(Of String)(2784774159UI)
            Case StringPool.Text1(Of String)(154680943UI)
                ' A second product of three values scaled down by 10000, as in the first pass:
                ' 200, 50 and 3 give 3.
                e(StringPool.Text3(Of String)(4204015233UI)) = Format(CDbl(e(StringPool.Text2(Of String)(832772430UI))) * CDbl(e(StringPool.Text4(Of String)(1848742418UI))) * CDbl(e(StringPool.Text3(Of String)(2675437038UI))) / 10000, AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(1352401565UI)) = Format(CDbl(e(StringPool.Text3(Of String)(4204015233UI))) + CDbl(e(StringPool.Text1(Of String)(1763004883UI))), AppSettings.NumberFormat)
                e(StringPool.Text1(Of String)(1050921746UI)) = Format(CDbl(e(StringPool.Text3(Of String)(4204015233UI))) - CDbl(e(StringPool.Text2(Of String)(2657113009UI))), AppSettings.NumberFormat)
                e(StringPool.Text5(Of String)(1844810359UI)) = StringPool.Text2(Of String)(1399839854UI)
            Case StringPool.Text5(Of String)(2974588861UI)
                ' A three-way product with no divisor, like the last case of the first pass.
                e(StringPool.Text1(Of String)(1050921746UI)) = Format(CDbl(e(StringPool.Text1(Of String)(4133282889UI))) * CDbl(e(StringPool.Text1(Of String)(1178764455UI))) * CDbl(e(StringPool.Text3(Of String)(4264729900UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(227347669UI)) = Format(CDbl(e(StringPool.Text3(Of String)(4204015233UI))) + CDbl(e(StringPool.Text5(Of String)(3351295796UI))), AppSettings.NumberFormat)
                e(StringPool.Text4(Of String)(227347669UI)) = Format(CDbl(e(StringPool.Text1(Of String)(1050921746UI))) - CDbl(e(StringPool.Text5(Of String)(3718640659UI))), AppSettings.NumberFormat)
                e(StringPool.Text2(Of String)(636333957UI)) = StringPool.Text3(Of String)(4007636715UI)
        End Select
        ' A second flag on the focused row picks between the same two kinds of finishing step,
        ' this time for the second set of columns.
        If DetailGridView.GetFocusedRowCellValue(StringPool.Text2(Of String)(2837176391UI)) = True Then
            e(StringPool.Text3(Of String)(4204015233UI)) = Format(CDbl(e(StringPool.Text5(Of String)(2499509375UI))) - CDbl(e(StringPool.Text4(Of String)(871236450UI))), StringPool.Text2(Of String)(2117163238UI))
            e(StringPool.Text1(Of String)(4140331544UI)) = Format(CDbl(e(StringPool.Text3(Of String)(4204015233UI))) + CDbl(e(StringPool.Text4(Of String)(871236450UI))), StringPool.Text4(Of String)(630989048UI))
        Else
            e(StringPool.Text5(Of String)(2499509375UI)) = Format(CDbl(e(StringPool.Text2(Of String)(1352401565UI))), StringPool.Text2(Of String)(2117163238UI))
            e(StringPool.Text5(Of String)(533129149UI)) = Format(CDbl(e(StringPool.Text1(Of String)(1050921746UI))), StringPool.Text4(Of String)(630989048UI))
        End If
        ' A column of e is compared with 0 directly. Only when it is positive are two products and
        ' two sums written, and one of the products is scaled by RateLabel's number.
        If e(StringPool.Text2(Of String)(1115864728UI)) > 0 Then
            e(StringPool.Text5(Of String)(3531187413UI)) = Format(CDbl(e(StringPool.Text2(Of String)(832772430UI))) * CDbl(e(StringPool.Text2(Of String)(1115864728UI))), AppSettings.NumberFormat)
            ' Val reads leading numeric text and returns 0 when there is none, so an empty label
            ' makes this product 0.
            e(StringPool.Text1(Of String)(2099976266UI)) = Format(CDbl(e(StringPool.Text1(Of String)(1353593936UI))) * Val(RateLabel.Text), AppSettings.NumberFormat)
            e(StringPool.Text2(Of String)(2464649211UI)) = Format(CDbl(e(StringPool.Text5(Of String)(540550346UI))) + CDbl(e(StringPool.Text3(Of String)(3534080361UI))), AppSettings.NumberFormat)
            e(StringPool.Text2(Of String)(1352401565UI)) = Format(CDbl(e(StringPool.Text5(Of String)(533129149UI))) + CDbl(e(StringPool.Text2(Of String)(1922150501UI))), AppSettings.NumberFormat)
        End If
        ' Cleared so that the first Val read in the loop below returns 0 and the sum starts from
        ' zero.
        CityTextBox.Clear()
        ' The running total is kept in the box text. Each pass writes it as invariant text and
        ' reads it back with Val, so it keeps its fraction for Val here and in the recalculations
        ' below. The loop covers every row the view counts in RowCount, not only row e.
        For i As Integer = 0 To DetailGridView.RowCount - 1
            ' For example, rows holding 1.5 and 2 leave the text 1.5 after the first pass and 3.5
            ' after the second.
            CityTextBox.Text = (Val(CityTextBox.Text) + CDbl(DetailGridView.GetRowCellValue(i, StringPool.Text4(Of String)(2930753539UI)))).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Next
        ' Cleared for the same reason, then summed over the same row range from a different
        ' column.
        TotalTextBox.Clear()
        ' CDbl throws on a DBNull or non-numeric cell. That would stop the loop with the box
        ' holding only a partial sum.
        For j As Integer = 0 To DetailGridView.RowCount - 1
            TotalTextBox.Text = (Val(TotalTextBox.Text) + CDbl(DetailGridView.GetRowCellValue(j, StringPool.Text5(Of String)(2499509375UI)))).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Next
        ' Both recalculations run only after both text boxes hold their new sums. The search and
        ' filter handlers call the same pair in the same order.
        RecalculateTotalsPrimary()
        RecalculateTotalsSecondary()
    End Sub

    ''' <summary>
    ''' Resets all four fields, then walks rows 0 to RowCount - 1. Three fields add up their
    ''' columns, while lastColumnB keeps the latest row's value. With no rows the loop body never
    ''' runs and all four fields stay 0. For example, two rows holding 1 and 2 in the first column
    ''' give totalColumnA = 3.
    ''' </summary>
    Sub RecalculateTotals()
        Me.totalColumnA = 0
        Me.totalColumnC = 0
        Me.totalColumnD = 0
        Me.lastColumnB = 0
        For i As Integer = 0 To Me.DetailGridView.RowCount - 1
            ' CDbl throws on a DBNull or non-numeric cell. Because the fields were already reset,
            ' they would then hold only the rows before that cell.
            Me.totalColumnA = Me.totalColumnA + CDbl(Me.DetailGridView.GetRowCellValue(i, StringPool.Text4(Of String)(3279812229UI)))
            Me.lastColumnB = CDbl(Me.DetailGridView.GetRowCellValue(i, StringPool.Text4(Of String)(804987258UI)))
            Me.totalColumnC = Me.totalColumnC + CDbl(Me.DetailGridView.GetRowCellValue(i, StringPool.Text5(Of String)(4111735898UI)))
            Me.totalColumnD = Me.totalColumnD + CDbl(Me.DetailGridView.GetRowCellValue(i, StringPool.Text5(Of String)(4082051110UI)))
        Next
    End Sub

    ''' <summary>
    ''' Reruns the pair of recalculations that CalculateRow ends with, without recomputing any row
    ''' of the detail grid.
    ''' </summary>
    Private Sub OnSearchChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RecalculateTotalsPrimary()
        RecalculateTotalsSecondary()
    End Sub

    ''' <summary>
    ''' Does the same work as OnSearchChanged, for the filter event.
    ''' </summary>
    Private Sub OnFilterChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RecalculateTotalsPrimary()
        RecalculateTotalsSecondary()
    End Sub

    ''' <summary>
    ''' Appends a suffix from StringPool to the chosen name, so the file written is not exactly the
    ''' path the dialog returned. Cancelling the dialog skips the export.
    ''' </summary>
    Private Sub ExportToFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sfd As SaveFileDialog = New SaveFileDialog()
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.MainGridView.ExportToXls(sfd.FileName & StringPool.Text2(Of String)(4081220203UI))
        End If
        ' The dialog is disposed whether or not the user confirmed.
        sfd.Dispose()
    End Sub

    ''' <summary>
    ''' Acts only when exactly one main row is selected and that row's value in one column equals
    ''' IdLabel's number. In every other case it either returns silently or shows a message.
    ''' </summary>
    Private Sub PrintReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Zero or several selected rows end the handler without any message.
        If Me.MainGridView.SelectedRowsCount <> 1 Then
            Exit Sub
        ElseIf Me.MainGridView.GetFocusedRowCellValue(StringPool.Text5(Of String)(78363602UI)) = Val(Me.IdLabel.Text) Then
            ' The table is read by index for rows 0 to 3 below, so a result with fewer than four
            ' rows makes Rows(n) throw.
            Dim ds As DataSet = New DataSet()
            queryText = StringPool.Text3(Of String)(3350346945UI)
            Call dataAccess.FillDataSet(queryText, ds)
            ' Builds the prompt from one column value of each of rows 0 to 3, with StringPool text
            ' between them. The reply is compared as a plain string against the cases below.
            Dim choice As String = InputBox(StringPool.Text2(Of String)(3749342552UI) & ds.Tables(0).Rows(0)(StringPool.Text5(Of String)(1434607102UI)) & StringPool.Text2(Of String)(3208974189UI) & StringPool.Text1(Of String)(3561555441UI) & ds.Tables(0).Rows(1)(StringPool.Text4(Of String)(3082563242UI)) & StringPool.Text3(Of String)(1730420305UI) & StringPool.Text3(Of String)(4144129658UI) & ds.Tables(0).Rows(2)(StringPool.Text3(Of String)(4110041008UI)) & StringPool.Text1(Of String)(366642018UI) & StringPool.Text4(Of String)(1925184698UI) & ds.Tables(0).Rows(3)(StringPool.Text3(Of String)(4110041008UI)) & StringPool.Text5(Of String)(3317702927UI) & StringPool.Text3(Of String)(3014734606UI), StringPool.Text1(Of String)(498364722UI), 1, -1, -1)
            ' Each of the first four replies prints once, using a value from the matching table
            ' row. The fifth reply prints four times, for rows 0 to 3 in order. Any other reply
            ' only shows a message.
            Select Case choice
                Case StringPool.Text2(Of String)(2761435088UI)
                    ' Calls a different PrintReport overload, one that takes an Integer first. The
                    ' id comes from IdLabel through Val and CInt, and every call here passes the
                    ' same flags and AppSettings.ReportName.
                    Call PrintReport(CInt(Val(Me.IdLabel.Text)), False, True, AppSettings.ReportName, ds.Tables(0).Rows(0)(StringPool.Text2(Of String)(2314028560UI)), False)
                    Exit Sub
                Case StringPool.Text3(Of String)(2324784174UI)
                    Call PrintReport(CInt(Val(Me.IdLabel.Text)), False, True, AppSettings.ReportName, ds.Tables(0).Rows(1)(StringPool.Text3(Of String)(4110041008UI)), False)
                    Exit Sub
                Case StringPool.Text1(Of String)(534678273UI)
                    Call PrintReport(CInt(Val(Me.IdLabel.Text)), False, True, AppSettings.ReportName, ds.Tables(0).Rows(2)(StringPool.Text1(Of String)(4271986357UI)), False)
                    Exit Sub
                Case StringPool.Text2(Of String)(3130505730UI)
                    Call PrintReport(CInt(Val(Me.IdLabel.Text)), False, True, AppSettings.ReportName, ds.Tables(0).Rows(3)(StringPool.Text3(Of String)(4110041008UI)), False)
                    Exit Sub
                ' The four calls run one after another. If one of them throws, the remaining rows
                ' are not printed.
                Case StringPool.Text1(Of String)(257002969UI)
                    Call PrintReport(CInt(Val(Me.IdLabel.Text)), False, True, AppSettings.ReportName, ds.Tables(0).Rows(0)(StringPool.Text3(Of String)(4110041008UI)), False)
                    Call PrintReport(CInt(Val(Me.IdLabel.Text)), False, True, AppSettings.ReportName, ds.Tables(0).Rows(1)(StringPool.Text4(Of String)(3082563242UI)), False)
                    Call PrintReport(CInt(Val(Me.IdLabel.Text)), False, True, AppSettings.ReportName, ds.Tables(0).Rows(2)(StringPool.Text4(Of String)(3082563242UI)), False)
                    Call PrintReport(CInt(Val(Me.IdLabel.Text)), False, True, AppSettings.ReportName, ds.Tables(0).Rows(3)(StringPool.Text1(Of String)(4271986357UI)), False)
                    Exit Sub
                Case Else
                    ' Reached for any reply that matches none of the cases, including an empty
                    ' one.
                    Call MsgBox(StringPool.Text1(Of String)(3050184605UI), MsgBoxStyle.Information)
                    Exit Sub
            End Select
        Else
            ' Reached when the single selected row's value does not equal IdLabel's number.
            Call MsgBox(StringPool.Text4(Of String)(2512568469UI), MsgBoxStyle.Information)
        End If
    End Sub
End Class
