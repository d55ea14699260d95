' Runs a trip search, shows the selected trip in edit controls, fills detail boxes and counters,
' and loads the combo boxes. Search builds a call to uv_5000_View from the filter controls, binds
' the result to dgvDanh_Sach, and configures that grid's columns the first time only. BindFields
' copies the grid's current row into the controls and then calls LoadDetails, InitHeader,
' InitFooter and LoadCounts in that order. LoadCounts and BindFields both find a row in da_Don_Vi
' by ComboBoxFour's selected index, so LoadSourceList has to fill that dataset first. Every query
' method overwrites the shared sSQL field, and all database access goes through obj.
Partial Public Class DataEntryForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the search result from Search; its first table's default view is the data source of
    ''' dgvDanh_Sach.
    ''' </summary>
    Dim da_Danh_Sach As New System.Data.DataSet
    ''' <summary>
    ''' Source rows for ComboBoxFour. It is kept as a field because LoadCounts and BindFields later
    ''' read a row of its first table by the combo's selected index.
    ''' </summary>
    Dim da_Don_Vi As New System.Data.DataSet
    ''' <summary>
    ''' Holds the result of the query in LoadDetails; only row 0 of its first table is read.
    ''' </summary>
    Dim da_Don_Gia As New System.Data.DataSet
    ''' <summary>
    ''' Every query in this class goes through this object, either by DataBaseToDatasetWithQUERRY
    ''' into a DataSet or by CountResult for a single count.
    ''' </summary>
    Dim obj As New DataAccess3
    ''' <summary>
    ''' Shared query text. Each method overwrites it before running its own query, so its contents
    ''' are only meaningful right after the method that built it.
    ''' </summary>
    Dim sSQL As String

    Dim bLoadedDataForGrid As Boolean  '#True after Load data first time

    ''' <summary>
    ''' Passed through ToText as the second argument of each count query in LoadCounts.
    ''' </summary>
    Dim iQuyet_Toan As Integer
    ''' <summary>
    ''' These three counters are reset to 0 at the start of every LoadCounts call. Each is then
    ''' filled by one count query, or stays 0 when its branch is not taken.
    ''' </summary>
    Dim iSo_Luot_Cuoc_Tang As Integer
    Dim iSo_Luot_Cuoc_Giam As Integer
    Dim iSo_Ket_Hoa_Don As Integer

    Friend dtpThoi_Gian_Tu As New System.Windows.Forms.DateTimePicker
    Friend Label262 As New System.Windows.Forms.Label
    Friend Label225 As New System.Windows.Forms.Label
    Friend Label276 As New System.Windows.Forms.Label
    Friend dtpThoi_Gian_Khoi_Hanh As New System.Windows.Forms.DateTimePicker
    Friend dtpThoi_Gian_Den As New System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Filled row by row in LoadPreviewGrid rather than bound to a data source, so its rows are
    ''' rebuilt on every call.
    ''' </summary>
    Friend dgvCachTinh As New System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Bound in Search to the first table of da_Danh_Sach; BindFields and LoadDetails read values
    ''' from its current row.
    ''' </summary>
    Friend dgvDanh_Sach As New System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Runs a search where e is the first argument of uv_5000_View. The following arguments are the
    ''' user id, dtpThoi_Gian_Den and dtpThoi_Gian_Khoi_Hanh formatted with
    ''' AppSettings.DateTimeFormat, then the ComboBoxFive value and two text box filters. Every
    ''' argument is wrapped in single quotes, and the free-text ones pass through QuoteLiteral. For
    ''' example, e = "abc" starts the text as uv_5000_View
    ''' 'abc','&lt;user&gt;','&lt;date&gt;','&lt;date&gt;'.
    ''' </summary>
    Public Sub Search(ByVal e As String)
        ' The dataset is cleared before the refill so the grid shows only this search's rows.
        ClearDataSet(da_Danh_Sach)
        sSQL = ConcatStrings(New String() {"uv_5000_View '", QuoteLiteral(e), "','", QuoteLiteral(ToText(AppSettings.UserId)), "','", FormatText(GetPickerValue(dtpThoi_Gian_Den), AppSettings.DateTimeFormat), "','", FormatText(GetPickerValue(dtpThoi_Gian_Khoi_Hanh), AppSettings.DateTimeFormat), "'"})
        ' The argument from ComboBoxFive is passed as typed when this comparison is nonzero, and
        ' as an empty literal otherwise, so the two text filters that follow always keep their
        ' positions in the argument list.
        If CompareText(GetText(ComboBoxFive), "", False) <> 0 Then
            sSQL = JoinFour(sSQL, ",'", QuoteLiteral(GetText(ComboBoxFive)), "'")
        Else
            sSQL = ConcatText(sSQL, ",''")
        End If
        ' Both branches trim the text box value and quote it. The first branch also applies
        ' SubstringFrom(..., 1) to the trimmed text, so any leading spaces are removed before the
        ' position is counted.
        If StartsWithText(GetText(TextBoxTwentyNine), "") Then
            sSQL = JoinFour(sSQL, " ,'", QuoteLiteral(SubstringFrom(TrimText(GetText(TextBoxTwentyNine)), 1)), "'")
        Else
            sSQL = JoinFour(sSQL, " ,'", QuoteLiteral(TrimText(GetText(TextBoxTwentyNine))), "'")
        End If
        ' Same two-way handling as the filter above, applied to TextBoxTwentyEight; it becomes the
        ' last argument of the call.
        If StartsWithText(GetText(TextBoxTwentyEight), "") Then
            sSQL = JoinFour(sSQL, " ,'", QuoteLiteral(SubstringFrom(TrimText(GetText(TextBoxTwentyEight)), 1)), "'")
        Else
            sSQL = JoinFour(sSQL, " ,'", QuoteLiteral(TrimText(GetText(TextBoxTwentyEight))), "'")
        End If
        sSQL = ConcatText(sSQL, "")
        ' Executes the assembled call text and fills da_Danh_Sach with its result.
        obj.DataBaseToDatasetWithQUERRY(sSQL, da_Danh_Sach)
        SetDataSource(dgvDanh_Sach, GetDefaultView(GetTable(GetTables(da_Danh_Sach), 0)))
        ' Column setup must come after the bind because ConfigureResultGrid looks up dgvDanh_Sach
        ' columns by name. The flag makes it run only on the first search, and later searches keep
        ' those column settings.
        If bLoadedDataForGrid = False Then
            ConfigureResultGrid()
            bLoadedDataForGrid = True
        End If
        ' The trip count is taken from the grid's rows after binding. For example, 12 result rows
        ' make LabelThirty read "Số chuyến: 12".
        SetText(LabelThirty, ConcatText("Số chuyến: ", ToText(GetRowCount(GetRows(dgvDanh_Sach)))))
    End Sub
    ''' <summary>
    ''' Makes free text fit inside a single-quoted argument. Nothing becomes an empty string, and
    ''' each single quote is doubled, so it's becomes it''s and the text stays inside its
    ''' surrounding quotes.
    ''' </summary>
    Private Shared Function QuoteLiteral(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Recomputes the three counters for the trip shown in the controls. It reads Label225 and
    ''' Label262, which BindFields fills first, and ComboBoxFour's selected index, which must
    ''' address a row of da_Don_Vi's first table.
    ''' </summary>
    Public Sub LoadCounts()
        iSo_Luot_Cuoc_Tang = 0
        iSo_Luot_Cuoc_Giam = 0
        iSo_Ket_Hoa_Don = 0

        ' The tendonvi field of the da_Don_Vi row at the combo's selected index decides which
        ' count queries run.
        Dim iTen_Don_Vi As Object = GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Don_Vi), 0)), GetSelectedIndex(ComboBoxFour)), "tendonvi")
        ' The xetaithang12 value runs one query with CountCodeOne, and xebus runs two with
        ' CountCodeTwo and CountCodeThree. Any other value runs none and leaves all three counters
        ' at 0. With Label225 = 15, iQuyet_Toan = 0 and Label262 = 7, the text becomes
        ' sp_51001_Insert '15','0','7','<code>'.
        If ObjectEquals(iTen_Don_Vi, "xetaithang12", False) Then
            sSQL = ConcatStrings(New String() {"sp_51001_Insert '", NumberToText(ToNumber(GetText(Label225))), "','", ToText(iQuyet_Toan), "','", NumberToText(ToNumber(GetText(Label262))), "','", AppSettings.CountCodeOne, "'"})
            ' The value from CountResult is converted with ToInt before it is stored.
            iSo_Luot_Cuoc_Tang = ToInt(obj.CountResult(sSQL))
        ElseIf ObjectEquals(iTen_Don_Vi, "xebus", False) Then
            ' Both xebus queries use the same first three arguments and differ only in the code,
            ' so their results go to separate counters.
            sSQL = ConcatStrings(New String() {"sp_51001_Insert '", NumberToText(ToNumber(GetText(Label225))), "','", ToText(iQuyet_Toan), "','", NumberToText(ToNumber(GetText(Label262))), "','", AppSettings.CountCodeTwo, "'"})
            iSo_Luot_Cuoc_Giam = ToInt(obj.CountResult(sSQL))
            sSQL = ConcatStrings(New String() {"sp_51001_Insert '", NumberToText(ToNumber(GetText(Label225))), "','", ToText(iQuyet_Toan), "','", NumberToText(ToNumber(GetText(Label262))), "','", AppSettings.CountCodeThree, "'"})
            iSo_Ket_Hoa_Don = ToInt(obj.CountResult(sSQL))
        End If
    End Sub
    ''' <summary>
    ''' Copies the current row of dgvDanh_Sach into the edit controls. Text cells go through
    ''' ObjectToText, date cells through ToDateValue, and the combo value through CopyObjectValue.
    ''' The order of steps matters: ComboBoxFour is set before its selected index is read further
    ''' down, and Label225 and Label262 are set before LoadCounts reads them.
    ''' </summary>
    Public Sub BindFields()
        SetText(Label225, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(ComboBoxThree, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(ComboBoxOne, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(ComboBoxTwo, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(TextBoxEight, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(Label262, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ' TextBoxSix gets two cell values joined by nested ConcatObjects calls. TextBoxSeven below
        ' joins five cells the same way, and TextBoxThree joins two.
        SetText(TextBoxSix, ObjectToText(ConcatObjects(ConcatObjects(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), "")), ""), GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), "")))))
        SetText(TextBoxSeven, ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), "")), ""), GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))), ""), GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))), ""), GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))), ""), GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), "")))))
        SetText(LabelThree, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(TextBoxThree, ObjectToText(ConcatObjects(ConcatObjects(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), "")), ""), GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), "")))))
        SetText(TextBoxFive, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ' Date cells are converted with ToDateValue before they are assigned to the pickers.
        SetPickerValue(_endDatePicker, ToDateValue(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetPickerValue(dtpThoi_Gian_Tu, ToDateValue(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ' Setting ComboBoxFour's selected value here changes its selected index. The index is read
        ' next to pick the da_Don_Vi row, so this line must stay before that lookup.
        SetSelectedValue(ComboBoxFour, CopyObjectValue(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(TextBoxFour, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetPickerValue(_startDatePicker, ToDateValue(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(TextBoxTwo, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(TextBoxOne, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(TextBoxTwentyOne, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ' The field read from da_Don_Vi's row at the new selected index decides which branch fills
        ' the four text boxes below.
        Dim iTen_Don_Vi As Object = GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Don_Vi), 0)), GetSelectedIndex(ComboBoxFour)), "")
        ' The branches are tested top to bottom and only the first match runs. The last branch
        ' blanks the four boxes, and if no branch matches they keep their previous text.
        If ObjectEquals(iTen_Don_Vi, "", False) Then
            SetText(TextBoxTwentySix, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyFive, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyFour, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyThree, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ElseIf ObjectEquals(iTen_Don_Vi, "xebus", False) Then
            SetText(TextBoxTwentySix, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyFive, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyFour, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyThree, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ElseIf ObjectEquals(iTen_Don_Vi, "", False) Then
            SetText(TextBoxTwentySix, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyFive, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyFour, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyThree, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ElseIf ObjectEquals(iTen_Don_Vi, "", False) Then
            SetText(TextBoxTwentySix, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyFive, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyFour, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwentyThree, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ElseIf ToBool(ToBool(CompareObjects(iTen_Don_Vi, "", False)) OrElse ToBool(CompareObjects(iTen_Don_Vi, "", False))) Then
            SetText(TextBoxTwentySix, "")
            SetText(TextBoxTwentyFive, "")
            SetText(TextBoxTwentyFour, "")
            SetText(TextBoxTwentyThree, "")
        End If
        ' These two boxes are filled from the row whichever branch ran above.
        SetText(TextBoxTwentyTwo, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(TextBoxTwentySeven, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        ' These four calls run only after every field above is set, so LoadDetails and LoadCounts
        ' see this row's values.
        LoadDetails()
        InitHeader()
        InitFooter()
        LoadCounts()
    End Sub
    ''' <summary>
    ''' Fills the detail boxes for the current grid row. It first sets LabelTwenty and Label276,
    ''' then checks a numeric cell value: above 0 it runs a lookup query and fills twelve boxes,
    ''' otherwise it blanks the same twelve boxes.
    ''' </summary>
    Public Sub LoadDetails()
        SetText(LabelTwenty, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
        SetText(Label276, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))

        ' The cell value is copied and converted to a number before the comparison, so zero or a
        ' negative value goes to the clearing path below.
        If ToNumberObject(CopyObjectValue(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), "")))) > 0 Then
            ClearDataSet(da_Don_Gia)
            ' The query text is a prefix joined to a cell value of the current row, and the result
            ' replaces the contents of da_Don_Gia.
            sSQL = ObjectToText(ConcatObjects("", GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            obj.DataBaseToDatasetWithQUERRY(sSQL, da_Don_Gia)
            ' Only row 0 of the result is read; any further rows are ignored. TextBoxTwenty gets
            ' one field of that row, and TextBoxNine gets three fields joined by ConcatObjects.
            SetText(TextBoxTwenty, ObjectToText(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Don_Gia), 0)), 0), "")))
            SetText(TextBoxNine, ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects("", GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Don_Gia), 0)), 0), "")), ""), ""), GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Don_Gia), 0)), 0), "")), ""), ""), GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Don_Gia), 0)), 0), ""))))
            ' The remaining ten boxes come straight from the grid's current row, not from
            ' da_Don_Gia.
            SetText(TextBoxEighteen, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxSixteen, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxFifteen, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxSeventeen, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxNineteen, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTwelve, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxThirteen, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxTen, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxEleven, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            SetText(TextBoxFourteen, ObjectToText(GetCellValue(GetCellByName(GetCells(GetCurrentRow(dgvDanh_Sach)), ""))))
            ' The early return keeps the clearing block below from wiping the values just written.
            Return
        End If
        ' Reached when the checked value is 0 or less. For example, a value of 0 leaves all twelve
        ' boxes empty.
        SetText(TextBoxTwenty, "")
        SetText(TextBoxNine, "")
        SetText(TextBoxEighteen, "")
        SetText(TextBoxSixteen, "")
        SetText(TextBoxFifteen, "")
        SetText(TextBoxSeventeen, "")
        SetText(TextBoxNineteen, "")
        SetText(TextBoxTwelve, "")
        SetText(TextBoxThirteen, "")
        SetText(TextBoxTen, "")
        SetText(TextBoxEleven, "")
        SetText(TextBoxFourteen, "")
    End Sub
    Public Sub InitHeader()

    End Sub
    Public Sub InitFooter()

    End Sub
    ''' <summary>
    ''' Rebuilds dgvCachTinh from a query built from Label262 and then Label225, both converted
    ''' through ToNumber and NumberToText. That order is the reverse of the one LoadCounts uses, so
    ''' the two labels must keep these positions.
    ''' </summary>
    Public Sub LoadPreviewGrid()
        sSQL = ConcatStrings(New String() {"", NumberToText(ToNumber(GetText(Label262))), "", NumberToText(ToNumber(GetText(Label225))), ""})
        ' A new dataset on each call means rows from an earlier preview never mix in.
        Dim da_Cach_Tinh As DataSet = CreateDataSet()
        obj.DataBaseToDatasetWithQUERRY(sSQL, da_Cach_Tinh)
        ' The grid is emptied before the loop and each pass adds exactly one row, so grid row i
        ' always lines up with data row i.
        ClearRows(GetRows(dgvCachTinh))
        ' The bound is the row count minus 1. For example, 3 data rows give i = 0, 1, 2 and three
        ' grid rows, and an empty table gives a bound of -1, so the loop body never runs.
        For i As Integer = 0 To GetTableRowCount(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0))) - 1
            AddRow(GetRows(dgvCachTinh))
            ' Each new row starts with a fixed 0 and True in its first two cells, then gets
            ' seventeen values copied from data row i.
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), 0)
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), True)
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
            SetCellValue(GetCellByName(GetCells(GetRowAt(GetRows(dgvCachTinh), i)), ""), CopyObjectValue(GetFieldValue(GetDataRow(GetDataRows(GetTable(GetTables(da_Cach_Tinh), 0)), i), "")))
        Next
    End Sub
    ''' <summary>
    ''' Sets column visibility, header text and alignment on dgvDanh_Sach, with MiddleCenter for
    ''' some columns and MiddleRight for others. Search calls it once, after the first bind, because
    ''' each column is looked up by name in the bound grid.
    ''' </summary>
    Public Sub ConfigureResultGrid()
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleCenter)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleCenter)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleCenter)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleCenter)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleCenter)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleRight)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleRight)
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleRight)
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleRight)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleRight)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleRight)
        SetAlignment(GetCellStyle(GetColumnByName(GetColumns(dgvDanh_Sach), "")), DataGridViewContentAlignment.MiddleRight)
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetHeaderText(GetColumnByName(GetColumns(dgvDanh_Sach), ""), "")
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        SetBandVisible(GetColumnByName(GetColumns(dgvDanh_Sach), ""), False)
        ' The auto-size mode is set last, after visibility, headers and alignment are already in
        ' place.
        Helpers.SetAutoSizeMode(dgvDanh_Sach, DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub
    ''' <summary>
    ''' Binds combo box e to the first table returned by query. The value member is column 0 and the
    ''' display member is column 1, so the query must return at least two columns. For example, a
    ''' query returning (id, name) makes id the value and name the visible text.
    ''' </summary>
    Public Sub FillComboBox(ByVal e As ComboBox, ByVal query As String)
        ' A fresh local dataset is used on each call, so filling one combo box never changes
        ' another's data.
        Dim da_Loading_Combo_Box As DataSet = CreateDataSet()
        ClearDataSet(da_Loading_Combo_Box)
        sSQL = query
        obj.DataBaseToDatasetWithQUERRY(sSQL, da_Loading_Combo_Box)
        SetComboDataSource(e, GetDefaultView(GetTable(GetTables(da_Loading_Combo_Box), 0)))
        SetValueMember(e, GetColumnName(GetColumnAt(GetColumnCollection(GetTable(GetTables(da_Loading_Combo_Box), 0)), 0)))
        SetDisplayMember(e, GetColumnName(GetColumnAt(GetColumnCollection(GetTable(GetTables(da_Loading_Combo_Box), 0)), 1)))
    End Sub
    ''' <summary>
    ''' Fills da_Don_Vi and binds ComboBoxFour to its first table's default view. Later lookups in
    ''' LoadCounts and BindFields use the combo's selected index as a row number of that table,
    ''' which holds only while the view keeps the table's row order.
    ''' </summary>
    Public Sub LoadSourceList()
        ClearDataSet(da_Don_Vi)
        sSQL = "sp_01601_ComboBox_DV_Nha_Thau"
        obj.DataBaseToDatasetWithQUERRY(sSQL, da_Don_Vi)
        SetComboDataSource(ComboBoxFour, GetDefaultView(GetTable(GetTables(da_Don_Vi), 0)))
        SetValueMember(ComboBoxFour, "")
        SetDisplayMember(ComboBoxFour, "")
    End Sub

End Class
