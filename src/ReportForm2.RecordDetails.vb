Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports System.Math
Imports System.Runtime.CompilerServices
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls

Partial Public Class ReportForm2
    Inherits Form


    ''' <summary>
    ''' Fills the detail controls and DetailGrid for the row the user is on in ListGrid. Two lookups
    ''' pick the path: the first byob result picks one of two outer groups, and the second is
    ''' written into ReportComboBox and picks the inner case. That case runs one or two FillDataSet
    ''' queries keyed on a cell of the current row and copies each returned row into DetailGrid. The
    ''' remaining header fields are then copied from the same ListGrid row, and a last byob query
    ''' fills _historyUserLabel.
    ''' </summary>
    Public Sub LoadRecords()

        ' Nothing happens unless at least one row is selected. The body then reads
        ' ListGrid.CurrentRow, not the selected rows, so it relies on the current row being set
        ' whenever a selection exists.
        If ListGrid.SelectedRows.Count > 0 Then
            ' Clearing here means DetailGrid is empty even when neither outer case matches. In
            ' that case execution falls through to the header copy after the Select with an empty
            ' detail grid.
            DetailGrid.Rows.Clear()
            AmountLabel.Text = ListGrid.CurrentRow.Cells([Module].us(Of String)(4267935017UI)).Value
            ' The query is a fixed prefix followed by the raw cell value. Whatever byob returns
            ' for it is converted with CStr and compared against the string keys of the outer
            ' Select.
            _query = [Module].us(Of String)(3535349263UI) & ListGrid.CurrentRow.Cells([Module].ur(Of String)(3289770460UI)).Value
            ' Exactly one outer branch runs, or none. Each branch accepts two distinct result
            ' values, so two results share the first layout and two others share the second.
            Select Case CStr(_dataAccess.byob(_query))
                Case [Module].up(Of String)(202136560UI), [Module].ut(Of String)(1395858660UI)
                    CurrentLabel.Text = ListGrid.CurrentRow.Cells([Module].uq(Of String)(3148430873UI)).Value
                    CodeLabel.Text = ListGrid.CurrentRow.Cells([Module].us(Of String)(711712289UI)).Value
                    CodeTextBox2.Text = ListGrid.CurrentRow.Cells([Module].ut(Of String)(751830647UI)).Value
                    QuantityLabel.Text = ListGrid.CurrentRow.Cells([Module].uq(Of String)(491834842UI)).Value
                    CodeTextBox3.Text = ListGrid.CurrentRow.Cells([Module].up(Of String)(2248331239UI)).Value
                    StatusLabel.Text = ListGrid.CurrentRow.Cells([Module].ur(Of String)(1518172170UI)).Value
                    ' The outer branch is mirrored in TypeComboBox: index 0 for this group and
                    ' index 1 for the other. Assigning SelectedIndex raises SelectedIndexChanged
                    ' when the index actually changes, so any handler on that event runs before
                    ' the detail rows are loaded.
                    TypeComboBox.SelectedIndex = 0

                    ' The second query is keyed on a different cell of the same current row. Its
                    ' result is shown in ReportComboBox and then read back on the next Select, so
                    ' the text the combo ends up holding decides which detail layout is loaded.
                    _query = [Module].uq(Of String)(118789525UI) & ListGrid.CurrentRow.Cells([Module].ut(Of String)(174839163UI)).Value
                    ReportComboBox.Text = _dataAccess.byob(_query)

                    ' If the text matches none of the cases, DetailGrid stays empty from the
                    ' earlier Clear and no DataSet is refilled.
                    Select Case ReportComboBox.Text

                        Case [Module].us(Of String)(1259271868UI)
                            ' DataSet.Clear removes the rows of every table but keeps the tables.
                            ' Clearing before the fill keeps rows from the previously shown record
                            ' out of the Tables(0) count the loop runs over.
                            _summaryData.Clear()
                            DetailGrid.Rows.Clear()

                            Dim i As Integer = 0

                            ' The query is a prefix, the current row's cell value and a suffix.
                            ' The loop reads Tables(0) afterwards, so the fill must leave at least
                            ' one table in _summaryData; otherwise Tables(0) throws.
                            _query = [Module].uq(Of String)(330728518UI) & ListGrid.CurrentRow.Cells([Module].up(Of String)(4145297950UI)).Value & [Module].us(Of String)(2444738459UI)
                            _dataAccess.FillDataSet(_query, _summaryData)

                            ' DetailGrid was just emptied, so the row added in each pass has index
                            ' i. Data row i therefore maps to grid row i, for example three result
                            ' rows fill grid rows 0, 1 and 2.
                            For i = 0 To _summaryData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                ' Each line copies one named field of the data row into one named
                                ' grid column. DataRow throws ArgumentException when the table has
                                ' no column of that name, and the grid throws when it has no such
                                ' column, so both key sets must match the query's columns and the
                                ' grid's design.
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(30375966UI)).Value = _summaryData.Tables(0).Rows(i)([Module].up(Of String)(1095008226UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(22954769UI)).Value = _summaryData.Tables(0).Rows(i)([Module].ut(Of String)(208230161UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3574401819UI)).Value = _summaryData.Tables(0).Rows(i)([Module].us(Of String)(2425768643UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(504125800UI)).Value = _summaryData.Tables(0).Rows(i)([Module].uq(Of String)(3127219152UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(2644135273UI)).Value = _summaryData.Tables(0).Rows(i)([Module].ut(Of String)(1280579962UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(3881946179UI)).Value = _summaryData.Tables(0).Rows(i)([Module].uq(Of String)(3818270324UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(2623446971UI)).Value = _summaryData.Tables(0).Rows(i)([Module].us(Of String)(1429836581UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(4272416385UI)).Value = _summaryData.Tables(0).Rows(i)([Module].us(Of String)(1940613614UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(3574364922UI)).Value = _summaryData.Tables(0).Rows(i)([Module].ur(Of String)(2700036171UI))
                            Next

                        ' This layout combines two result sets in one grid. The rows from
                        ' _summaryData come first and the rows from _filterData are appended after
                        ' them.
                        Case [Module].up(Of String)(2333484260UI)
                            _summaryData.Clear()
                            DetailGrid.Rows.Clear()
                            Dim j As Integer = 0

                            ' This uses the same current-row cell as the ReportComboBox lookup, so
                            ' both result sets belong to the same record.
                            _query = [Module].up(Of String)(2962360843UI) & ListGrid.CurrentRow.Cells([Module].ut(Of String)(174839163UI)).Value & [Module].uq(Of String)(3419184913UI)
                            _dataAccess.FillDataSet(_query, _summaryData)

                            ' This loop fills one set of grid columns. The second loop below
                            ' writes some of the same columns and some different ones, so cells
                            ' that a row's source does not map are left empty.
                            For j = 0 To _summaryData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(j).Cells([Module].ut(Of String)(30375966UI)).Value = _summaryData.Tables(0).Rows(j)([Module].us(Of String)(3028170185UI))
                                DetailGrid.Rows(j).Cells([Module].up(Of String)(3653876764UI)).Value = _summaryData.Tables(0).Rows(j)([Module].up(Of String)(2325549671UI))
                                DetailGrid.Rows(j).Cells([Module].ur(Of String)(869634839UI)).Value = _summaryData.Tables(0).Rows(j)([Module].us(Of String)(3141698753UI))
                                DetailGrid.Rows(j).Cells([Module].up(Of String)(734168381UI)).Value = _summaryData.Tables(0).Rows(j)([Module].up(Of String)(945431060UI))
                                DetailGrid.Rows(j).Cells([Module].ut(Of String)(1304951191UI)).Value = _summaryData.Tables(0).Rows(j)([Module].uq(Of String)(3627543052UI))
                                DetailGrid.Rows(j).Cells([Module].us(Of String)(2541611383UI)).Value = _summaryData.Tables(0).Rows(j)([Module].us(Of String)(1063578525UI))
                                DetailGrid.Rows(j).Cells([Module].us(Of String)(1442400896UI)).Value = _summaryData.Tables(0).Rows(j)([Module].ut(Of String)(3976555780UI))
                                DetailGrid.Rows(j).Cells([Module].us(Of String)(1970990659UI)).Value = _summaryData.Tables(0).Rows(j)([Module].uq(Of String)(1890560909UI))
                                DetailGrid.Rows(j).Cells([Module].ut(Of String)(2796594234UI)).Value = _summaryData.Tables(0).Rows(j)([Module].uq(Of String)(4046833040UI))
                                DetailGrid.Rows(j).Cells([Module].up(Of String)(3249674713UI)).Value = _summaryData.Tables(0).Rows(j)([Module].us(Of String)(3057636831UI))
                                DetailGrid.Rows(j).Cells([Module].ut(Of String)(4017130996UI)).Value = _summaryData.Tables(0).Rows(j)([Module].uq(Of String)(253142887UI))
                            Next

                            ' VB leaves a For counter one past its end value, so after the loop j
                            ' equals the number of summary rows, or 0 if there were none. That
                            ' count is the offset for the appended rows.
                            Dim i As Integer = j
                            ' Only _filterData is cleared here. _summaryData has already been read
                            ' into the grid, so refilling the second set cannot disturb the rows
                            ' already written.
                            _filterData.Clear()
                            _query = [Module].up(Of String)(2385169070UI) & ListGrid.CurrentRow.Cells([Module].ut(Of String)(174839163UI)).Value & [Module].up(Of String)(3166374390UI)
                            _dataAccess.FillDataSet(_query, _filterData)

                            For i = 0 To _filterData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                ' Because rows are added one at a time after the first block, j +
                                ' i is the index of the row just added. For example, with 4
                                ' summary rows and 2 filter rows, the filter rows land in grid
                                ' rows 4 and 5.
                                DetailGrid.Rows(j + i).Cells([Module].us(Of String)(1057716746UI)).Value = _filterData.Tables(0).Rows(i)([Module].us(Of String)(4151055181UI))
                                DetailGrid.Rows(j + i).Cells([Module].us(Of String)(1904741467UI)).Value = _filterData.Tables(0).Rows(i)([Module].up(Of String)(2325549671UI))
                                DetailGrid.Rows(j + i).Cells([Module].ut(Of String)(772486889UI)).Value = _filterData.Tables(0).Rows(i)([Module].uq(Of String)(3673601249UI))
                                DetailGrid.Rows(j + i).Cells([Module].uq(Of String)(85720296UI)).Value = _filterData.Tables(0).Rows(i)([Module].uq(Of String)(1147910299UI))
                                DetailGrid.Rows(j + i).Cells([Module].ut(Of String)(1304951191UI)).Value = _filterData.Tables(0).Rows(i)([Module].ur(Of String)(3289770460UI))
                                DetailGrid.Rows(j + i).Cells([Module].us(Of String)(2541611383UI)).Value = _filterData.Tables(0).Rows(i)([Module].us(Of String)(1063578525UI))
                                DetailGrid.Rows(j + i).Cells([Module].ur(Of String)(519074150UI)).Value = _filterData.Tables(0).Rows(i)([Module].ut(Of String)(2193378416UI))
                                DetailGrid.Rows(j + i).Cells([Module].ut(Of String)(368036041UI)).Value = _filterData.Tables(0).Rows(i)([Module].ur(Of String)(504079793UI))
                                DetailGrid.Rows(j + i).Cells([Module].up(Of String)(4272416385UI)).Value = _filterData.Tables(0).Rows(i)([Module].up(Of String)(4029913269UI))
                                DetailGrid.Rows(j + i).Cells([Module].ut(Of String)(2249287538UI)).Value = _filterData.Tables(0).Rows(i)([Module].us(Of String)(3057636831UI))
                                DetailGrid.Rows(j + i).Cells([Module].uq(Of String)(3427407666UI)).Value = _filterData.Tables(0).Rows(i)([Module].up(Of String)(2760762608UI))
                            Next

                        ' This case fills _filterData without clearing _summaryData, so
                        ' _summaryData keeps whatever an earlier call loaded into it.
                        Case [Module].up(Of String)(4228329905UI)
                            DetailGrid.Rows.Clear()
                            Dim i As Integer = 0


                            _filterData.Clear()

                            ' The key is the same ListGrid cell that is written to AmountLabel
                            ' before the branch. The query therefore selects by that value rather
                            ' than by the cell used in the other cases.
                            _query = [Module].up(Of String)(2119146690UI) & ListGrid.CurrentRow.Cells([Module].us(Of String)(4267935017UI)).Value & [Module].us(Of String)(4257071510UI)
                            _dataAccess.FillDataSet(_query, _filterData)

                            ' The grid was cleared at the start of this case, so rows map one to
                            ' one from index 0, as in the first case.
                            For i = 0 To _filterData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(798936432UI)).Value = _filterData.Tables(0).Rows(i)([Module].us(Of String)(4275744291UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(3315359951UI)).Value = _filterData.Tables(0).Rows(i)([Module].ur(Of String)(2696673313UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(869634839UI)).Value = _filterData.Tables(0).Rows(i)([Module].us(Of String)(4282940201UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(1526462818UI)).Value = _filterData.Tables(0).Rows(i)([Module].uq(Of String)(3576130088UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(108817373UI)).Value = _filterData.Tables(0).Rows(i)([Module].ur(Of String)(3289770460UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(3881946179UI)).Value = _filterData.Tables(0).Rows(i)([Module].us(Of String)(1974588614UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(2062600695UI)).Value = _filterData.Tables(0).Rows(i)([Module].uq(Of String)(1890560909UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(553345214UI)).Value = _filterData.Tables(0).Rows(i)([Module].ut(Of String)(1429003902UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(1444146172UI)).Value = _filterData.Tables(0).Rows(i)([Module].ur(Of String)(1208103315UI))
                            Next


                        ' This case uses its own DataSet, _lookupData. It is cleared first so that
                        ' Tables(0) holds only this fill's rows when the loop counts them.
                        Case [Module].ut(Of String)(3976547003UI)
                            DetailGrid.Rows.Clear()

                            Dim i As Integer = 0

                            _lookupData.Clear()

                            ' The prefix and suffix differ from the other cases, while the
                            ' ListGrid cell key is the same one the first case uses.
                            _query = [Module].up(Of String)(1925483044UI) & ListGrid.CurrentRow.Cells([Module].up(Of String)(4145297950UI)).Value & [Module].ut(Of String)(963584906UI)
                            _dataAccess.FillDataSet(_query, _lookupData)

                            For i = 0 To _lookupData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(30375966UI)).Value = _lookupData.Tables(0).Rows(i)([Module].ur(Of String)(2948860554UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(3653876764UI)).Value = _lookupData.Tables(0).Rows(i)([Module].uq(Of String)(1974454550UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(3850976675UI)).Value = _lookupData.Tables(0).Rows(i)([Module].ut(Of String)(91361668UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(85720296UI)).Value = _lookupData.Tables(0).Rows(i)([Module].ur(Of String)(1696101298UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(2644135273UI)).Value = _lookupData.Tables(0).Rows(i)([Module].ur(Of String)(3289770460UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3217793751UI)).Value = _lookupData.Tables(0).Rows(i)([Module].ut(Of String)(1082069525UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(519074150UI)).Value = _lookupData.Tables(0).Rows(i)([Module].up(Of String)(785235625UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(368036041UI)).Value = _lookupData.Tables(0).Rows(i)([Module].up(Of String)(86402681UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(553345214UI)).Value = _lookupData.Tables(0).Rows(i)([Module].ut(Of String)(1429003902UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(2249287538UI)).Value = _lookupData.Tables(0).Rows(i)([Module].up(Of String)(3370025800UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(1008594195UI)).Value = _lookupData.Tables(0).Rows(i)([Module].us(Of String)(3898869415UI))
                            Next

                    End Select

                ' This is the second outer group. It reads the same header controls as the first
                ' group but from a different set of ListGrid columns, so the two layouts fill the
                ' same labels from different fields.
                Case [Module].ur(Of String)(3313056703UI), [Module].us(Of String)(2033641896UI)
                    CurrentLabel.Text = ListGrid.CurrentRow.Cells([Module].us(Of String)(2850289572UI)).Value
                    CodeLabel.Text = ListGrid.CurrentRow.Cells([Module].uq(Of String)(254096130UI)).Value
                    CodeTextBox2.Text = ListGrid.CurrentRow.Cells([Module].ut(Of String)(2978163416UI)).Value
                    QuantityLabel.Text = ListGrid.CurrentRow.Cells([Module].up(Of String)(341027566UI)).Value
                    CodeTextBox3.Text = ListGrid.CurrentRow.Cells([Module].us(Of String)(4033561981UI)).Value
                    StatusLabel.Text = ListGrid.CurrentRow.Cells([Module].up(Of String)(1854466150UI)).Value
                    TypeComboBox.SelectedIndex = 1

                    ' The ReportComboBox lookup here is keyed on a different cell from the first
                    ' group's. It is the same cell copied into AmountLabel after the Select.
                    _query = [Module].up(Of String)(657392916UI) & ListGrid.CurrentRow.Cells([Module].uq(Of String)(3623908297UI)).Value
                    ReportComboBox.Text = _dataAccess.byob(_query)

                    ' Every case in this group shares _historyData and clears it before its own
                    ' fill. Switching between records therefore never mixes rows from two reports.
                    Select Case ReportComboBox.Text

                        ' This report key also appears in the first group, where it loads
                        ' _summaryData with another column mapping. The outer branch alone decides
                        ' which mapping is used.
                        Case [Module].us(Of String)(1259271868UI)
                            _historyData.Clear()
                            DetailGrid.Rows.Clear()
                            ' The query is built before the loop variable is declared and run
                            ' right after it. The order has no effect, since the fill only reads
                            ' _query.
                            _query = [Module].up(Of String)(2917213830UI) & ListGrid.CurrentRow.Cells([Module].ut(Of String)(174839163UI)).Value & [Module].uq(Of String)(186059443UI)
                            Dim i As Integer = 0
                            _dataAccess.FillDataSet(_query, _historyData)

                            For i = 0 To _historyData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(488819925UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(2178294993UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(22954769UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(2618783772UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3574401819UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(1910819387UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(3171360294UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(3357468650UI))
                                ' This column gets the constant 25 on every row instead of a value
                                ' from the query. Whatever the table holds, this cell reads 25 for
                                ' each record shown in this layout.
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(108817373UI)).Value = 25
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(2119764256UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(3928221748UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(368036041UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(1054237842UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(2979747612UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(2661939760UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(1444146172UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(611620387UI))
                            Next

                        ' Like the other cases in this group, the grid and _historyData are
                        ' cleared so that grid row i always matches data row i.
                        Case [Module].ut(Of String)(1299383099UI)
                            _historyData.Clear()
                            DetailGrid.Rows.Clear()
                            _query = [Module].ut(Of String)(941321315UI) & ListGrid.CurrentRow.Cells([Module].up(Of String)(4145297950UI)).Value & [Module].ur(Of String)(3434440030UI)
                            Dim i As Integer = 0
                            _dataAccess.FillDataSet(_query, _historyData)

                            For i = 0 To _historyData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(30375966UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(988714918UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(3850976675UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(1465797018UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(734168381UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(3479239222UI))
                                ' This column is filled with the constant 18 for every row rather
                                ' than with a field of the result.
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(1367483493UI)).Value = 18
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3217793751UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(2259204702UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(2062600695UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(1054237842UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3786340812UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(1429003902UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(3574364922UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(253142887UI))
                            Next

                        ' The layout is the same as the others but with eleven mapped columns. The
                        ' grid keys it shares with earlier cases receive different source fields
                        ' here.
                        Case [Module].up(Of String)(203184154UI)
                            _historyData.Clear()
                            DetailGrid.Rows.Clear()
                            _query = [Module].ut(Of String)(3332773523UI) & ListGrid.CurrentRow.Cells([Module].ut(Of String)(174839163UI)).Value & [Module].ur(Of String)(4030922958UI)
                            Dim i As Integer = 0
                            _dataAccess.FillDataSet(_query, _historyData)

                            For i = 0 To _historyData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(30375966UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(264869667UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(1904741467UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(2325549671UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(872348052UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(91361668UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(504125800UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(476164362UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(2644135273UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(3627543052UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(2241866341UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(1082069525UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(1442400896UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(3009955842UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(2631135092UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(86402681UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3786340812UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(843121973UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(2919954212UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(2925138447UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(3574364922UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(4247170549UI))
                            Next

                        ' This report's query is keyed on yet another ListGrid column of the
                        ' current row. That column must hold a value for the query to select
                        ' anything.
                        Case [Module].ur(Of String)(933274734UI)
                            _historyData.Clear()
                            DetailGrid.Rows.Clear()
                            ' The fixed prefix and suffix wrap the raw cell value. Whatever text
                            ' the cell holds becomes part of the query string unchanged.
                            _query = [Module].us(Of String)(4179415089UI) & ListGrid.CurrentRow.Cells([Module].ur(Of String)(3046750365UI)).Value & [Module].ur(Of String)(3359698280UI)
                            Dim i As Integer = 0
                            _dataAccess.FillDataSet(_query, _historyData)

                            For i = 0 To _historyData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(798936432UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(2948860554UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(3315359951UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(3153784238UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(869634839UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(80228426UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(734168381UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(1372800436UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(1367483493UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(1513108094UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(2119764256UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(1498893319UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(519074150UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(3009955842UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(368036041UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(1054237842UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3786340812UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(4046833040UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(3249674713UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(2925138447UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(4017130996UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(4247170549UI))
                            Next

                        ' This layout reuses several grid columns from earlier cases. Only the
                        ' cells named below are written, and the rest stay empty because the grid
                        ' was cleared.
                        Case [Module].us(Of String)(3856319906UI)
                            _historyData.Clear()
                            DetailGrid.Rows.Clear()
                            _query = [Module].uq(Of String)(4196276587UI) & ListGrid.CurrentRow.Cells([Module].up(Of String)(4145297950UI)).Value & [Module].up(Of String)(2820382007UI)
                            Dim i As Integer = 0
                            _dataAccess.FillDataSet(_query, _historyData)

                            For i = 0 To _historyData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(488819925UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(2948860554UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(22954769UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(3153784238UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(872348052UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(557198274UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(734168381UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(1778308251UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(2644135273UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(1513108094UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3217793751UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(3664938000UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(519074150UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(1572091734UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(2631135092UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(769361798UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3786340812UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(843121973UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(3249674713UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(1972613165UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3427407666UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(3898869415UI))
                            Next

                        ' In this case one column is again a constant, 25, instead of a query
                        ' field.
                        Case [Module].uq(Of String)(100437533UI)
                            _historyData.Clear()
                            DetailGrid.Rows.Clear()
                            _query = [Module].up(Of String)(2575033551UI) & ListGrid.CurrentRow.Cells([Module].up(Of String)(4145297950UI)).Value & [Module].ur(Of String)(1123250068UI)
                            Dim i As Integer = 0
                            _dataAccess.FillDataSet(_query, _historyData)

                            For i = 0 To _historyData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(488819925UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(1692873923UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(872348052UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(4232019071UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(1526462818UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(4208380255UI))
                                ' Every row shows 25 in this column regardless of the row
                                ' returned.
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(1304951191UI)).Value = 25
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(2119764256UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(3649460033UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(368036041UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(108473812UI))
                                DetailGrid.Rows(i).Cells([Module].uq(Of String)(3786340812UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(843121973UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(1008594195UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(1208103315UI))
                            Next

                        ' This report is keyed on the same cell the first group's third case uses,
                        ' read from the current row of ListGrid.
                        Case [Module].ut(Of String)(1501608523UI)
                            _historyData.Clear()
                            DetailGrid.Rows.Clear()
                            _query = [Module].us(Of String)(4245664281UI) & ListGrid.CurrentRow.Cells([Module].us(Of String)(4267935017UI)).Value & [Module].us(Of String)(2365678265UI)
                            Dim i As Integer = 0
                            _dataAccess.FillDataSet(_query, _historyData)

                            For i = 0 To _historyData.Tables(0).Rows.Count - 1
                                DetailGrid.Rows.Add()
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(1057716746UI)).Value = _historyData.Tables(0).Rows(i)([Module].us(Of String)(64838917UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(1904741467UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(1781760904UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(869634839UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(2577086513UI))
                                DetailGrid.Rows(i).Cells([Module].ut(Of String)(3171360294UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(3467389971UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(108817373UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(3627543052UI))
                                DetailGrid.Rows(i).Cells([Module].us(Of String)(2541611383UI)).Value = _historyData.Tables(0).Rows(i)([Module].uq(Of String)(3694999444UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(2631135092UI)).Value = _historyData.Tables(0).Rows(i)([Module].ur(Of String)(2035560132UI))
                                DetailGrid.Rows(i).Cells([Module].up(Of String)(4272416385UI)).Value = _historyData.Tables(0).Rows(i)([Module].up(Of String)(843121973UI))
                                DetailGrid.Rows(i).Cells([Module].ur(Of String)(3574364922UI)).Value = _historyData.Tables(0).Rows(i)([Module].ut(Of String)(4247170549UI))
                            Next

                    End Select

            End Select

            ' Runs for every selected row, whichever branch matched. It replaces the AmountLabel
            ' text written before the branch, so only this cell's value remains visible after the
            ' call.
            AmountLabel.Text = ListGrid.CurrentRow.Cells([Module].uq(Of String)(3623908297UI)).Value
            ' CDate needs a value convertible to a date. A DBNull or non-date cell makes it throw
            ' InvalidCastException and stops the load here.
            DatePicker.Value = CDate(ListGrid.CurrentRow.Cells([Module].us(Of String)(1597170016UI)).Value)
            ' These lines rely on Option Strict Off to convert each cell Value to String
            ' implicitly. A DBNull cell in any of them raises InvalidCastException.
            NotesTextBox.Text = ListGrid.CurrentRow.Cells([Module].uq(Of String)(1539494082UI)).Value
            BalanceTextBox.Text = ListGrid.CurrentRow.Cells([Module].ur(Of String)(2696189676UI)).Value
            CodeTextBox.Text = ListGrid.CurrentRow.Cells([Module].up(Of String)(2493679695UI)).Value
            CategoryComboBox.Text = ListGrid.CurrentRow.Cells([Module].ut(Of String)(1070933341UI)).Value
            AddressTextBox.Text = ListGrid.CurrentRow.Cells([Module].us(Of String)(690301604UI)).Value
            CountryTextBox.Text = ListGrid.CurrentRow.Cells([Module].us(Of String)(2149978010UI)).Value
            DiscountTextBox.Text = ListGrid.CurrentRow.Cells([Module].uq(Of String)(681608871UI)).Value
            RegionTextBox.Text = ListGrid.CurrentRow.Cells([Module].uq(Of String)(3932551682UI)).Value


            ' The text must be numeric, because the next line converts it with CDbl, which throws
            ' on empty or non-numeric text.
            PhoneTextBox.Text = ListGrid.CurrentRow.Cells([Module].ut(Of String)(2952184838UI)).Value
            ' Only a zero value writes EmailTextBox. For any other value the box keeps whatever
            ' text it had before this call.
            If CDbl(PhoneTextBox.Text) = 0 Then
                EmailTextBox.Text = [Module].up(Of String)(1326126786UI)
            End If
            ' This is copied from the current row even when neither outer branch matched.
            DetailLabel.Text = ListGrid.CurrentRow.Cells([Module].ur(Of String)(1626657115UI)).Value
            CityTextBox.Text = ListGrid.CurrentRow.Cells([Module].ut(Of String)(3139567868UI)).Value
            ' The title decides whether _entryDate is updated below. When it differs from the
            ' fixed key, _entryDate keeps its previous value.
            _reportTitle = ListGrid.CurrentRow.Cells([Module].up(Of String)(2000244151UI)).Value
            If _reportTitle = [Module].us(Of String)(3192424213UI) Then
                ' ListGrid.Rows(CurrentRow.Index) is the current row itself. The date comes from
                ' the same record as the other fields, and CDate throws on a non-date value.
                _entryDate = CDate(ListGrid.Rows(ListGrid.CurrentRow.Index).Cells([Module].ut(Of String)(3889099988UI)).Value)
            End If
            ' CStr(CDbl(...)) rewrites CurrentLabel's text in canonical numeric form before it
            ' goes into the query, for example "007" becomes "7". CurrentLabel must hold numeric
            ' text, either set by the branch above or left from an earlier call when no branch
            ' matched.
            _query = [Module].uq(Of String)(3586259327UI) & CStr(CDbl(CurrentLabel.Text)) & [Module].ut(Of String)(4110128549UI) & PhoneTextBox.Text & [Module].up(Of String)(1849325145UI)

            ' The byob result for this last query is the only value shown in _historyUserLabel. It
            ' is refreshed on every call that passes the selection check.
            _historyUserLabel.Text = _dataAccess.byob(_query)

        End If

    End Sub

End Class
