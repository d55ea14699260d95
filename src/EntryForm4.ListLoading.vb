Partial Public Class EntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the report query result; LoadReport clears and refills it and binds GridTwo to its
    ''' first table's default view.
    ''' </summary>
    Dim _reportData As New DataSet
    ''' <summary>
    ''' Shared by every FillComboFromLookupData call, so clearing it for a refill also empties any
    ''' combo already bound to it until the new rows arrive.
    ''' </summary>
    Dim _lookupData As New DataSet
    ''' <summary>
    ''' Reused the same way by FillComboFromColumnData.
    ''' </summary>
    Dim _columnData As New DataSet
    ''' <summary>
    ''' Runs every query in this file: FillDataSet fills a given set, ExecuteSql runs a statement
    ''' and ExecuteScalar returns one value.
    ''' </summary>
    Dim _dataAccess As New DataAccess3
    ''' <summary>
    ''' Checked by LoadReport; while it is False, each load reapplies ConfigureGridColumns.
    ''' </summary>
    Dim _gridConfigured As Boolean

    Friend SearchTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' LoadReport disables this and ExportButton when GridViewTwo comes back empty.
    ''' </summary>
    Friend PrintButton As System.Windows.Forms.Button
    Friend ExportButton As System.Windows.Forms.Button
    Friend FilterTextBox As System.Windows.Forms.TextBox
    Friend CaptionLabel As System.Windows.Forms.Label
    Friend CodeLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' Fills the mode labels and NoteBox for LookUpTwo's current selection. The code read from a
    ''' LookUpTwo column goes into CodeLabel first, and every later step depends on it. isNew picks
    ''' one label-and-query set; otherwise AppSettings.CurrentCode decides between two more. Each
    ''' branch refills NoteBox and restores AppSettings.NoteIndex, and FieldLabel33 is set last from
    ''' another column.
    ''' </summary>
    Public Sub RefreshModeLabels(ByVal isNew As Boolean)

        SetControlText(CodeLabel, ToStringValue(GetColumnValueOf(LookUpTwo, [Module].ur(Of String)(1259697004UI))))

        ' CompareStrings returning 0 means the texts match. On that match a message is shown and
        ' the method returns before TypeLabel, CaptionLabel, NoteBox or FieldLabel33 change, so
        ' they keep their earlier values.
        If CompareStrings(GetControlText(CodeLabel), "", False) = 0 Then
            ShowMessage([Module].up(Of String)(338356825UI), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        If isNew Then
            SetControlText(TypeLabel, [Module].ur(Of String)(3889132448UI))
            SetControlText(CaptionLabel, [Module].ur(Of String)(205596430UI))

            ' FillComboFromLookupData rebinds NoteBox, which drops the previous selection, so the
            ' stored AppSettings.NoteIndex is applied right after.
            Call FillComboFromLookupData(NoteBox, [Module].uq(Of String)(4264143314UI))
            SetSelectedIndex(NoteBox, ParseInt(AppSettings.NoteIndex))

        Else

            ' When the current code matches the code just read, the second label-and-query set is
            ' used; any other code takes the third.
            If CompareStrings(AppSettings.CurrentCode, GetControlText(CodeLabel), False) = 0 Then
                SetControlText(TypeLabel, [Module].us(Of String)(2135257274UI))
                SetControlText(CaptionLabel, [Module].ut(Of String)(206587704UI))

                Call FillComboFromLookupData(NoteBox, [Module].uq(Of String)(243975148UI))
                SetSelectedIndex(NoteBox, ParseInt(AppSettings.NoteIndex))


            Else
                SetControlText(TypeLabel, [Module].up(Of String)(1301828296UI))
                SetControlText(CaptionLabel, [Module].ur(Of String)(1515914929UI))

                Call FillComboFromLookupData(NoteBox, [Module].ur(Of String)(1246176642UI))
                SetSelectedIndex(NoteBox, ParseInt(AppSettings.NoteIndex))
            End If


        End If

        ' Reached in every branch that passes the early check; combines a fixed prefix with a
        ' second LookUpTwo column value.
        SetControlText(FieldLabel33, ToStringValue(ConcatObjects([Module].ut(Of String)(2238116246UI), GetColumnValueOf(LookUpTwo, [Module].ur(Of String)(3735318816UI)))))
    End Sub


    ''' <summary>
    ''' Hides, renames and centers GridViewTwo columns by name once the report columns exist. Each
    ''' statement looks its column up separately, so the statements do not depend on one another's
    ''' order. A hidden column still receives its caption and alignment, which show if it is made
    ''' visible again.
    ''' </summary>
    Public Sub ConfigureGridColumns()

        ' This block hides the columns not meant for display, with captions set on two of them
        ' along the way.
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(3721532524UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(2131886025UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(357651871UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(3128440461UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(3018413416UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(1631229326UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(2325549671UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1208103315UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1021547564UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3111548672UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(356654101UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1783896999UI)), False)
        ' A column that stays visible gets its caption in the middle of the hiding block.
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1901390199UI)), [Module].us(Of String)(2762123734UI))
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(1400366248UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(3634987647UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(3512480823UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(418245998UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3943634164UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(108273651UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1931684582UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1259697004UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1468973904UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(2570898127UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(3527323217UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2691378775UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(3346061421UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(3720274339UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3028608274UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(2672000206UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2925138447UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(2523617294UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1274535745UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2565285892UI)), False)
        ' Another visible column is renamed in passing.
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(3194782793UI)), [Module].uq(Of String)(2963965967UI))
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1789637893UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(4260159838UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2607316853UI)), False)
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(3281409873UI)), [Module].uq(Of String)(2332024118UI))
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(679471782UI)), False)
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2874507803UI)), [Module].up(Of String)(2363166245UI))
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(3847625407UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(715279264UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(3368965267UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1482335518UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1439077204UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3669966494UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(341099015UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(3507779764UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2480610606UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(2152574998UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(2527341058UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1099867924UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1423431080UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1578909921UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(1337684328UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(907685243UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2018270035UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(4244250839UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(3368358705UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(747606609UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(1182251296UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3896622724UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(65374313UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(407941201UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(3834659699UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2371540044UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1464671632UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(670132251UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1426851543UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1940572465UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(296941086UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(3789814649UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(925817669UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(2694941671UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(3313481292UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(4050685238UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1188267635UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1604960126UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(3133538321UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(1722136795UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2521851158UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(1638104960UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(1756974316UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(418070440UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1233187897UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1212485866UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(2746626481UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(3963714834UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(3933627170UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(2025100745UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3875411003UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(4232019071UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(2849519671UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2588100350UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3762082888UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(1100898859UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(983749636UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(2302852043UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1363587389UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(2271126229UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(1678621916UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(3183729714UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(3419729026UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(3539216357UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(2115469013UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3410062818UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(3401036686UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1994665168UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1874364422UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(746473203UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(299133025UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(3311444365UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1912139082UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(681608871UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2638661352UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(865719253UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2425876046UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(2299783163UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(3029569774UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(2104414645UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(3052386501UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(924168679UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1985452121UI)), False)
        SetColumnVisible(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1092292523UI)), False)

        ' Caption changes for displayed columns. The column named first here was hidden earlier in
        ' this method, so its caption matters only if it is shown again.
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(3128440461UI)), [Module].us(Of String)(3794990213UI))
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(1696101298UI)), [Module].up(Of String)(577086654UI))
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(3145135960UI)), [Module].us(Of String)(2030834350UI))
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(2751486179UI)), [Module].ut(Of String)(397720829UI))
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(2908218708UI)), [Module].uq(Of String)(2549504352UI))
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(1082069525UI)), [Module].us(Of String)(3472698026UI))
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(769361798UI)), [Module].us(Of String)(4011645335UI))
        SetColumnCaption(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(843121973UI)), [Module].ur(Of String)(256245768UI))

        ' Centers the cell text of chosen columns, one of which was hidden earlier.
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1778308251UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(3153784238UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].uq(Of String)(557198274UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(1972613165UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].us(Of String)(1985452121UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(2613248215UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].ur(Of String)(3836110771UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(1054237842UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(1429003902UI)))), DevExpress.Utils.HorzAlignment.Center)
    End Sub


    ''' <summary>
    ''' Rebuilds the report grid. _reportData is cleared first, one of two queries is built
    ''' depending on AppSettings.ReportMode, and GridTwo is bound to the first result table's
    ''' default view. The grid is then sized and given its summaries and row-count label, configured
    ''' when _gridConfigured is False, and has export and print disabled when no rows return.
    ''' </summary>
    Public Sub LoadReport(ByVal selectText As String, ByVal orderText As String)


        ' Clearing first keeps rows from the previous load out of the new result.
        ClearDataSet(_reportData)

        If CompareStrings(AppSettings.ReportMode, [Module].up(Of String)(2615320866UI), False) = 0 Then

            ' In this mode the query is keyed by a named cell of the current SessionInfo row on
            ' ListingForm, and ReportFilter is cleared so no earlier filter carries over.
            _sqlText = ToStringValue(ConcatObjects(ConcatThree([Module].ur(Of String)(3552667933UI), selectText, [Module].ut(Of String)(2778001745UI)), GetCellValue(GetCellByName(GetRowCells(GetCurrentRow(My.Forms.ListingForm.SessionInfo)), [Module].us(Of String)(3543405224UI)))))
            AppSettings.ReportFilter = ""

        Else
            Dim filter As String

            filter = ""


            ' Otherwise the query combines selectText, both picker dates in
            ' AppSettings.DateFormat, the trimmed search text (used twice) and filter text with
            ' quotes doubled, the local filter, the branch id and orderText. selectText and
            ' orderText are inserted as given, so callers must pass finished SQL fragments.
            _sqlText = ConcatStrings(New String() {[Module].us(Of String)(3468037801UI), selectText, [Module].uq(Of String)(2534252464UI), FormatValue(GetPickerValue(ToPicker), AppSettings.DateFormat), [Module].ut(Of String)(2165616949UI), FormatValue(GetPickerValue(FromPicker), AppSettings.DateFormat), [Module].us(Of String)(1561038595UI), Replace(TrimText(GetControlText(SearchTextBox)), "'", "''"), [Module].ur(Of String)(1030151103UI), Replace(TrimText(GetControlText(SearchTextBox)), "'", "''"), [Module].ur(Of String)(2864444937UI), Replace(TrimText(GetControlText(FilterTextBox)), "'", "''"), [Module].ur(Of String)(3267612757UI), filter, [Module].uq(Of String)(2074739796UI), IntToText(AppSettings.BranchId), orderText})


        End If

        ' _sqlText holds the statement just built, and the fill reads it immediately, so no other
        ' query may be assigned to it in between.
        _dataAccess.FillDataSet(_sqlText, _reportData)

        ' Binding the table's DefaultView means grid sorting and filtering act on that view. A
        ' query returning no table fails at GetTableAt.
        SetDataSource(GridTwo, GetDefaultView(GetTableAt(GetTables(_reportData), 0)))

        ' Auto width is switched off before fitting, so each column takes its content width and
        ' the grid scrolls horizontally instead of squeezing columns.
        SetColumnAutoWidth(GetOptionsView(GridViewTwo), False)

        BestFitColumns(GridViewTwo)

        ' One column shows the row count in its footer; another gets a display format for its
        ' summary.
        SetSummaryType(GetSummaryItem(GetColumnByName(GetColumns(GridViewTwo), [Module].up(Of String)(1778308251UI))), DevExpress.Data.SummaryItemType.Count)

        SetDisplayFormat(GetSummaryItem(GetColumnByName(GetColumns(GridViewTwo), [Module].ut(Of String)(699882268UI))), [Module].up(Of String)(95759940UI))

        ' The label counts rows in the fetched table, not the filtered grid view: 12 fetched rows
        ' show 12 even if a filter hides some.
        SetControlText(FieldLabel36, ConcatText([Module].ur(Of String)(552402799UI), IntToText(GetRowCount(GetRows(GetTableAt(GetTables(_reportData), 0))))))

        If _gridConfigured = False Then
            Call ConfigureGridColumns()
        End If

        ' This method only disables the buttons; it does not re-enable them when a later load
        ' returns rows.
        If GetGridRowCount(GridViewTwo) = 0 Then

            SetEnabled(ExportButton, False)
            SetEnabled(PrintButton, False)
        End If

    End Sub

    ''' <summary>
    ''' Fills a combo from a fresh DataSet, using column 0 as the value member and column 1 as the
    ''' display member, so the query must return at least two columns in that order. Each call
    ''' creates its own set and disposes it after binding, so combos filled this way share no data.
    ''' </summary>
    Public Sub FillComboFromNewData(ByVal combo As ComboBox, ByVal sql As String)
        Dim data As DataSet = CreateDataSet()

        ClearDataSet(data)

        _sqlText = sql
        _dataAccess.FillDataSet(_sqlText, data)

        SetComboDataSource(combo, GetDefaultView(GetTableAt(GetTables(data), 0)))
        SetValueMember(combo, GetColumnName(GetColumnAt(GetTableColumns(GetTableAt(GetTables(data), 0)), 0)))
        SetDisplayMember(combo, GetColumnName(GetColumnAt(GetTableColumns(GetTableAt(GetTables(data), 0)), 1)))

        DisposeDataSet(data)

    End Sub


    ''' <summary>
    ''' Binds the same way as FillComboFromNewData but through the shared _lookupData, so each call
    ''' replaces the rows seen by any combo bound through it. RefreshModeLabels fills NoteBox this
    ''' way.
    ''' </summary>
    Public Sub FillComboFromLookupData(ByVal combo As ComboBox, ByVal sql As String)

        ClearDataSet(_lookupData)

        _sqlText = sql
        _dataAccess.FillDataSet(_sqlText, _lookupData)

        SetComboDataSource(combo, GetDefaultView(GetTableAt(GetTables(_lookupData), 0)))
        SetValueMember(combo, GetColumnName(GetColumnAt(GetTableColumns(GetTableAt(GetTables(_lookupData), 0)), 0)))
        SetDisplayMember(combo, GetColumnName(GetColumnAt(GetTableColumns(GetTableAt(GetTables(_lookupData), 0)), 1)))

    End Sub


    ''' <summary>
    ''' Uses the shared _columnData and displays column 3 while taking column 0 as the value, so the
    ''' query must return at least four columns.
    ''' </summary>
    Public Sub FillComboFromColumnData(ByVal combo As ComboBox, ByVal sql As String)


        ClearDataSet(_columnData)

        _sqlText = sql
        _dataAccess.FillDataSet(_sqlText, _columnData)

        SetComboDataSource(combo, GetDefaultView(GetTableAt(GetTables(_columnData), 0)))
        SetValueMember(combo, GetColumnName(GetColumnAt(GetTableColumns(GetTableAt(GetTables(_columnData), 0)), 0)))
        SetDisplayMember(combo, GetColumnName(GetColumnAt(GetTableColumns(GetTableAt(GetTables(_columnData), 0)), 3)))

    End Sub


    ''' <summary>
    ''' Fills the combo with plain text items instead of binding: a fixed first item, then column 1
    ''' of each row in query order. Three rows give four items, and an empty result leaves only the
    ''' fixed item; column 0 is not used.
    ''' </summary>
    Public Sub FillComboFromYearRange(ByVal combo As ComboBox, ByVal sql As String)
        Dim data As DataSet = CreateDataSet()

        ClearDataSet(data)

        _sqlText = sql
        _dataAccess.FillDataSet(_sqlText, data)

        ' Existing items are cleared first so repeated calls do not stack entries.
        ClearItems(GetItems(combo))
        AddItem(GetItems(combo), [Module].us(Of String)(11931862UI))

        For index As Integer = 0 To GetRowCount(GetRows(GetTableAt(GetTables(data), 0))) - 1
            AddItem(GetItems(combo), ObjectToText(GetRowItem(GetRowAt(GetRows(GetTableAt(GetTables(data), 0)), index), 1)))
        Next

        DisposeDataSet(data)

    End Sub


    ''' <summary>
    ''' Writes one name/value pair with a single statement. Only the value has its single quotes
    ''' doubled; name is inserted as is, so callers must pass a name without quotes.
    ''' </summary>
    Public Sub SaveSetting(ByVal name As String, ByVal value As String)

        _sqlText = ConcatStrings(New String() {[Module].up(Of String)(2852815563UI), name, [Module].ut(Of String)(3039403651UI), Replace(value, "'", "''"), [Module].uq(Of String)(4105648087UI)})
        _dataAccess.ExecuteSql(_sqlText)

    End Sub


    ''' <summary>
    ''' Looks up one value for the current period, the branch and the code in DetailTextBox8, and
    ''' writes it into NameTextBox. OnClosingUpdateStatus calls this when NameTextBox reads as 0,
    ''' then appends the result to DetailTextBox8's text.
    ''' </summary>
    Public Sub LoadResultDetail()

        ' Each period bound is formatted with its own pattern, and only the DetailTextBox8 text is
        ' trimmed and has its quotes doubled.
        _sqlText = ConcatStrings(New String() {[Module].ut(Of String)(3512691471UI), FormatValue(AppSettings.PeriodStart, [Module].uq(Of String)(1992396207UI)), [Module].uq(Of String)(1893963546UI), FormatValue(AppSettings.PeriodEnd, [Module].us(Of String)(635389999UI)), [Module].ur(Of String)(3487576966UI), IntToText(AppSettings.BranchId), [Module].ut(Of String)(2358708503UI), Replace(TrimText(GetControlText(DetailTextBox8)), "'", "''"), [Module].ur(Of String)(1984818619UI)})
        SetControlText(NameTextBox, ToStringValue(_dataAccess.ExecuteScalar(_sqlText)))

    End Sub


End Class
