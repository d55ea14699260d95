Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class DataEntryForm4
    Inherits Form

    ''' <summary>
    ''' Loads a lookup query into a throwaway data set and copies the second column of every
    ''' returned row into the combo's item list, after one fixed leading entry. For example, a query
    ''' returning three rows leaves the combo with four items, the fixed entry at index 0 and the
    ''' rows at 1 to 3 in query order. The items are the raw cell objects rather than a bound view,
    ''' so later changes to the data do not reach the combo.
    ''' </summary>
    Public Sub FillColumnCombo(ByVal combo As ComboBox,
                  ByVal sql As String)
        ' A fresh local set is used here, so nothing it holds is shared with the other fill
        ' methods and it can be disposed once its values have been copied out.
        Dim lookup As DataSet = New DataSet()
        lookup.Clear()
        ' _sqlText is shared by every query method in this class and is overwritten on each call,
        ' so it only ever holds the most recent statement.
        _sqlText = sql
        ' The code below reads Tables(0) straight away, so the query must yield at least one
        ' table, and that table needs at least two columns because Rows(i)(1) is read.
        DataAdapter.FillDataSet(_sqlText, lookup)

        ' The list is emptied first so that repeated calls replace the items instead of appending
        ' a second copy after the first.
        combo.Items.Clear()

        ' The fixed entry sits ahead of all data rows, so a selected index of 0 means this entry
        ' and index n means data row n minus 1.
        combo.Items.Add([Module].ur(Of String)(3145215988UI))
        ' If the query returns no rows, the loop body never runs and the combo holds only the
        ' fixed entry.
        For i As Integer = 0 To lookup.Tables(0).Rows.Count - 1
            combo.Items.Add(lookup.Tables(0).Rows(i)(1))
        Next
        ' Disposing is safe here because the combo kept the cell values themselves, not a binding
        ' to this set.
        lookup.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the combo to the first table of the shared _orgLookupData set, using its first column
    ''' as the value and its second column as the displayed text. Because the combo holds a live
    ''' DefaultView over that field, a later Clear or refill of _orgLookupData also changes what
    ''' this combo lists.
    ''' </summary>
    Public Sub FillOrgCombo(ByVal combo As ComboBox,
                   ByVal sql As String)
        ' Clearing removes the old rows but keeps the set object that the combo may already be
        ' bound to. This stops repeated calls from stacking old rows under new ones.
        _orgLookupData.Clear()
        _sqlText = sql
        DataAdapter.FillDataSet(_sqlText, _orgLookupData)
        ' Binding to DefaultView means sorting or filtering applied to that view shows up in the
        ' combo without rebinding.
        combo.DataSource = _orgLookupData.Tables(0).DefaultView
        ' The members are taken by position, so the column order of the query decides value and
        ' text. For a query returning an id column and then a name column, the id becomes
        ' SelectedValue and the name is shown.
        combo.ValueMember = _orgLookupData.Tables(0).Columns(0).ToString()
        combo.DisplayMember = _orgLookupData.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as FillOrgCombo, but holds its rows in the shared _summaryDataSet
    ''' field, so the bound combo reflects any later clear or refill of that set.
    ''' </summary>
    Public Sub FillUnitCombo(ByVal combo As ComboBox,
                   ByVal sql As String)
        ' The set is cleared in place rather than replaced, so an existing binding to its table
        ' view stays attached while the rows are swapped.
        _summaryDataSet.Clear()
        _sqlText = sql
        DataAdapter.FillDataSet(_sqlText, _summaryDataSet)
        ' As in the other combo fills, the value comes from the first column and the text from the
        ' second, both by position, so the query's column order is part of this contract.
        combo.DataSource = _summaryDataSet.Tables(0).DefaultView
        combo.ValueMember = _summaryDataSet.Tables(0).Columns(0).ToString()
        combo.DisplayMember = _summaryDataSet.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Builds its query from stored string fragments interleaved with three AppSettings values,
    ''' loads the result into the shared SourceData set, and binds _typeComboBox to it with fixed
    ''' column names. It takes no arguments, so the filter is decided entirely by the current
    ''' settings.
    ''' </summary>
    Public Sub FillTypeCombo()
        ' SourceData is cleared in place so that a refill replaces the rows instead of adding to
        ' them, while the combo's binding to its view stays valid.
        SourceData.Clear()
        ' Each AppSettings value is concatenated directly into the statement text, so its content
        ' becomes part of the SQL that is run.
        _sqlText = [Module].us(Of String)(2711316045UI) & AppSettings.bwip & [Module].ur(Of String)(3057391506UI) & AppSettings.bwjx & [Module].uq(Of String)(3927375132UI) & AppSettings.bwjy & [Module].up(Of String)(2976054003UI)
        DataAdapter.FillDataSet(_sqlText, SourceData)

        ' DisplayMember and ValueMember are set by name after the DataSource is bound, so both
        ' names must match columns that this query actually returns.
        _typeComboBox.DataSource = SourceData.Tables(0).DefaultView
        _typeComboBox.DisplayMember = [Module].ur(Of String)(3239627843UI)
        _typeComboBox.ValueMember = [Module].uq(Of String)(253142887UI)
    End Sub

    ''' <summary>
    ''' Has the same shape as FillTypeCombo, with the same leading fragment and two of the same
    ''' settings. One setting differs, the result lands in _detailDataSet, and FilterComboBox is
    ''' bound to it using fixed display and value column names.
    ''' </summary>
    Public Sub FillStatusCombo()
        _detailDataSet.Clear()
        ' The setting values are inserted directly into the statement between the stored
        ' fragments, as in FillTypeCombo.
        _sqlText = [Module].us(Of String)(2711316045UI) & AppSettings.bwii & [Module].up(Of String)(1462615419UI) & AppSettings.bwjx & [Module].us(Of String)(1545856366UI) & AppSettings.bwjy & [Module].ur(Of String)(611666394UI)
        DataAdapter.FillDataSet(_sqlText, _detailDataSet)
        ' FilterComboBox now tracks the shared _detailDataSet view, so clearing that set elsewhere
        ' also empties this combo.
        FilterComboBox.DataSource = _detailDataSet.Tables(0).DefaultView
        FilterComboBox.DisplayMember = [Module].up(Of String)(638060832UI)
        FilterComboBox.ValueMember = [Module].ut(Of String)(4247170549UI)
    End Sub

    ''' <summary>
    ''' Hides most columns of _gridView by field name, renames a few captions, and sets the
    ''' alignment of some cells. Each name must match a column that exists in the view, because the
    ''' indexer is used without any check. The grid's columns come from the data source bound in
    ''' SaveRecord, so this method depends on that binding having been made first.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        ' Hidden columns stay in the view and their data stays in the bound row, so code can still
        ' read them even though the user cannot see them.
        _gridView.Columns([Module].up(Of String)(1095008226UI)).Visible = False
        ' Only a few columns get a new caption; every other visible column keeps the header the
        ' view gave it.
        _gridView.Columns([Module].up(Of String)(2618783772UI)).Caption = [Module].ur(Of String)(2468532477UI)
        ' This column is centre-aligned, and SaveRecord later sets a summary display format on the
        ' same field name.
        _gridView.Columns([Module].ur(Of String)(2193243343UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _gridView.Columns([Module].us(Of String)(767958025UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3467699588UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1897792244UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(3357468650UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3069070885UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(462136887UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(2636788354UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(1922721971UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2844518837UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3386320474UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(809988986UI)).Caption = [Module].ut(Of String)(932020682UI)
        _gridView.Columns([Module].us(Of String)(4102618719UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(2160593824UI)).Caption = [Module].ur(Of String)(3020700160UI)
        _gridView.Columns([Module].us(Of String)(3658090878UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2960906760UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3968880050UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(641091915UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(360459417UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(990923832UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(59837189UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(2095049750UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(781100201UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(4270742563UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(2657198840UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(611620387UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3287558707UI)).Caption = [Module].ut(Of String)(1742547281UI)
        _gridView.Columns([Module].up(Of String)(3756292559UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3983722444UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(974763847UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(846921138UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1550576564UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(595985510UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3211926733UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(822799988UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1795917592UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3774075823UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3391888566UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(462334069UI)).Caption = [Module].ur(Of String)(2477906896UI)
        _gridView.Columns([Module].uq(Of String)(687150112UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(4117737713UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2334527132UI)).Caption = [Module].us(Of String)(2501161240UI)
        ' Far alignment right-aligns the cells of this column, and the same is done for one more
        ' column below.
        _gridView.Columns([Module].us(Of String)(973111102UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _gridView.Columns([Module].up(Of String)(1389302860UI)).Caption = [Module].us(Of String)(212272843UI)
        _gridView.Columns([Module].uq(Of String)(3271888227UI)).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _gridView.Columns([Module].uq(Of String)(3814635569UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3576896857UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(1282845065UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3339158145UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3766629521UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(939953796UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(894501107UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3452751238UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3631219975UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(1312741765UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(739752353UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1117016715UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(2109892144UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1486134683UI)).Caption = [Module].ur(Of String)(2170095282UI)
        _gridView.Columns([Module].ut(Of String)(2859424264UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3551097138UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(610827904UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(2006072397UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3400886822UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(1547743054UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1613977392UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3422854538UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(2719011646UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3428994551UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(1749968478UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1765293860UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(4249728103UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(128732290UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(1872413840UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(113275379UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(3035648510UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(599834181UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(4273459416UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2598109848UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1002331061UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2915817038UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1208685733UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(134288326UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(508433009UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2826583545UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(2817471658UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3564429202UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(1708147504UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2678339182UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(2348725586UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3073713228UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(349686429UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(4182318244UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(513730576UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(2161849300UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3404521577UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2042308771UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(2551861526UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2246653140UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(2593892487UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1885972911UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(3476134052UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(956828555UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(189690334UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(2790869562UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(3364056883UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2716676128UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(2958569725UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1236987062UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1256650416UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(1509106365UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(339958602UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(679471782UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1394780124UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1002331061UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(614338953UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2372623543UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2035560132UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1742479402UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(999236936UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(1621963801UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(2512675520UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1510607772UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(3218382303UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(122899561UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(2980643591UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(2624035523UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1554525691UI)).Visible = False
        _gridView.Columns([Module].ur(Of String)(2748727716UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(1940613614UI)).Caption = [Module].ur(Of String)(2394366539UI)
        _gridView.Columns([Module].up(Of String)(574360961UI)).Visible = False
        _gridView.Columns([Module].ut(Of String)(2829739476UI)).Visible = False
        _gridView.Columns([Module].up(Of String)(1016111695UI)).Visible = False
        _gridView.Columns([Module].us(Of String)(2041084493UI)).Visible = False
        _gridView.Columns([Module].uq(Of String)(313918321UI)).Visible = False
        ' This is the only column setting that depends on configuration, and its outcome is
        ' decided by comparing AppSettings.bwje with a stored string value.
        If AppSettings.bwje = [Module].up(Of String)(3772187615UI) Then
            ' Setting Visible to True here makes the column visible when the setting matches.
            _gridView.Columns([Module].up(Of String)(3089867293UI)).Visible = True
        Else
            ' When the setting does not match, this branch hides a column.
            _gridView.Columns([Module].ur(Of String)(3436351816UI)).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs a query built from the caller's condition and the two date pickers, binds the result to
    ''' _gridControl, sizes the columns to their contents, and adds a count summary. If no rows come
    ''' back, it also disables the print and add buttons.
    ''' </summary>
    Public Sub SaveRecord(ByVal condition As String, ByVal mode As Int32)
        ' Clearing keeps the same set object, so the grid's existing binding to its view stays
        ' valid while the rows are replaced.
        _editDataSet.Clear()
        ' The condition text is pasted into the statement exactly as given, and both dates are
        ' formatted with AppSettings.SqlDateFormat. The ToDatePicker value comes before the
        ' FromDatePicker value in the text, so the stored fragments decide which role each date
        ' plays.
        _sqlText = [Module].us(Of String)(3468037801UI) & condition & [Module].ut(Of String)(3885542987UI) &
                  Format(ToDatePicker.Value, AppSettings.SqlDateFormat) &
                  [Module].uq(Of String)(1790942887UI) & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & [Module].uq(Of String)(2654850089UI)
        DataAdapter.FillDataSet(_sqlText, _editDataSet)
        ' The grid's columns come from this view, which is why ConfigureGridColumns relies on this
        ' binding having been made first.
        _gridControl.DataSource = _editDataSet.Tables(0).DefaultView

        ' Auto width stretches columns to fill the view and would override best-fit widths.
        ' Turning it off first lets the widths computed on the next line stand, with horizontal
        ' scrolling used when they exceed the view.
        _gridView.OptionsView.ColumnAutoWidth = False
        ' Best fit measures the rows that are currently loaded, so it has to run after the
        ' DataSource assignment above to size columns to the new data.
        _gridView.BestFitColumns()
        ' A Count summary counts the rows of the view for this column, for example showing 25 when
        ' the query returns 25 rows.
        _gridView.Columns([Module].us(Of String)(1254516827UI)).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        ' This sets only the display format of the summary on the field that ConfigureGridColumns
        ' centre-aligns.
        _gridView.Columns([Module].ur(Of String)(2193243343UI)).SummaryItem.DisplayFormat = [Module].up(Of String)(95759940UI)

        ' The buttons are only ever disabled here. A later call that returns rows does not
        ' re-enable them, so they stay as they were.
        If _gridView.RowCount = 0 Then
            PrintButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the text of _countLabel into a number and passes it to SaveForm.
    ''' </summary>
    Public Sub RefreshCountLabel()
        ' Val reads only the leading number, so "12 rows" gives 12 and empty text gives 0. CInt
        ' then rounds half to even, so "2.5" becomes 2 and "3.5" becomes 4.
        SaveForm(CInt(Val(_countLabel.Text)))
    End Sub

    ''' <summary>
    ''' Sets up a stored procedure call, adds its parameters from the cells of one DetailGrid row
    ''' plus fixed blank, zero and null values, and then runs it. rowIndex must address an existing
    ''' row of DetailGrid, and every cell name used must exist in that grid.
    ''' </summary>
    Public Sub ExecuteInsertRecord(ByVal rowIndex As Integer, ByVal recordId As Int32)
        ' Parameters are added after SetCommand and before ExecuteCommand, so this call must come
        ' first for the parameters to belong to this command.
        DataAdapter.SetCommand([Module].uq(Of String)(4267421635UI), CommandKind.StoredProcedure)
        ' recordId is the only value that comes from the caller instead of the grid row.
        DataAdapter.AddParameter([Module].ur(Of String)(3094036845UI), SqlDataType.int, Val(recordId), ParamDirection.Input, True)
        ' Text cells go through CStr and Trim, so surrounding spaces are dropped, for example "
        ' A12 " is sent as "A12". Each such cell has to hold a value that CStr can convert,
        ' because a DBNull value makes CStr throw.
        DataAdapter.AddParameter([Module].ut(Of String)(585024866UI), SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells([Module].us(Of String)(819992442UI)).Value)), ParamDirection.Input, True)
        ' Numeric cells go through Val, which reads only the leading number, so "12.5kg" is sent
        ' as 12.5 and "1,234" is sent as 1 because the comma stops parsing.
        DataAdapter.AddParameter([Module].ut(Of String)(2713064077UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].uq(Of String)(832772430UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(768267072UI), SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells([Module].uq(Of String)(1420624726UI)).Value)), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ut(Of String)(3946756891UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].uq(Of String)(1290672888UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ut(Of String)(2080347788UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].uq(Of String)(1409542244UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(1560460531UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].ur(Of String)(1073568165UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(4267056232UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].ur(Of String)(1110213504UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].us(Of String)(51344909UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2372623543UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].us(Of String)(299578630UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2675437038UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(1821331120UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].up(Of String)(1050921746UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].uq(Of String)(3168162957UI), SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells([Module].up(Of String)(467192176UI)).Value)), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].us(Of String)(1633162153UI), SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells([Module].ut(Of String)(2768525572UI)).Value)), ParamDirection.Input, True)
        ' IIf sends DBNull when the cell holds Nothing, so an empty date cell reaches the
        ' procedure as a database null instead of failing a conversion. A cell that already holds
        ' DBNull passes through unchanged.
        DataAdapter.AddParameter([Module].ut(Of String)(1675896940UI), SqlDataType.DateTime, IIf(DetailGrid.Rows(rowIndex).Cells([Module].up(Of String)(3566428078UI)).Value Is Nothing, DBNull.Value, DetailGrid.Rows(rowIndex).Cells([Module].up(Of String)(3566428078UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].uq(Of String)(3617840662UI), SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells([Module].ut(Of String)(4193377842UI)).Value)), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].us(Of String)(912230315UI), SqlDataType.DateTime, IIf(DetailGrid.Rows(rowIndex).Cells([Module].ur(Of String)(3853454544UI)).Value Is Nothing, DBNull.Value, DetailGrid.Rows(rowIndex).Cells([Module].ur(Of String)(3853454544UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(3625728254UI), SqlDataType.varchar, Trim(CStr(DetailGrid.Rows(rowIndex).Cells([Module].us(Of String)(1410620078UI)).Value)), ParamDirection.Input, True)
        ' From here on, most parameters are fixed values that do not depend on the row: empty
        ' strings for text, 0 for numbers and DBNull for the date.
        DataAdapter.AddParameter([Module].up(Of String)(3731538163UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].uq(Of String)(2904624526UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].up(Of String)(3486189707UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ut(Of String)(753824184UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ut(Of String)(1128590244UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].up(Of String)(3657850528UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(841120120UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].uq(Of String)(1446851294UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].up(Of String)(1779087477UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].us(Of String)(3936265325UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].uq(Of String)(1544330712UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ut(Of String)(2223203636UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ut(Of String)(3894808512UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].uq(Of String)(1090243226UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(3268418926UI), SqlDataType.float, 0, ParamDirection.Input, True)
        ' The date parameter is given DBNull directly, so this argument is always null for this
        ' call.
        DataAdapter.AddParameter([Module].ut(Of String)(2230624833UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].up(Of String)(1896593224UI), SqlDataType.int, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].up(Of String)(3537874517UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ut(Of String)(1134237329UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(2720259004UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(2354749965UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].uq(Of String)(3498552714UI), SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ur(Of String)(2542767506UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].uq(Of String)(3627969901UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' This reads the same cell that also supplies an earlier float parameter, so one grid
        ' value feeds two arguments of the procedure.
        DataAdapter.AddParameter([Module].us(Of String)(2438155913UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2372623543UI)).Value), ParamDirection.Input, True)
        DataAdapter.AddParameter([Module].ut(Of String)(918943623UI), SqlDataType.float, Val(DetailGrid.Rows(rowIndex).Cells([Module].us(Of String)(227347669UI)).Value), ParamDirection.Input, True)
        ' ExecuteCommand runs with every parameter added above. Nothing from the call is returned
        ' or read back here, so the method gives the caller no result.
        DataAdapter.ExecuteCommand()
    End Sub
End Class
