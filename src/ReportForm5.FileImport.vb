' Imports records from a file chosen through ImportFileDialog and replays each one through the
' form as if it had been entered by hand, and sets up dependent lookups and grid columns when
' MainLookUp changes. ImportRecords loads the file into a DataSet and checks seven times that
' every row's value has a match in company-scoped query results, stopping at the first row without
' one before anything is written. It then creates missing entries for three more values, and for
' each row opens a new entry, fills text boxes, lookups and grid row 0, recalculates totals and
' submits. HandleLookupChanged rebinds ProductLookup and _lookupCategory from MainLookUp's value,
' fills the focused grid row and picks one of two grid layouts. The isImporting flag is raised for
' the run of ImportRecords, and the shared sqlText field is overwritten by every query built here.
Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared against 1 in HandleLookupChanged, where only that mode gets a default BranchLookup
    ''' value from MainLookUp.
    ''' </summary>
    Private formMode As Integer
    ''' <summary>
    ''' True from the start of ImportRecords until it returns normally or leaves early on a failed
    ''' check, so other members can tell a replayed row from user input.
    ''' </summary>
    Private isImporting As Boolean

    Friend ItemsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend OtherBranchLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend ExtraLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend SecondaryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend MainLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend ExtraTextBox2 As System.Windows.Forms.TextBox
    Friend ExtraTextBox1 As System.Windows.Forms.TextBox
    Friend DocumentDatePicker As System.Windows.Forms.DateTimePicker
    Friend CounterLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' The e and cancelArgs arguments are not used here directly; they are handed unchanged to
    ''' ValidateThenOpen and ValidateBeforeSubmit for every imported row.
    ''' </summary>
    Private Sub ImportRecords(ByVal e As Object, ByVal cancelArgs As System.ComponentModel.CancelEventArgs)
        ' Raised before any file or database work, so everything below, including the per-row
        ' replay, runs with the flag set.
        isImporting = True
        Dim importSet As DataSet = CreateDataSet()
        ClearDataSet(importSet)
        ' Only table 0 of importSet is read below, so the file's first table drives every pass and
        ' the row count of the final loop.
        dataAccess.FillDataSetFromFile("", importSet, JoinStrings("", GetDialogFileName(ImportFileDialog), ""))
        Dim found1 As Boolean = False
        Dim checkSet As DataSet = CreateDataSet()
        sqlText = JoinStrings("", NumberToString(AppSettings.CurrentCompanyId), "")
        ' The query is scoped by AppSettings.CurrentCompanyId, so imported values are matched only
        ' against that company's data.
        dataAccess.FillDataSet(sqlText, checkSet)
        ' The first check pass does a linear search of checkSet for each imported row. With 200
        ' imported rows and 500 stored rows it makes up to 100,000 comparisons, though Exit For
        ' stops each inner search at the first match.
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found1 = False
            For i As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(checkSet), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(checkSet), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""), False) Then
                    found1 = True
                    Exit For
                End If
            Next
            ' An unmatched row shows its own value and ends the whole import. Because the passes
            ' up to this point write nothing, a bad third row out of three leaves rows one and two
            ' unimported as well.
            If found1 = False Then
                ShowMessageBox(ConcatObjects(ConcatObjects("", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")), ""), MsgBoxStyle.Information, Nothing)
                isImporting = False
                Exit Sub
            End If
        Next

        Dim found2 As Boolean = False
        Dim lookupSet As DataSet = CreateDataSet()
        sqlText = JoinStrings("", NumberToString(AppSettings.CurrentCompanyId), "")
        ' lookupSet is filled once and reused unchanged by the six passes that follow, each of
        ' which compares a different imported column against table 0 of this result.
        dataAccess.FillDataSet(sqlText, lookupSet)
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found2 = False
            For i As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(lookupSet), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(lookupSet), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""), False) Then
                    found2 = True
                    Exit For
                End If
            Next
            If found2 = False Then
                ShowMessageBox(ConcatObjects(ConcatObjects("", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")), ""), MsgBoxStyle.Information, Nothing)
                isImporting = False
                Exit Sub
            End If
        Next

        ' The third through seventh passes repeat the second pass's shape exactly: same lookupSet,
        ' same early exit that clears isImporting and shows the unmatched value. Any change to the
        ' match rule has to be made in each copy.
        Dim found3 As Boolean = False

        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found3 = False
            For i As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(lookupSet), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(lookupSet), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""), False) Then
                    found3 = True
                    Exit For
                End If
            Next
            If found3 = False Then
                ShowMessageBox(ConcatObjects(ConcatObjects("", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")), ""), MsgBoxStyle.Information, Nothing)
                isImporting = False
                Exit Sub
            End If
        Next

        Dim found4 As Boolean = False
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found4 = False
            For i As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(lookupSet), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(lookupSet), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""), False) Then
                    found4 = True
                    Exit For
                End If
            Next
            If found4 = False Then
                ShowMessageBox(ConcatObjects(ConcatObjects("", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")), ""), MsgBoxStyle.Information, Nothing)
                isImporting = False
                Exit Sub
            End If
        Next

        Dim found5 As Boolean = False
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found5 = False
            For i As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(lookupSet), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(lookupSet), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""), False) Then
                    found5 = True
                    Exit For
                End If
            Next
            If found5 = False Then
                ShowMessageBox(ConcatObjects(ConcatObjects("", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")), ""), MsgBoxStyle.Information, Nothing)
                isImporting = False
                Exit Sub
            End If
        Next

        Dim found6 As Boolean = False
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found6 = False
            For i As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(lookupSet), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(lookupSet), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""), False) Then
                    found6 = True
                    Exit For
                End If
            Next
            If found6 = False Then
                ShowMessageBox(ConcatObjects(ConcatObjects("", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")), ""), MsgBoxStyle.Information, Nothing)
                isImporting = False
                Exit Sub
            End If
        Next

        Dim found7 As Boolean = False
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found7 = False
            For i As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(lookupSet), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(lookupSet), 0)), i), ""), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""), False) Then
                    found7 = True
                    Exit For
                End If
            Next
            If found7 = False Then
                ShowMessageBox(ConcatObjects(ConcatObjects("", GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")), ""), MsgBoxStyle.Information, Nothing)
                isImporting = False
                Exit Sub
            End If
        Next

        ' From here on, missing values are created rather than rejected, so these three passes
        ' change the database before a single record has been replayed.
        Dim found8 As Boolean = False
        Dim extraSet As DataSet = CreateDataSet()
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found8 = False
            sqlText = JoinStrings("", NumberToString(AppSettings.CurrentCompanyId), "")
            ' extraSet is refilled for each imported row rather than once, so each search runs
            ' against a fresh query result taken after any entry created for earlier rows.
            dataAccess.FillDataSet(sqlText, extraSet)
            For a As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(extraSet), 0))) - 1 Step 1
                ' Unlike the first seven passes, the imported value is converted to text and
                ' trimmed before comparing, so an entry of " ABC " in the file is matched as
                ' "ABC".
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(extraSet), 0)), a), ""), TrimText(ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), False) Then
                    found8 = True
                    Exit For
                End If
            Next
            If found8 = False Then
                ' The trimmed value is what gets created, and the match above compares the
                ' trimmed imported value against the stored one.
                RunNamedQuery("", TrimText(ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))))
            End If
        Next

        Dim found9 As Boolean = False
        ' extraSet2 is shared by this pass and the next, and each pass refills it per imported row
        ' before searching.
        Dim extraSet2 As DataSet = CreateDataSet()
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found9 = False
            sqlText = JoinStrings("", NumberToString(AppSettings.CurrentCompanyId), "")
            dataAccess.FillDataSet(sqlText, extraSet2)
            For a As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(extraSet2), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(extraSet2), 0)), a), ""), TrimText(ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), False) Then
                    found9 = True
                    Exit For
                End If
            Next
            If found9 = False Then
                RunNamedQuery("", TrimText(ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))))
            End If
        Next

        ' The tenth pass follows the eighth and ninth: refill extraSet2, search for the trimmed
        ' value, and create it through RunNamedQuery when no row matches.
        Dim found10 As Boolean = False
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            found10 = False
            sqlText = JoinStrings("", NumberToString(AppSettings.CurrentCompanyId), "")
            dataAccess.FillDataSet(sqlText, extraSet2)
            For a As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(extraSet2), 0))) - 1 Step 1
                If IsEqualObject(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(extraSet2), 0)), a), ""), TrimText(ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), False) Then
                    found10 = True
                    Exit For
                End If
            Next
            If found10 = False Then
                RunNamedQuery("", TrimText(ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))))
            End If
        Next

        ' Counts rows replayed through the form. It grows once per loop turn whatever
        ' ValidateBeforeSubmit decides.
        Dim importedCount As Integer = 0
        For l As Integer = 0 To GetCount(GetRows(GetDataTable(GetDataTables(importSet), 0))) - 1 Step 1
            ' The counter label is reset to 0 before each record is opened.
            SetControlText(CounterLabel, NumberToString(0))
            ' Opens a fresh entry before any field is filled, so every row starts from the state
            ' ValidateThenOpen leaves and not from the previous row's values.
            ValidateThenOpen(GetObjectValue(e), cancelArgs)
            ' Each field copies one column of the current row. IfValue swaps a DBNull for "" so
            ' the control gets empty text rather than the text form of DBNull.
            SetControlText(NameTextBox, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(DeliveryDatePicker, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(ReferenceTextBox, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(DocumentDatePicker, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(MainLookUp, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            ' The lookup's typed text is trimmed, each single quote is doubled (A'B becomes A''B)
            ' so it can sit inside a quoted SQL literal, and the scalar result becomes the
            ' lookup's edit value.
            SetEditValue(MainLookUp, GetObjectValue(dataAccess.ExecuteScalar(JoinStrings("", Replace(TrimText(GetControlText(MainLookUp)), "'", "''"), ""))))
            ' ProductLookup is resolved from MainLookUp's text, not from its own, and
            ' _lookupCategory then copies ProductLookup's value. That copy is replaced later in
            ' this iteration by the value resolved from _lookupCategory's own column.
            SetEditValue(ProductLookup, GetObjectValue(dataAccess.ExecuteScalar(JoinStrings("", Replace(TrimText(GetControlText(MainLookUp)), "'", "''"), ""))))
            SetEditValue(_lookupCategory, GetObjectValue(GetEditValue(ProductLookup)))
            ' CategoryLookUp, SecondaryLookUp, CustomerLookup and BranchLookup follow the same two
            ' steps: set the display text from the file, then replace the edit value with the
            ' scalar looked up from that text.
            SetControlText(CategoryLookUp, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetEditValue(CategoryLookUp, GetObjectValue(dataAccess.ExecuteScalar(JoinStrings("", Replace(TrimText(GetControlText(CategoryLookUp)), "'", "''"), ""))))
            SetControlText(SecondaryLookUp, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetEditValue(SecondaryLookUp, GetObjectValue(dataAccess.ExecuteScalar(JoinStrings("", Replace(TrimText(GetControlText(SecondaryLookUp)), "'", "''"), ""))))
            SetControlText(CustomerLookup, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetEditValue(CustomerLookup, GetObjectValue(dataAccess.ExecuteScalar(JoinStrings("", Replace(TrimText(GetControlText(CustomerLookup)), "'", "''"), ""))))
            ' ExtraLookUp and OtherBranchLookUp get their text only. No scalar lookup follows, so
            ' their edit values are not set from the file here.
            SetControlText(ExtraLookUp, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(OtherBranchLookUp, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(BranchLookup, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetEditValue(BranchLookup, GetObjectValue(dataAccess.ExecuteScalar(JoinStrings("", Replace(TrimText(GetControlText(BranchLookup)), "'", "''"), ""))))
            ' Overwrites the value copied from ProductLookup above, so the file's own column
            ' decides _lookupCategory's final edit value.
            SetControlText(_lookupCategory, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetEditValue(_lookupCategory, GetObjectValue(dataAccess.ExecuteScalar(JoinStrings("", Replace(TrimText(GetControlText(_lookupCategory)), "'", "''"), ""))))
            ' Every cell write targets grid row 0, so each imported record carries exactly one
            ' item line, and any cell not written keeps whatever ValidateThenOpen left there.
            SetRowCellValue2(ItemsGridView, 0, "", 0)
            SetRowCellValue2(ItemsGridView, 0, "", 0)
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            ' The DBNull default differs by cell. Here a missing value becomes 1, while the cells
            ' that default to 0 turn a missing value into 0.
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), 1, GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), 0, GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), 0, GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), 0, GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            ' No DBNull check here, so a null in the file reaches the grid cell as DBNull as it
            ' stands.
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            ' This cell and two below keep DBNull.Value as their default, leaving the cell null
            ' rather than 0 or "".
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), DBNull.Value, GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), DBNull.Value, GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), DBNull.Value, GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            ' Fixed values (0 or "") are written regardless of the file, so these cells start each
            ' imported record from the same state.
            SetRowCellValue2(ItemsGridView, 0, "", 0)
            SetRowCellValue2(ItemsGridView, 0, "", 0)
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", GetObjectValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetRowCellValue2(ItemsGridView, 0, "", "")
            SetRowCellValue2(ItemsGridView, 0, "", "")
            SetRowCellValue2(ItemsGridView, 0, "", "")
            SetRowCellValue2(ItemsGridView, 0, "", 0)
            SetRowCellValue2(ItemsGridView, 0, "", 0)
            ' Invoked directly with Nothing for sender and arguments, once after all grid cells
            ' are filled, so that handler has to cope with null arguments.
            OnItemsCellValueChanged(Nothing, Nothing)
            ' The address and contact text boxes are filled after the grid recalculation, with
            ' DBNull turned into "" as for the header fields.
            SetControlText(CityTextBox, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(AddressTextBox, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(CreatedTextBox, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(EmailTextBox, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(ExtraTextBox1, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            SetControlText(ExtraTextBox2, ToStringValue(IfValue(IsDbNull(GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), ""))), "", GetObjectValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(importSet), 0)), l), "")))))
            ' Totals are recalculated, primary then secondary, after every field and cell is in
            ' place and before submission, so ValidateBeforeSubmit sees totals for this row's
            ' values.
            RecalculateTotalsPrimary()
            RecalculateTotalsSecondary()
            ' The same cancelArgs instance is passed for every row and nothing here resets its
            ' Cancel flag between calls.
            ValidateBeforeSubmit(GetObjectValue(e), cancelArgs)
            importedCount += 1
        Next
        ' Lowered only after the last row, so all replayed records ran with the flag set.
        isImporting = False
        ' Reports importedCount, which equals the imported table's row count whenever the loop
        ' runs to the end.
        ShowMessageBox(ConcatText("", NumberToString(importedCount)), MsgBoxStyle.Information, Nothing)
        ' Refreshes the report with the default filter so the newly submitted records are shown.
        RunReport(AppSettings.DefaultFilter, 0)
    End Sub

    ''' <summary>
    ''' The e and cancelArgs arguments are not used here, and the steps below read MainLookUp's
    ''' current value and the focused row of ItemsGridView.
    ''' </summary>
    Private Sub HandleLookupChanged(ByVal e As Object, ByVal cancelArgs As System.ComponentModel.CancelEventArgs)
        ' Only a value above 0 rebinds ProductLookup, so an empty or zero selection leaves its
        ' previous list in place.
        If IsGreater(GetEditValue(MainLookUp), 0, False) Then
            ' ProductLookup's list is filtered by MainLookUp's value turned into a number and back
            ' into text, so only a plain numeric form goes into the filter.
            BindLookUpWithFilter(ProductLookup, JoinStrings("", NumberToText(ToNumber(GetObjectValue(GetEditValue(MainLookUp)))), ""), "")
            SetItemIndex(ProductLookup, 1)
            ' _lookupCategory takes ProductLookup's value right after the item index is set, so it
            ' follows whichever item that selection made current.
            SetEditValue(_lookupCategory, GetObjectValue(GetEditValue(ProductLookup)))
            If IsEqualObject(GetLookUpColumnValue(MainLookUp, ""), "", False) Then
                AppSettings.ConfigureGridView(ItemsGridView, "")
            Else
                AppSettings.ConfigureGridView(ItemsGridView, "")
            End If
        End If

        ' This check does not depend on the one above, so it runs even when MainLookUp's value is
        ' 0 and ToNumber then feeds that 0 into the filter and query.
        If IsEqualObject(GetLookUpColumnValue(MainLookUp, ""), "", False) Then
            BindLookUpWithFilter(_lookupCategory, JoinStrings("", NumberToText(ToNumber(GetObjectValue(GetEditValue(MainLookUp)))), ""), "")
            SetItemIndex(_lookupCategory, 1)
            sqlText = JoinStrings("", NumberToText(ToNumber(GetObjectValue(GetEditValue(MainLookUp)))), "")
            ' Fills the focused grid row: one cell from a scalar query keyed by MainLookUp's
            ' value, three from MainLookUp's current columns, and one with the current time as
            ' text.
            SetFocusedCellValue(ItemsGridView, "", GetObjectValue(dataAccess.ExecuteScalar(sqlText)))
            SetFocusedCellValue(ItemsGridView, "", GetObjectValue(GetLookUpColumnValue(MainLookUp, "")))
            SetFocusedCellValue(ItemsGridView, "", GetObjectValue(GetLookUpColumnValue(MainLookUp, "")))
            SetFocusedCellValue(ItemsGridView, "", GetObjectValue(GetLookUpColumnValue(MainLookUp, "")))
            ItemsGridView.SetFocusedRowCellValue("", DateTime.Now.ToString(""))
            ' Picks one of two layouts: ConfigureSummaryGrid with ConfigureDetailGrid when the
            ' column matches, or the Alt pair when it does not. Exactly one pair runs on each
            ' call.
            ConfigureSummaryGrid()
            ConfigureDetailGrid()
        Else
            ConfigureSummaryGridAlt()
            ConfigureDetailGridAlt()
        End If
        ' Val gives 0 for an empty or non-numeric value, so an unset BranchLookup counts as 0.
        ' Because And evaluates both sides, formMode is read even when the branch is already set.
        If Val(BranchLookup.EditValue) = 0 And formMode = 1 Then
            ' Only the numeric prefix of MainLookUp's value goes into the query (Val of "12abc" is
            ' 12), and the scalar result becomes the branch's edit value.
            sqlText = "" & CStr(Val(MainLookUp.EditValue)) & ""
            BranchLookup.EditValue = dataAccess.ExecuteScalar(sqlText)
        End If
    End Sub
End Class
