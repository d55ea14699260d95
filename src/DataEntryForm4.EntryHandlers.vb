' Drives a data-entry form in three ways: it fills grids from SQL built out of form values, runs
' single-value queries for counts, lookups and new numbers, and handles the toolbar and grid
' events. Nearly every method overwrites the shared _sqlText field with the query it is about to
' run, so that field only ever holds the most recent query. _editMode chooses between two query
' shapes in the duplicate checks and between two refresh paths on save. IsDuplicateEntry and
' HasMatchingRecord also leave their scalar results in _pageIndex and _pageCount. Button handlers
' check the role and then the permission before doing any work, and return at the first failed
' check.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Data

Partial Public Class DataEntryForm4
    Inherits Form

    ''' <summary>
    ''' Copies the rows of a query result into the detail grid. Result row i goes to grid row start
    ''' plus i, where start is the band index of the current row. For example, if the current row
    ''' maps to index 3 and the query returns two rows, grid rows 3 and 4 get filled. Rows are only
    ''' addressed by index here and never added, so the grid must already hold enough rows below the
    ''' start row.
    ''' </summary>
    Sub LoadGridData()

        ' The grid is cleared before the start row is read, so the start index comes from the
        ' grid's state after clearing.
        ClearDetailGrid()
        Dim ds As DataSet
        Dim rowIndex As Integer
        Dim i As Integer

        ' A new data set is made on every call, so rows from earlier loads never mix into this
        ' result.
        ds = CreateDataSet()

        rowIndex = GetBandIndex(GetCurrentGridRow(DetailGrid))

        ' The label text is parsed to a number and turned back into a string before it is placed
        ' in the query, so only its numeric value reaches the SQL.
        _sqlText = JoinThree("", NumberToString(ParseValue(GetControlText(DateRangeLabel))), "")
        DataAdapter.FillDataSet(_sqlText, ds)

        ' The bound is the row count of the first table in the result. An empty result skips the
        ' loop and leaves the grid cleared. Each of the 27 statements below copies one field of
        ' result row i into one named cell of the target grid row.
        For i = 0 To GetCollectionCount(GetDataRows(GetDataTable(GetDataTables(ds), 0))) - 1
            ''0
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''1
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''2
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''3
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''4
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''5
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''6
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''7
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''8
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''9
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''10
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''11
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''12
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''13
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''14
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''15
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''16
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''17
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''18
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''19
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''20
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''21
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''22
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''23
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''24
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''25
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))
            ''26
            SetCellValue(GetCellByName(GetRowCells(GetGridRow(GetGridRows(DetailGrid), rowIndex)), ""), GetObjectValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(ds), 0)), i), "")))

            ' Moves the target down one grid row so the next result row does not overwrite this
            ' one.
            rowIndex = rowIndex + 1
        Next

    End Sub

    ''' <summary>
    ''' Reloads the first grid and lays it out. It refills _tempDataSet with the same label-driven
    ''' query shape as LoadGridData, binds the first table's default view, then hides, captions,
    ''' right-aligns and sizes the columns and adds a count footer. ConfigureSecondGrid mirrors
    ''' these steps for the summary grid, so a column change usually has to be made in both.
    ''' </summary>
    Sub ConfigureFirstGrid()

        ' The shared data set is emptied first so that rows from an earlier call do not stay
        ' behind when the form is configured again.
        ClearDataSet(_tempDataSet)
        _sqlText = JoinThree("", NumberToString(ParseValue(GetControlText(DateRangeLabel))), "")
        ' The fill must come before the binding below, because the grid is bound to the first
        ' table of this data set.
        DataAdapter.FillDataSet(_sqlText, _tempDataSet)

        ''Load data
        SetGridDataSource(XtraDetailGrid, GetDefaultView(GetDataTable(GetDataTables(_tempDataSet), 0)))

        ''Default columns
        SetColumnVisible(GetGridColumnByName(GetGridColumns(XtraDetailView), ""), False)
        ' The column settings come after the binding, since the columns looked up by name belong
        ' to the bound table.
        SetColumnCaption(GetGridColumnByName(GetGridColumns(XtraDetailView), ""), "")
        SetColumnCaption(GetGridColumnByName(GetGridColumns(XtraDetailView), ""), "")
        ' Far alignment puts this column's cell text on the right-hand side of the cell.
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetGridColumnByName(GetGridColumns(XtraDetailView), ""))), HorzAlignment.Far)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(XtraDetailView), ""), "")
        SetColumnCaption(GetGridColumnByName(GetGridColumns(XtraDetailView), ""), "")
        ' Two columns are hidden in total. They stay in the bound view, so their values can still
        ' be read from the rows.
        SetColumnVisible(GetGridColumnByName(GetGridColumns(XtraDetailView), ""), False)

        ' With automatic width off, the grid no longer stretches the columns to fill the view, so
        ' the widths set by the best fit below are kept as they are.
        SetColumnAutoWidth(GetOptionsView(XtraDetailView), False)

        ''Auto size
        BestFitColumns(XtraDetailView)

        ''Footer
        SetSummaryType(GetSummaryItem(GetGridColumnByName(GetGridColumns(XtraDetailView), "")), SummaryItemType.Count)
        ' The footer summary of this column counts the rows, and the display format controls how
        ' that count is shown.
        SetSummaryDisplayFormat(GetSummaryItem(GetGridColumnByName(GetGridColumns(XtraDetailView), "")), "")

    End Sub

    ''' <summary>
    ''' Follows the same steps as ConfigureFirstGrid, but uses _cacheDataSet and the summary grid
    ''' and view. Both methods build their query from the same label value, so each time they are
    ''' called the two grids reflect the same parsed number.
    ''' </summary>
    Sub ConfigureSecondGrid()

        ' Clearing _cacheDataSet before the fill keeps repeated calls from piling up rows.
        ClearDataSet(_cacheDataSet)
        _sqlText = JoinThree("", NumberToString(ParseValue(GetControlText(DateRangeLabel))), "")
        DataAdapter.FillDataSet(_sqlText, _cacheDataSet)

        ''Load Data
        SetGridDataSource(XtraSummaryGrid, GetDefaultView(GetDataTable(GetDataTables(_cacheDataSet), 0)))

        ''Default columns
        SetColumnVisible(GetGridColumnByName(GetGridColumns(XtraSummaryView), ""), False)
        ' These column settings rely on the data source bound just above.
        SetColumnCaption(GetGridColumnByName(GetGridColumns(XtraSummaryView), ""), "")
        SetColumnCaption(GetGridColumnByName(GetGridColumns(XtraSummaryView), ""), "")
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetGridColumnByName(GetGridColumns(XtraSummaryView), ""))), HorzAlignment.Far)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(XtraSummaryView), ""), "")
        SetColumnCaption(GetGridColumnByName(GetGridColumns(XtraSummaryView), ""), "")
        SetColumnVisible(GetGridColumnByName(GetGridColumns(XtraSummaryView), ""), False)

        ' Turns off automatic column width so that the best-fit widths below are kept, as in the
        ' first grid.
        SetColumnAutoWidth(GetOptionsView(XtraSummaryView), False)

        ''Auto size
        BestFitColumns(XtraSummaryView)

        ''Footer
        SetSummaryType(GetSummaryItem(GetGridColumnByName(GetGridColumns(XtraSummaryView), "")), SummaryItemType.Count)
        ' Adds a row-count footer to this view as well.
        SetSummaryDisplayFormat(GetSummaryItem(GetGridColumnByName(GetGridColumns(XtraSummaryView), "")), "")

    End Sub

    ''' <summary>
    ''' Returns the scalar result of a query keyed on the given code, converted to an integer.
    ''' </summary>
    Function CountMatchingRecords(ByVal code As String) As Integer

        ' Each single quote in the code is doubled so that the value stays inside its quoted SQL
        ' literal. For example, O'Neil is sent as O''Neil.
        _sqlText = JoinThree("", Replace(code, "'", "''"), "")
        CountMatchingRecords = ToInt(DataAdapter.ExecuteScalar(_sqlText))

    End Function

    ''' <summary>
    ''' Returns the query's scalar result plus one. For example, a scalar of 41 gives 42. The query
    ''' is scoped by the given id, the application's start and end dates (formatted with the
    ''' configured date format) and the company id.
    ''' </summary>
    Function InsertRecord(ByVal id As Integer) As Integer

        ' Both dates go through the same configured format, so the query text matches whatever
        ' date format the settings specify.
        _sqlText = ConcatenateStrings(New String() {"", IntToString(id), "", FormatText(AppSettings.StartDate, AppSettings.DateFormat), "", FormatText(AppSettings.EndDate, AppSettings.DateFormat), "", IntToString(AppSettings.CompanyId)})
        ' The addition happens on the raw scalar object before conversion to an integer.
        InsertRecord = ToInt(AddObjects(DataAdapter.ExecuteScalar(_sqlText), 1))

    End Function

    ''' <summary>
    ''' Scoped like InsertRecord, but it also passes the computer's name and the current user name.
    ''' It returns the scalar unchanged rather than incremented.
    ''' </summary>
    Function UpdateRecord(ByVal id As Integer) As Integer

        ' Only the user name has its quotes doubled. The id, dates and company id are numbers or
        ' formatted dates.
        _sqlText = ConcatenateStrings(New String() {"", IntToString(id), "", GetComputerName(My.Computer), "", Replace(AppSettings.UserName, "'", "''"), "", FormatText(AppSettings.StartDate, AppSettings.DateFormat), "", FormatText(AppSettings.EndDate, AppSettings.DateFormat), "", IntToString(AppSettings.CompanyId)})
        UpdateRecord = ToInt(DataAdapter.ExecuteScalar(_sqlText))

    End Function

    ''' <summary>
    ''' Returns the scalar as text. The query is keyed by both ids plus the computer name and the
    ''' user name, so two users or machines can receive different results for the same ids.
    ''' </summary>
    Function LookupCodeName(ByVal id As Integer, ByVal codeId As Integer) As String

        _sqlText = ConcatenateStrings(New String() {"", IntToString(id), "", IntToString(codeId), "", GetComputerName(My.Computer), "", Replace(AppSettings.UserName, "'", "''"), ""})
        LookupCodeName = ToStringValue(DataAdapter.ExecuteScalar(_sqlText))

    End Function

    ''' <summary>
    ''' Text counterpart of CountMatchingRecords: it uses the same quote-doubled code and returns
    ''' the scalar as a string.
    ''' </summary>
    Function LookupNameByCode(ByVal code As String) As String

        _sqlText = JoinThree("", Replace(code, "'", "''"), "")
        LookupNameByCode = ToStringValue(DataAdapter.ExecuteScalar(_sqlText))

    End Function

    ''' <summary>
    ''' Built and computed exactly like InsertRecord, including the plus-one on the scalar. For
    ''' example, a scalar of 7 returns 8.
    ''' </summary>
    Function InsertLineItem(ByVal id As Integer) As Integer

        _sqlText = ConcatenateStrings(New String() {"", IntToString(id), "", FormatText(AppSettings.StartDate, AppSettings.DateFormat), "", FormatText(AppSettings.EndDate, AppSettings.DateFormat), "", IntToString(AppSettings.CompanyId)})
        InsertLineItem = ToInt(AddObjects(DataAdapter.ExecuteScalar(_sqlText), 1))

    End Function

    ''' <summary>
    ''' Both the comparison and the two possible results are constants, so the message does not
    ''' depend on any input or on the form's state.
    ''' </summary>
    Function GetValidationMessage() As String

        If CompareStrings("", "", False) = 0 Then GetValidationMessage = "" Else GetValidationMessage = ""

    End Function


    ''' <summary>
    ''' Applies per-field display settings read from a table. It fills _gridDataSet, then for each
    ''' row reads a key field and uses the first branch whose key matches to set labels, controls,
    ''' detail grid columns and _gridView columns from that row's other fields. Rows whose key
    ''' matches no branch change nothing. If two rows share a key, the later row's values win.
    ''' </summary>
    Private Sub MapRowsToFields(ByVal sender As Object, ByVal e As EventArgs)

        ' _sqlText is overwritten here as well, so it no longer holds the text of any earlier
        ' query.
        _sqlText = ""
        DataAdapter.FillDataSet(_sqlText, _gridDataSet)

        For i As Integer = 0 To GetCollectionCount(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0))) - 1
            ' The key is read once per row and then tested branch by branch. Because the branches
            ' are ElseIf, at most one of them runs for each row.
            Dim fieldKey As Object = GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")
            If ConditionalEqual(fieldKey, "", False) Then
                ' Visibility and text both come from fields of the same settings row: ToBool gives
                ' the visible flag and ToStringValue the caption.
                SetControlVisible(HistoryDateLabel, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlText(HistoryDateLabel, ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(DueDatePicker, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                ' Besides the form controls, this key also sets the visibility and caption of a
                ' _gridView column, so the label and the grid column heading change together.
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_gridView), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_gridView), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
            ElseIf ConditionalEqual(fieldKey, "", False) Then
                ' These branches target DetailGrid, whose columns use SetBandVisible and
                ' SetHeaderText rather than the _gridView column setters. Each branch controls one
                ' column's visibility and header.
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                SetBandVisible(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetHeaderText(GetColumnByName(GetDataGridColumns(DetailGrid), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                ' This key switches nine controls, each taking its flag from its own field of the
                ' same row. It sets no captions.
                SetControlVisible(SupplierLabel, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(StockLabel, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(ProductCodeLabel, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(CustomerLabel, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(RegionLabel, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(CityBox, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(ProductTextBox, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(SupplierTextBox, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(CustomerTextBox, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                ' Sets the footer label, its text box and a _gridView column from the same row.
                ' This keeps the label caption and the grid column caption driven by one settings
                ' row.
                SetControlVisible(FooterNoteLabel, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlText(FooterNoteLabel, ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(FooterTextBox, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_gridView), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_gridView), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            ElseIf ConditionalEqual(fieldKey, "", False) Then
                ' Does the same for the header controls and their matching _gridView column.
                SetControlVisible(HeaderLabel, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlText(HeaderLabel, ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetControlVisible(HeaderTextBox, ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_gridView), ""), ToBool(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_gridView), ""), ToStringValue(GetRowField(GetDataRow(GetDataRows(GetDataTable(GetDataTables(_gridDataSet), 0)), i), "")))

            End If

        Next

    End Sub

    ''' <summary>
    ''' Prepares the form when it opens. It limits both date pickers to the configured period, shows
    ''' or hides the due-date pair, fetches the last number in auto-number mode, loads the form,
    ''' applies barcode-mode input settings and restores the saved grid layout. LoadForm runs after
    ''' the picker limits and _lastNumber are set, so anything it does sees those values.
    ''' </summary>
    Private Sub InitializeDefaults(ByVal sender As Object, ByVal e As EventArgs)

        ' With the minimum and maximum set from the application's period, neither picker can move
        ' outside that range.
        SetPickerMinDate(DatePicker, AppSettings.StartDate)
        SetPickerMaxDate(DatePicker, AppSettings.EndDate)

        SetPickerMinDate(DatePicker2, AppSettings.StartDate)
        SetPickerMaxDate(DatePicker2, AppSettings.EndDate)

        ' The label and the picker are switched together in both branches, so they are always
        ' visible or hidden as a pair.
        If CompareStrings(AppSettings.ShowDueDate, "", False) = 0 Then
            SetControlVisible(HistoryDateLabel, True)
            SetControlVisible(DueDatePicker, True)
        Else
            SetControlVisible(HistoryDateLabel, False)
            SetControlVisible(DueDatePicker, False)
        End If

        If CompareStrings(AppSettings.AutoNumberMode, "", False) = 0 Then
            ' Only in this mode is _lastNumber fetched, using a query scoped to the company.
            ' Otherwise it keeps its earlier value.
            _lastNumber = ToStringValue(DataAdapter.ExecuteScalar(JoinThree("", IntToString(AppSettings.CompanyId), "")))
        End If

        LoadForm()


        ' The setting is upper-cased before the comparison, so the letter case of the stored value
        ' does not affect the check.
        If CompareStrings(ToUpperText(AppSettings.BarcodeMode), "", False) = 0 Then
            ' In barcode mode, NameBox leaves the tab order and starts with the configured barcode
            ' prefix as its text.
            SetTabStop(NameBox, False)

            SetControlText(NameBox, AppSettings.BarcodePrefix)
        End If

        ' The layout is restored last, after LoadForm, so the saved layout is applied to the grid
        ' as the form has loaded it.
        AppSettings.RestoreGridLayout(_gridView, "")

    End Sub

    ''' <summary>
    ''' Switches to add mode only after both checks pass. Each failed check shows a message and
    ''' returns without changing the mode.
    ''' </summary>
    Private Sub OnNewClick(ByVal sender As Object, ByVal e As EventArgs)

        ' VB's And evaluates both sides, so HasAccess is called even when the role index is 0. The
        ' check only blocks when the role index is not 0 and access is denied.
        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And AppSettings.HasAccess("") = False Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If

        ' This check runs for every role, including index 0.
        If AppSettings.CanCreate("") = False Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If


        EnterAddMode()

    End Sub

    ''' <summary>
    ''' After the role and modify checks, it runs the same count query twice in sequence. Each
    ''' result of zero goes straight to browse mode. Any other result asks for a Yes/No
    ''' confirmation, and No stops the handler. In this method no record is removed; the only effect
    ''' is the mode change.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As EventArgs)

        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And AppSettings.HasAccess("") = False Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If

        ' Uses CanModify rather than CanCreate or CanRemove, so the permission needed here is the
        ' same one OnPostClick checks.
        If AppSettings.CanModify("") = False Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If

        _sqlText = JoinStrings("", NumberToString(ParseValue(GetControlText(DateRangeLabel))))
        ' ConditionalEqual compares the raw scalar object with 0, without first converting it to
        ' an integer.
        If ConditionalEqual(DataAdapter.ExecuteScalar(_sqlText), 0, False) Then
            EnterBrowseMode()
        Else
            If ShowMessage("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                EnterBrowseMode()
            Else
                Return
            End If
        End If

        ' The second check repeats the first one, so EnterBrowseMode can run twice, and the user
        ' can be asked twice.
        _sqlText = JoinStrings("", NumberToString(ParseValue(GetControlText(DateRangeLabel))))
        If ConditionalEqual(DataAdapter.ExecuteScalar(_sqlText), 0, False) Then
            EnterBrowseMode()
        Else
            If ShowMessage("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                EnterBrowseMode()
            Else
                Return
            End If
        End If


    End Sub

    ''' <summary>
    ''' Validates the entry in a fixed order and stops at the first problem, putting focus on that
    ''' field. The first two checks are soft: a zero value asks for confirmation, and any answer but
    ''' Yes aborts. The next six are hard: a blank field shows a message and aborts. The duplicate
    ''' query runs only after all fields pass. For example, if TotalBox parses to 0 and the user
    ''' answers No, focus goes to TotalBox and no other check runs.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs)

        If ParseValue(GetControlText(TotalBox)) = 0 Then
            If ShowMessage("", MsgBoxStyle.YesNo, Nothing) <> MsgBoxResult.Yes Then
                FocusControl(TotalBox)
                Return
            End If
        End If

        ' DescriptionTextBox is tested by its parsed numeric value, not by its text, so it is
        ' handled like TotalBox.
        If ParseValue(GetControlText(DescriptionTextBox)) = 0 Then
            If ShowMessage("", MsgBoxStyle.YesNo, Nothing) <> MsgBoxResult.Yes Then
                FocusControl(DescriptionTextBox)
                Return
            End If
        End If

        ' The text is trimmed before it is compared, so a field holding only spaces is treated the
        ' same as an empty one.
        If CompareStrings(TrimText(GetControlText(CodeBox)), "", False) = 0 Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(CodeBox)
            Return
        End If

        If CompareStrings(TrimText(GetControlText(AmountTextBox)), "", False) = 0 Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(AmountTextBox)
            Return
        End If

        If CompareStrings(TrimText(GetControlText(OwnerTextBox)), "", False) = 0 Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(OwnerTextBox)
            Return
        End If

        If CompareStrings(TrimText(GetControlText(NameBox)), "", False) = 0 Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(NameBox)
            Return
        End If

        If CompareStrings(TrimText(GetControlText(DiscountBox)), "", False) = 0 Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(DiscountBox)
            Return
        End If

        If CompareStrings(TrimText(GetControlText(CodeTextBox)), "", False) = 0 Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(CodeTextBox)
            Return
        End If

        ' This is the only check that queries the database, which is why it comes after the
        ' cheaper field checks. Focus goes to NumberBox because that box's value is what the
        ' duplicate check tests.
        If IsDuplicateEntry() Then
            ShowMessage("", MsgBoxStyle.Critical, Nothing)
            FocusControl(NumberBox)
            Return
        End If

        ' An edit mode of 1 refreshes the count label, and every other value refreshes the grid.
        If _editMode = 1 Then
            RefreshCountLabel()
        Else
            RefreshGrid()
        End If


        ' CancelEdit runs after either refresh path once every check has passed, so a successful
        ' save always ends the edit state.
        CancelEdit()


    End Sub

    ''' <summary>
    ''' Reports a duplicate when the scalar returned by the query equals the number typed in
    ''' NumberBox. For example, text 15 and a scalar of 15 give True, and a scalar of 0 gives False.
    ''' The scalar is left in _pageIndex as a side effect.
    ''' </summary>
    Function IsDuplicateEntry() As Boolean

        If _editMode = 1 Then
            ' In mode 1, the query is scoped by the typed number, the period and the company.
            _pageIndex = ToInt(DataAdapter.ExecuteScalar(ConcatenateStrings(New String() {"", NumberToString(ParseValue(GetControlText(NumberBox))), "", FormatText(AppSettings.StartDate, AppSettings.DateFormat), "", FormatText(AppSettings.EndDate, AppSettings.DateFormat), "", IntToString(AppSettings.CompanyId)})))
            ' The trimmed text is converted to a double and compared with the integer scalar, so
            ' 15 and 15.0 both match a scalar of 15.
            If ToDoubleValue(TrimText(GetControlText(NumberBox))) = _pageIndex Then
                Return True
            End If
        Else
            ' Outside mode 1, the query also includes the value parsed from DateRangeLabel, placed
            ' before the typed number.
            _pageIndex = ToInt(DataAdapter.ExecuteScalar(ConcatenateStrings(New String() {"", NumberToString(ParseValue(GetControlText(DateRangeLabel))), "", NumberToString(ParseValue(GetControlText(NumberBox))), "", FormatText(AppSettings.StartDate, AppSettings.DateFormat), "", FormatText(AppSettings.EndDate, AppSettings.DateFormat), "", IntToString(AppSettings.CompanyId)})))
            If ToDoubleValue(TrimText(GetControlText(NumberBox))) = _pageIndex Then
                Return True
            End If
        End If


        Return False

    End Function

    ''' <summary>
    ''' Uses the same pattern as IsDuplicateEntry, but on ContactTextBox, and stores the scalar in
    ''' _pageCount. It returns True when the contact text, read as a number, equals the scalar. For
    ''' example, text 3 and a scalar of 3 give True.
    ''' </summary>
    Function HasMatchingRecord() As Boolean

        If _editMode = 1 Then
            ' The contact text is trimmed and its quotes are doubled before it is placed in the
            ' query. The same trimmed text, unescaped, is compared in the next line.
            _pageCount = ToInt(DataAdapter.ExecuteScalar(ConcatenateStrings(New String() {"", Replace(TrimText(GetControlText(ContactTextBox)), "'", "''"), "", FormatText(AppSettings.StartDate, AppSettings.DateFormat), "", FormatText(AppSettings.EndDate, AppSettings.DateFormat), "", IntToString(AppSettings.CompanyId)})))
            If ToDoubleValue(TrimText(GetControlText(ContactTextBox))) = _pageCount Then
                Return True
            End If
        Else
            ' Outside mode 1, the label's numeric value is added ahead of the contact text, as in
            ' IsDuplicateEntry.
            _pageCount = ToInt(DataAdapter.ExecuteScalar(ConcatenateStrings(New String() {"", NumberToString(ParseValue(GetControlText(DateRangeLabel))), "", Replace(TrimText(GetControlText(ContactTextBox)), "'", "''"), "", FormatText(AppSettings.StartDate, AppSettings.DateFormat), "", FormatText(AppSettings.EndDate, AppSettings.DateFormat), "", IntToString(AppSettings.CompanyId)})))
            If ToDoubleValue(TrimText(GetControlText(ContactTextBox))) = _pageCount Then
                Return True
            End If
        End If


        Return False

    End Function

    ''' <summary>
    ''' After the role check and the CanRemove check, it asks for a Yes/No confirmation. Only Yes
    ''' runs ValidateInputs and then FinishEdit, in that order. Any other answer leaves the form
    ''' unchanged.
    ''' </summary>
    Private Sub OnPurgeClick(ByVal sender As Object, ByVal e As EventArgs)

        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And AppSettings.HasAccess("") = False Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If

        If AppSettings.CanRemove("") = False Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If

        If ShowMessage("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ValidateInputs()
            FinishEdit()
        End If

    End Sub

    ''' <summary>
    ''' Resets the form controls.
    ''' </summary>
    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs)

        ResetControls()

    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As EventArgs)

        CloseForm()

    End Sub

    ''' <summary>
    ''' Calls SaveRecord with a fixed filter argument and 0.
    ''' </summary>
    Private Sub OnSearchClick(ByVal sender As Object, ByVal e As EventArgs)

        SaveRecord("", 0)

    End Sub

    ''' <summary>
    ''' When at least one grid row is selected, it loads the selected record and enables three
    ''' buttons while disabling two. With no selection, nothing happens and the buttons keep their
    ''' earlier states.
    ''' </summary>
    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

        If GetSelectedRows(_gridView).Length <> 0 Then
            LoadSelectedRecord()
            SetEnabled(SearchButton, True)
            SetEnabled(_addButton, True)
            SetEnabled(PrintButton, True)
            ' Export and Close are disabled in the same step in which Search, Add and Print are
            ' enabled.
            SetEnabled(ExportButton, False)
            SetEnabled(CloseButton, False)
        End If

    End Sub

    ''' <summary>
    ''' First applies the same selection handling as OnSelectionChanged, but returns when nothing is
    ''' selected, before any permission check. It then repeats OnDeleteClick's role check, modify
    ''' check and two confirmations, so any change made here must be made in both places.
    ''' </summary>
    Private Sub OnPostClick(ByVal sender As Object, ByVal e As EventArgs)

        If GetSelectedRows(_gridView).Length <> 0 Then
            LoadSelectedRecord()

            SetEnabled(SearchButton, True)
            SetEnabled(_addButton, True)
            SetEnabled(PrintButton, True)
            SetEnabled(ExportButton, False)
            SetEnabled(CloseButton, False)
        Else
            Return
        End If


        ' This check runs only once a record has been loaded, so the button states above are
        ' already updated even if it then fails.
        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And AppSettings.HasAccess("") = False Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If

        If AppSettings.CanModify("") = False Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If

        ' The zero test and the Yes/No prompt match OnDeleteClick. Answering No returns with the
        ' selection still loaded.
        _sqlText = JoinStrings("", NumberToString(ParseValue(GetControlText(DateRangeLabel))))
        If ConditionalEqual(DataAdapter.ExecuteScalar(_sqlText), 0, False) Then
            EnterBrowseMode()
        Else
            If ShowMessage("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                EnterBrowseMode()
            Else
                Return
            End If
        End If

        ' The second check also matches OnDeleteClick and can prompt a second time.
        _sqlText = JoinStrings("", NumberToString(ParseValue(GetControlText(DateRangeLabel))))
        If ConditionalEqual(DataAdapter.ExecuteScalar(_sqlText), 0, False) Then
            EnterBrowseMode()
        Else
            If ShowMessage("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                EnterBrowseMode()
            Else
                Return
            End If
        End If


    End Sub


    ''' <summary>
    ''' Runs the selection handling for every key, since the key arguments are never inspected.
    ''' </summary>
    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)


        If GetSelectedRows(_gridView).Length <> 0 Then
            LoadSelectedRecord()
            SetEnabled(SearchButton, True)
            SetEnabled(_addButton, True)
            SetEnabled(PrintButton, True)
            SetEnabled(ExportButton, False)
            SetEnabled(CloseButton, False)
        End If


    End Sub

    ''' <summary>
    ''' Calls SaveRecord with the configured default filter and 0 while the form closes. The close
    ''' is never cancelled here, because the event arguments are not touched.
    ''' </summary>
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As CancelEventArgs)

        SaveRecord(AppSettings.DefaultFilter, 0)

    End Sub

End Class
