' Loads database rows for the value chosen in txtQuarter, with an optional month condition taken
' from cboMonth, into the shared _resultTable, and shows them in grdList. Each load method builds
' _commandText from string-table fragments, the lookup value and the filter, and runs it through
' _database.FillDataSet into a local DataSet. It then copies every row of that DataSet's first
' table into a newly appended _resultTable row, choosing which fields to copy by
' AppSettings.DatabaseType. Once the loop is done, it rebinds the grid, hides columns, applies
' captions from AppSettings, locks most columns and writes the view's row count into Label1.
' LoadRecordsWithTotals calls LoadPageData first and then writes its new rows after whatever rows
' the table already holds.
Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text decides whether a month condition is added to the command. GetListedMonthText
    ''' checks that text against the combo's own item texts.
    ''' </summary>
    Friend cboMonth As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' After each load, _resultTable is set as this grid's data source, so the grid shows the
    ''' shared table itself.
    ''' </summary>
    Friend grdList As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' The view whose columns are hidden, captioned, resized and locked after each load. Its row
    ''' count is shown in Label1, and LoadRecordsWithTotals also reads cell values from it by row
    ''' handle.
    ''' </summary>
    Friend grdListView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Its edit value is parsed as a double and turned back into text before it is placed in the
    ''' command, so only its numeric meaning reaches the query.
    ''' </summary>
    Friend txtQuarter As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Builds the command, calls BuildDetailColumns, fills a local DataSet, appends one
    ''' _resultTable row per fetched row, and then configures the grid. The method does not remove
    ''' rows from _resultTable itself. Each new row is always addressed as the table's last row, so
    ''' the order of AddDataRow and the writes that follow must stay as it is.
    ''' </summary>
    Public Sub LoadRecords()
        ' Local to this call. Only table index 0 of it is ever read, both for the loop bound and
        ' for source values.
        Dim dataSet As DataSet = CreateDataSet()
        ' An empty filter leaves the month condition out. The filter text is placed between the
        ' middle fragment and the closing fragment of the command.
        Dim filter As String = ""

        ' The month condition is added only when the combo text differs from one stored string; a
        ' result of zero means the two match and no filter is built.
        If CompareStrings(GetControlText(cboMonth), StringTable.GetB(Of String)(2184433156UI), False) <> 0 Then
            ' ConcatFour joins the still empty filter, an opening fragment, the checked month text
            ' and a closing fragment. If GetListedMonthText throws, the method stops here, before
            ' any query runs or any row is added.
            filter = ConcatFour(filter, StringTable.GetC(Of String)(3168778595UI), GetListedMonthText(), StringTable.GetD(Of String)(1117547850UI))
        End If

        ' One setting picks both the shape of the command here and the set of fields copied for
        ' each row in the loop below.
        Dim provider As String = AppSettings.DatabaseType
        ' There are three outcomes. A match with this stored name takes the Else branch. A match
        ' with the second name takes the inner branch. Any other value assigns nothing, so
        ' _commandText keeps the value it held before this call.
        If CompareStrings(provider, StringTable.GetD(Of String)(3032122230UI), False) <> 0 Then
            If CompareStrings(provider, StringTable.GetE(Of String)(1681570356UI), False) = 0 Then
                ' The five pieces are joined in order: opening fragment, lookup value as number
                ' text, middle fragment, filter, closing fragment. For an edit value of 2,
                ' ParseObjectDouble gives 2.0 and DoubleToText renders it before it is spliced in.
                _commandText = ConcatStrings(New String() {StringTable.GetE(Of String)(418069876UI), DoubleToText(ParseObjectDouble(GetObjectValueCopy(GetEditValue(txtQuarter)))), StringTable.GetB(Of String)(3624335146UI), filter, StringTable.GetC(Of String)(107130807UI)})
            End If
        Else
            ' Same five-part layout as the other branch, with different opening and middle
            ' fragments but the same closing fragment.
            _commandText = ConcatStrings(New String() {StringTable.GetE(Of String)(284497107UI), DoubleToText(ParseObjectDouble(GetObjectValueCopy(GetEditValue(txtQuarter)))), StringTable.GetD(Of String)(1496888769UI), filter, StringTable.GetC(Of String)(107130807UI)})
        End If

        ' Runs before the fill and before any row is appended. Whatever columns it sets up are in
        ' place when the loop writes fields by name.
        BuildDetailColumns()
        ' Executes whatever _commandText holds at this point and loads the results into the local
        ' dataSet.
        _database.FillDataSet(_commandText, dataSet)

        ' The bound comes from the first fetched table. With zero rows the loop body never runs,
        ' but the grid is still rebound and reconfigured below.
        For i As Integer = 0 To GetCollectionCount(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0))) - 1
            ' Appends a row built from an empty value array. Every write that follows uses count
            ' minus one, which is this new row: with 4 rows before the append, the count is 5 and
            ' the writes go to index 4.
            AddDataRow(GetDataRows(_resultTable), New Object() {})
            ' A fixed 0, not a copied value, set on every new row before any provider-specific
            ' fields.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(2111212101UI), 0)
            ' Copied under the same field name from source row i. Values pass through
            ' GetObjectValueCopy before they are stored.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(215681166UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(215681166UI))))

            ' Re-read for every row. It is compared against names fetched under different
            ' string-table keys than the command check above, so the two decisions are written
            ' independently.
            Dim rowProvider As String = AppSettings.DatabaseType
            ' When the setting matches neither name, the row receives only the common fields
            ' copied after this If block.
            If CompareStrings(rowProvider, StringTable.GetC(Of String)(2066884820UI), False) <> 0 Then
                ' Inside this branch, each line pairs a target field with one source field. Some
                ' keep the same name, and others map from a differently named source field.
                If CompareStrings(rowProvider, StringTable.GetA(Of String)(1333094611UI), False) = 0 Then
                    ' The block of copies running through the next twenty lines applies only to
                    ' this provider. The common copies below are applied for every provider.
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(1095008226UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(1095008226UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(2618783772UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(208230161UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(2425768643UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(487866100UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(3146989065UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(2930753539UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(3493008811UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(3493008811UI))))
                    ' The target field and the source field come from different string-table keys,
                    ' so the value is moved from one name to another.
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetC(Of String)(1246199726UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(2738411464UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(711480099UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(128732290UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(4067091518UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(3226986431UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(113275379UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(755536857UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(3829352806UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(2621945960UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(942919887UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(599834181UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(560732630UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(473741298UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(3176673853UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(3837621951UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetC(Of String)(3967743777UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(1002331061UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(2915817038UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(95462649UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetC(Of String)(2954158121UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(1068580253UI))))
                    ' Here the target and the source use the same key, so the field keeps its name
                    ' in _resultTable.
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetC(Of String)(3580537749UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(3580537749UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(891007618UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(970947021UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(3710483450UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(960300100UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(3364056883UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(3364056883UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(2210073915UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(1134812637UI))))
                End If
            Else
                ' This branch zeroes one field and copies one more. The copied field is the first
                ' operand of the derived value computed at the end of the loop body. The other
                ' provider branch leaves that field at the new row's default.
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(3284813957UI), 0)
                ' Source and target names differ here. The value written becomes the first term of
                ' the sum below.
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(3928221748UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(377553484UI))))
            End If

            ' From here on, fields are copied for every row whatever the provider, after the
            ' provider-specific values above.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(494403897UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(494403897UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(3127219152UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(4094079216UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(625421435UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(4000744067UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(4260065065UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(3110390260UI))))
            ' Another cross-named copy: the source field from the fetched row lands in a
            ' differently named field of _resultTable.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(721817061UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(3011554414UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(3668884743UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(1922721971UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(2129147393UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(4242111644UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(3386320474UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(1478536353UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(2378917118UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(2844518837UI))))
            ' Copied under an unchanged name.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(70942405UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(70942405UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(1742547281UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(1102606556UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(3179100786UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(462334069UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(3189663142UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(3189663142UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetC(Of String)(2334527132UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(973111102UI))))
            ' Fixed zeros for two fields on every new row, not taken from the fetched data.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(2826583545UI), 0)
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(2817471658UI), 0)
            ' The derived value is the first operand plus the second minus the third, formatted
            ' with the stored format string. For example, 1200 + 300 - 150 gives 1350. The
            ' operands come from the row just filled in _resultTable, so the result does not
            ' depend on what the view shows before the rebind below.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(3694999444UI), FormatValue(ParseObjectDouble(GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(3928221748UI)))) + ParseObjectDouble(GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(161849874UI)))) - ParseObjectDouble(GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(243013648UI)))), StringTable.GetD(Of String)(630989048UI)))
        Next

        ' Rebinding happens once, after all rows are appended, so the grid takes up the full table
        ' in one step.
        SetGridDataSource(grdList, _resultTable)
        ' Auto width is turned off so that the widths set by BestFit are kept, rather than columns
        ' being squeezed to fit the view.
        SetColumnAutoWidth(GetGridOptionsView(grdListView), False)
        ' Sizes the columns to their content before any of them are hidden. The hiding below does
        ' not change the widths of the columns that stay visible.
        BestFitGridColumns(grdListView)

        ' These eleven columns are hidden for every provider, right after the rebind, because the
        ' rebind supplies the columns that are then looked up by name.
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(2065456832UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(511140077UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(3467699588UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(3405474820UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(1569881799UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(1478536353UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(4092628144UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(611620387UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(3287558707UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(2512456260UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(3583302837UI)), False)

        ' Extra columns are hidden only when the setting matches this stored name. With any other
        ' provider they stay visible.
        If CompareStrings(AppSettings.DatabaseType, StringTable.GetB(Of String)(2289600676UI), False) = 0 Then
            ' Sixteen further columns follow in this provider-only block.
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(4013416009UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(619820098UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(2738411464UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(3711529068UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(2086739012UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(2621945960UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(3738822943UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(2915817038UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(3672536330UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(134288326UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(891007618UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(960300100UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(2309850897UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(2210073915UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(4233900938UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(2334527132UI)), False)
        End If

        ' Ten columns get captions from ten AppSettings values, in order. Each caption replaces
        ' whatever header the column had after the rebind.
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(1765293860UI)), AppSettings.ColumnCaption1)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(9862934UI)), AppSettings.ColumnCaption2)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(2794486596UI)), AppSettings.ColumnCaption3)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(113275379UI)), AppSettings.ColumnCaption4)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(1530920824UI)), AppSettings.ColumnCaption5)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(2428720253UI)), AppSettings.ColumnCaption6)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(1089816377UI)), AppSettings.ColumnCaption7)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(2954158121UI)), AppSettings.ColumnCaption8)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(163702979UI)), AppSettings.ColumnCaption9)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(970947021UI)), AppSettings.ColumnCaption10)

        ' First locks every column against both editing and focus. The three calls after the loop
        ' then reopen chosen columns, so they must stay after it or the loop would undo them.
        For c As Integer = 0 To GetListCount(GetGridColumns(grdListView)) - 1
            ' Editing is turned off column by column, indexed from 0 to the column count minus
            ' one.
            SetColumnAllowEdit(GetColumnOptions(GetGridColumnByIndex(GetGridColumns(grdListView), c)), False)
            SetColumnAllowFocus(GetColumnOptions(GetGridColumnByIndex(GetGridColumns(grdListView), c)), False)
        Next

        ' Editing is re-enabled on this one column only. Its focus setting is the one the loop
        ' left.
        SetColumnAllowEdit(GetColumnOptions(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(215681166UI))), True)
        ' Focus comes back on these two columns, which are different from the editable column,
        ' while their editing stays off.
        SetColumnAllowFocus(GetColumnOptions(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(60455228UI))), True)
        SetColumnAllowFocus(GetColumnOptions(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(208230161UI))), True)

        ' Label1 shows the view's row count after the rebind. That count includes any rows
        ' _resultTable held before this call.
        SetControlText(Label1, IntToText(GetRowCount(grdListView)))
    End Sub

    ''' <summary>
    ''' Same flow as LoadRecords, but new rows are written at positions starting at the table's
    ''' current row count. Rows already in _resultTable stay in place and the new ones follow them.
    ''' </summary>
    Public Sub LoadRecordsWithTotals()
        ' Local to this call, filled once and read only through its first table.
        Dim dataSet As DataSet = CreateDataSet()
        ' Runs before the table's row count is read below, so any rows it adds to the table move
        ' the starting position of the new rows.
        LoadPageData()
        ' Starts empty, so that with no month condition the command gets only its fixed fragments
        ' around an empty filter.
        Dim filter As String = ""

        ' Same check as in LoadRecords, but the compared string comes from a different
        ' string-table key.
        If CompareStrings(GetControlText(cboMonth), StringTable.GetD(Of String)(11931862UI), False) <> 0 Then
            ' If the month text matches no item, the exception is thrown here, after LoadPageData
            ' has already run but before any query.
            filter = ConcatFour(filter, StringTable.GetD(Of String)(176647383UI), GetListedMonthText(), StringTable.GetA(Of String)(644330261UI))
        End If

        ' Selects the command shape. Any value other than the two names checked leaves
        ' _commandText as it was.
        Dim provider As String = AppSettings.DatabaseType
        If CompareStrings(provider, StringTable.GetC(Of String)(2066884820UI), False) <> 0 Then
            If CompareStrings(provider, StringTable.GetA(Of String)(1333094611UI), False) = 0 Then
                ' Same five-part join as LoadRecords, built from this method's own opening, middle
                ' and closing fragments.
                _commandText = ConcatStrings(New String() {StringTable.GetD(Of String)(2734212732UI), DoubleToText(ParseObjectDouble(GetObjectValueCopy(GetEditValue(txtQuarter)))), StringTable.GetE(Of String)(2666666236UI), filter, StringTable.GetD(Of String)(1290945283UI)})
            End If
        Else
            ' Shares its opening fragment with the matching branch of LoadRecords. Its middle and
            ' closing fragments differ.
            _commandText = ConcatStrings(New String() {StringTable.GetE(Of String)(284497107UI), DoubleToText(ParseObjectDouble(GetObjectValueCopy(GetEditValue(txtQuarter)))), StringTable.GetA(Of String)(4235136070UI), filter, StringTable.GetD(Of String)(1290945283UI)})
        End If

        ' Unlike LoadRecords, no BuildDetailColumns call comes before the fill. The writes below
        ' use whatever columns _resultTable already has.
        _database.FillDataSet(_commandText, dataSet)

        ' The net effect is rowIndex = the table's row count. For example, with 5 rows in the
        ' table, the first new row is written at index 5, the sixth row.
        Dim rowIndex As Integer = GetCollectionCount(GetDataRows(_resultTable)) - 1
        rowIndex = rowIndex + 1

        ' One appended row for each fetched row. rowIndex advances once per pass, so it stays
        ' equal to the index of the row appended in that pass.
        For i As Integer = 0 To GetCollectionCount(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0))) - 1
            ' Appended before any write to rowIndex, so the row at that index exists by the time
            ' the writes below run.
            AddDataRow(GetDataRows(_resultTable), New Object() {})
            ' A fixed 0 on every new row.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(2065456832UI), 0)
            ' This field is set to False for each new row. The same column is one of the two given
            ' focus again at the end of the method.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetA(Of String)(50263729UI), False)

            ' Read for every row, and checked against names whose keys differ from the command
            ' check above.
            Dim rowProvider As String = AppSettings.DatabaseType
            ' With neither name matched, only the common copies after this If block are applied.
            If CompareStrings(rowProvider, StringTable.GetB(Of String)(2289600676UI), False) <> 0 Then
                If CompareStrings(rowProvider, StringTable.GetB(Of String)(1619939442UI), False) = 0 Then
                    ' Provider-specific copies from source row i into the row at rowIndex. The
                    ' target and source names pair up line by line.
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(2178294993UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(511140077UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetB(Of String)(2242580979UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(2193243343UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(3324964727UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(1910819387UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(619820098UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(366471002UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetB(Of String)(9862934UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(4249728103UI))))
                    ' Same name on both sides, so the value keeps its field name.
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(3711529068UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(3711529068UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(3879652912UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(1186406326UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetB(Of String)(578409995UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(755536857UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetE(Of String)(2621945960UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(3829352806UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(269259409UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(269259409UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetE(Of String)(560732630UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(560732630UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(3837621951UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(3176673853UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetE(Of String)(3738822943UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(2428720253UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(1731295565UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(1731295565UI))))
                    ' The source field here has the same key as a caption target used in
                    ' LoadRecords, but in this method it is only a source.
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetB(Of String)(1208685733UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(2954158121UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetB(Of String)(852077665UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(852077665UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetA(Of String)(891007618UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(3014815461UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(4242111644UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(1008123198UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(1812785954UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(748115660UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetB(Of String)(2309850897UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(2309850897UI))))
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(1134812637UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(497959529UI))))
                    ' The last provider-specific copy, moving a source field into a differently
                    ' named target.
                    SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(2930753539UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(2464649211UI))))
                End If
            Else
                ' This branch addresses the table's last row instead of rowIndex. The two refer to
                ' the same row, the one just appended.
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(511140077UI), 0)
                ' The one copied value in this branch, placed in the field that LoadRecords uses
                ' as the first term of its derived sum.
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(3928221748UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(973111102UI))))
                ' Empty text and zeros fill the remaining fields of this branch, so they hold
                ' explicit values instead of the new row's defaults.
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetB(Of String)(2683082688UI), "")
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetE(Of String)(3525470112UI), 0)
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(53431688UI), "")
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetA(Of String)(3376563597UI), 0)
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(2821860022UI), 0)
                SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), GetCollectionCount(GetDataRows(_resultTable)) - 1), StringTable.GetD(Of String)(3794977626UI), 0)
            End If

            ' Common copies for every provider, all written at rowIndex.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(3467699588UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(78363602UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetA(Of String)(1251123189UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(1251123189UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(4000744067UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(2980016521UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(4131838678UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(4260065065UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(3736769888UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(3011554414UI))))
            ' Moved from a differently named source field.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetB(Of String)(1569881799UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetE(Of String)(2198955285UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetE(Of String)(3386320474UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(3167736108UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(707500970UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(3921469200UI))))
            ' Copied under an unchanged name.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(611620387UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(611620387UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetE(Of String)(1742547281UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetC(Of String)(1238000015UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(462334069UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetB(Of String)(2491402173UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetA(Of String)(515077821UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetD(Of String)(1946228706UI))))
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetB(Of String)(377553484UI), GetObjectValueCopy(GetRowFieldValue(GetRowByIndex(GetDataRows(GetTableByIndex(GetDataTables(dataSet), 0)), i), StringTable.GetA(Of String)(4053325825UI))))
            ' Two fixed zeros on every new row, set before the derived value is computed.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(1844354054UI), 0)
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetD(Of String)(2817471658UI), 0)
            ' The derived value is first plus second minus third, formatted with the same format
            ' key that LoadRecords uses: 500 + 80 - 30 gives 550. All three operands are read
            ' through grdListView by row handle rowIndex, while the grid is still bound from
            ' before this method's rebind below.
            SetRowFieldValue(GetRowByIndex(GetDataRows(_resultTable), rowIndex), StringTable.GetC(Of String)(765940740UI), FormatValue(ParseObjectDouble(GetObjectValueCopy(GetRowCellValue(grdListView, rowIndex, StringTable.GetD(Of String)(2930753539UI)))) + ParseObjectDouble(GetObjectValueCopy(GetRowCellValue(grdListView, rowIndex, StringTable.GetB(Of String)(599621716UI)))) - ParseObjectDouble(GetObjectValueCopy(GetRowCellValue(grdListView, rowIndex, StringTable.GetA(Of String)(3583302837UI)))), StringTable.GetD(Of String)(630989048UI)))
            ' Keeps rowIndex pointing at the row the next pass will append.
            rowIndex = rowIndex + 1
        Next

        ' Rebinds once all new rows are in place, so the grid shows both the earlier rows and the
        ' appended ones.
        SetGridDataSource(grdList, _resultTable)
        ' Auto width is turned off so the widths set by BestFit below are kept.
        SetColumnAutoWidth(GetGridOptionsView(grdListView), False)
        ' Sizes the columns before any are hidden.
        BestFitGridColumns(grdListView)

        ' These eleven columns are hidden for every provider. Several of them use keys different
        ' from the list in LoadRecords.
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(4224906958UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(2178294993UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(3467699588UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(4260065065UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(2198955285UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(1478536353UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(2378917118UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(611620387UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(1238000015UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(161849874UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(3138835888UI)), False)

        ' This provider-only list is checked against the key that also picks the command branch at
        ' the top of this method.
        If CompareStrings(AppSettings.DatabaseType, StringTable.GetC(Of String)(2066884820UI), False) = 0 Then
            ' Twenty-one columns are hidden in this block, more than in the matching block of
            ' LoadRecords.
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(487866100UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(619820098UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(4249728103UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(128732290UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(113275379UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(3829352806UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(3738822943UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(2915817038UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(1208685733UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(163702979UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(538469039UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(960300100UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(2309850897UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(497959529UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(167417966UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(832772430UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(718430872UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(1848742418UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(2206376482UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(595034885UI)), False)
            SetColumnVisible(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(933838679UI)), False)
        End If

        ' The same ten AppSettings captions as in LoadRecords, applied to columns looked up under
        ' this method's own keys.
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetE(Of String)(2044954476UI)), AppSettings.ColumnCaption1)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(2738411464UI)), AppSettings.ColumnCaption2)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(3711529068UI)), AppSettings.ColumnCaption3)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(2729932871UI)), AppSettings.ColumnCaption4)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(3829352806UI)), AppSettings.ColumnCaption5)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(2428720253UI)), AppSettings.ColumnCaption6)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(2915817038UI)), AppSettings.ColumnCaption7)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(3672536330UI)), AppSettings.ColumnCaption8)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(852077665UI)), AppSettings.ColumnCaption9)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetD(Of String)(3014815461UI)), AppSettings.ColumnCaption10)

        ' Locks every column for editing and focus. The calls after the loop reopen the chosen
        ' columns, so their order matters.
        For c As Integer = 0 To GetListCount(GetGridColumns(grdListView)) - 1
            SetColumnAllowEdit(GetColumnOptions(GetGridColumnByIndex(GetGridColumns(grdListView), c)), False)
            SetColumnAllowFocus(GetColumnOptions(GetGridColumnByIndex(GetGridColumns(grdListView), c)), False)
        Next

        ' Only this column is made editable again.
        SetColumnAllowEdit(GetColumnOptions(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetC(Of String)(3444182988UI))), True)
        ' Focus returns to the column filled with False for each new row, and to one more column
        ' below.
        SetColumnAllowFocus(GetColumnOptions(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetA(Of String)(50263729UI))), True)
        SetColumnAllowFocus(GetColumnOptions(GetGridColumnByName(GetGridColumns(grdListView), StringTable.GetB(Of String)(2242580979UI))), True)

        ' Shows the view's row count. This count covers rows already in the table as well as those
        ' added by this call.
        SetControlText(Label1, IntToText(GetRowCount(grdListView)))
    End Sub

    ''' <summary>
    ''' Returns the text of the first combo item whose display text equals the combo's current text.
    ''' The result therefore always equals that text, and the call acts as a check that the text is
    ''' one of the listed items before it goes into the command.
    ''' </summary>
    Private Function GetListedMonthText() As String
        ' Read once, so every item is compared with the same value.
        Dim monthText As String = GetControlText(cboMonth)
        ' Items are checked in list order and the first match ends the search. Duplicate items
        ' give the same result, since their texts are equal.
        For Each item As Object In cboMonth.Items
            ' GetItemText applies the combo's display formatting, so the comparison uses the text
            ' the user sees, not the raw item object.
            Dim itemText As String = cboMonth.GetItemText(item)
            ' An ordinal comparison needs an exact match, character by character: "abc" does not
            ' match "ABC", and neither does text with a trailing space.
            If String.Equals(itemText, monthText, StringComparison.Ordinal) Then
                Return itemText
            End If
        Next
        ' Reached when no item matches, including when the list is empty or the user typed a text
        ' that is not in it. Neither load method catches it, so the load stops before the command
        ' is built.
        Throw New FormatException("The selected month is not in the list.")
    End Function
End Class
