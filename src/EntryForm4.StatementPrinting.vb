' Prints, previews, exports, emails and deletes the statement for the one selected grid row, and
' loads and formats the statement grid. The print, preview and PDF handlers share one flow. Each
' requires exactly one selected row whose "yil" cell equals the number in Label1. It then fills a
' DataSet through the shared report object, runs a GetQueryValue lookup built from the first three
' rows, and calls PrintReport once or three times depending on the returned code. Every handler
' and LoadReport write the shared _sqlText field immediately before each FillDataSet or
' ExecuteCommand call, so the assignment must stay ahead of its call. LoadReport rebinds the grid,
' locks columns, then hands off to ConfigureGridColumns2 for captions, alignment and summaries.
Partial Public Class EntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One data-access instance per form, used for every FillDataSet and ExecuteCommand call in
    ''' these handlers and in LoadReport.
    ''' </summary>
    Dim report As New DataAccess3
    ''' <summary>
    ''' LoadReport appends its text to the where clause unless it reads "All", doubling single
    ''' quotes first.
    ''' </summary>
    Friend cr_filter As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' View that LoadReport clears and rebinds and ConfigureGridColumns2 formats; columns are
    ''' looked up by field name, so those names must match the columns produced by LoadReport's
    ''' query.
    ''' </summary>
    Friend GridView1 As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' Sends the statement to PrintReport with False as the last argument; the preview handler
    ''' passes exactly the same arguments, while PDF export differs only in passing True there.
    ''' </summary>
    Private Sub OnPrintClick2(ByVal sender As Object, ByVal e As EventArgs)
        ' Zero or several selected rows exit silently, with no message.
        If GridViewTwo.SelectedRowsCount <> 1 Then : Exit Sub : End If
        ' Val reads only the leading numeric part of Label1, so "12abc" gives 12 and non-numeric
        ' text gives 0; a mismatch with the focused row's "yil" cell shows the message in the Else
        ' branch instead.
        If GridViewTwo.GetFocusedRowCellValue("yil") = Val(Label1.Text) Then
            Dim ds1 As DataSet = New DataSet
            ' FillDataSet reads its command from _sqlText, so the field is set right before the
            ' call.
            _sqlText = ""
            ' The lookup below reads Rows(0), Rows(1) and Rows(2) of the first table, so this fill
            ' must return at least three rows or the indexing throws.
            report.FillDataSet(_sqlText, ds1)
            ' Row 0 supplies yil (quoted), row 1 month and row 2 customerid (unquoted), and the
            ' top row by q descending is taken; that result code alone decides which rows are
            ' printed.
            Select Case GetQueryValue("select top 1 dbo.NumToLetter2(sum(monto)) as q from V_Hesapkesimiveri where yil= '" & ds1.Tables(0).Rows(0)("") & "' " _
            & "and month = " & ds1.Tables(0).Rows(1)("") & "" & " and customerid = " & ds1.Tables(0).Rows(2)("") & "" _
            & " group by dosyano order by q desc", " order by tarih ", 1, -1, -1)
                ' Prints only for the value in row 0.
                Case "k-1"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(0)(""), False)
                Case "k-2"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(1)(""), False)
                Case "k-3"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(2)(""), False)
                ' Prints three reports in order, for rows 0, 1 and 2.
                Case "k-2k-3"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(0)(""), False)
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(1)(""), False)
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(2)(""), False)
                ' Any other code, including an empty result, prints nothing and only informs the
                ' user.
                Case Else
                    MsgBox("not defined", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("Not Selectet Row", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps and PrintReport arguments as OnPrintClick2; only the fallback message
    ''' differs.
    ''' </summary>
    Private Sub OnPreviewClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridViewTwo.SelectedRowsCount <> 1 Then : Exit Sub : End If
        If GridViewTwo.GetFocusedRowCellValue("yil") = Val(Label1.Text) Then
            Dim ds1 As DataSet = New DataSet
            _sqlText = ""
            report.FillDataSet(_sqlText, ds1)
            Select Case GetQueryValue("select top 1 dbo.NumToLetter2(sum(monto)) as q from V_Hesapkesimiveri where yil= '" & ds1.Tables(0).Rows(0)("") & "' " _
            & "and month = " & ds1.Tables(0).Rows(1)("") & "" & " and customerid = " & ds1.Tables(0).Rows(2)("") & "" _
            & " group by dosyano order by q desc", " order by tarih ", 1, -1, -1)
                Case "k-1"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(0)(""), False)
                Case "k-2"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(1)(""), False)
                Case "k-3"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(2)(""), False)
                Case "k-2k-3"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(0)(""), False)
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(1)(""), False)
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(2)(""), False)
                Case Else
                    MsgBox("No Data", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("Not Selectet Row", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the print handler, but every PrintReport call passes True as its last argument.
    ''' </summary>
    Private Sub OnExportPdfClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridViewTwo.SelectedRowsCount <> 1 Then : Exit Sub : End If
        If GridViewTwo.GetFocusedRowCellValue("yil") = Val(Label1.Text) Then
            Dim ds1 As DataSet = New DataSet
            _sqlText = ""
            report.FillDataSet(_sqlText, ds1)
            Select Case GetQueryValue("select top 1 dbo.NumToLetter2(sum(monto)) as q from V_Hesapkesimiveri where yil= '" & ds1.Tables(0).Rows(0)("") & "' " _
            & "and month = " & ds1.Tables(0).Rows(1)("") & "" & " and customerid = " & ds1.Tables(0).Rows(2)("") & "" _
            & " group by dosyano order by q desc", " order by tarih ", 1, -1, -1)
                Case "k-1"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(0)(""), True)
                Case "k-2"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(1)(""), True)
                Case "k-3"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(2)(""), True)
                Case "k-2k-3"
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(0)(""), True)
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(1)(""), True)
                    PrintReport(CInt(Val(Label1.Text)), False, True, AppSettings.ReportsPath, ds1.Tables(0).Rows(2)(""), True)
                Case Else
                    MsgBox("No Data", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("Not Selectet Row", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Skips the DataSet fill and the code lookup entirely and calls PreviewReportById with the
    ''' Label1 number and an empty last argument.
    ''' </summary>
    Private Sub OnEmailClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The selection check is inverted here, so zero or several selected rows fall through
        ' silently, while a "yil" mismatch shows the message.
        If GridViewTwo.SelectedRowsCount = 1 Then
            If GridViewTwo.GetFocusedRowCellValue("yil") = Val(Label1.Text) Then
                PreviewReportById(CInt(Val(Label1.Text)), False, True, "")
            Else
                MsgBox("Not Selectet Row", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, fetches the rows keyed by the Label1 number, and runs three commands
    ''' only when exactly one row comes back.
    ''' </summary>
    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Unlike the print handlers, no "yil" comparison is made before deleting.
        If GridViewTwo.SelectedRowsCount <> 1 Then : Exit Sub : End If
        If MsgBox("Are You Sure  ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim ds1 As DataSet = New DataSet
            _sqlText = "" & Val(Label1.Text) & ""
            report.FillDataSet(_sqlText, ds1)
            ' Zero rows shows a message; two or more rows match no Case, so nothing is executed
            ' and no message appears.
            Select Case ds1.Tables(0).Rows.Count
                Case 0
                    MsgBox("Not Found Invoice", MsgBoxStyle.Information)
                Case 1
                    ' Each of the three commands is built from values in row 0 and executed in
                    ' this order, and _sqlText is reassigned before each ExecuteCommand.
                    _sqlText = "" & ds1.Tables(0).Rows(0)("") & "" & ds1.Tables(0).Rows(0)("") & "" & Val(Label1.Text)
                    report.ExecuteCommand(_sqlText)
                    _sqlText = "" & ds1.Tables(0).Rows(0)("")
                    report.ExecuteCommand(_sqlText)
                    _sqlText = "" & ds1.Tables(0).Rows(0)("")
                    report.ExecuteCommand(_sqlText)
                    MsgBox("OK.", MsgBoxStyle.Information)
                    ' Reloads the grid with the default filter so the deleted entry no longer
                    ' shows.
                    LoadReport(AppSettings.DefaultFilter, "")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Hides columns, sets captions, centres cells and adds footer sums based on
    ''' AppSettings.TaskName and AppSettings.Folder; LoadReport calls it after binding because the
    ''' columns only exist once the data source is set.
    ''' </summary>
    Public Sub ConfigureGridColumns2()
        Dim taskName As String = AppSettings.TaskName
        If taskName <> "" AndAlso taskName = "" Then
            GridView1.Columns("").Visible = False
            GridView1.Columns("").Visible = False
            GridView1.Columns("").Visible = False
            GridView1.Columns("").Caption = ""
            GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            GridView1.Columns("").Caption = ""
            GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        End If

        ' Select Case runs only the first Case whose value matches, so the order of the Cases
        ' decides which layout applies.
        Select Case AppSettings.TaskName
            Case "", ""
                GridView1.Columns("").Visible = False
                GridView1.Columns("").Visible = False
                GridView1.Columns("").Visible = False
                GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' Folder "MM" adds further centred columns, captions and sums on top of the shared
                ' settings above.
                If CStr(AppSettings.Folder) = "MM" Then
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    GridView1.Columns("").Caption = ""
                    GridView1.Columns("").Caption = ""
                    GridView1.Columns("").Caption = ""
                    ' Summary.Add appends a new item on each call; repeated calls do not duplicate
                    ' sums because LoadReport clears all columns, and their summaries with them,
                    ' before this method runs again.
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                    GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                End If
            Case ""
                ' Sets the column's single default summary to a count with its own format, unlike
                ' the Summary.Add calls below, which append extra items.
                GridView1.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
                GridView1.Columns("").SummaryItem.DisplayFormat = ""
                GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
                GridView1.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: builds a where clause from the filter box and the date
    ''' pickers, fills a DataSet, binds it, locks editing, applies column formatting and shows the
    ''' row count.
    ''' </summary>
    Public Sub LoadReport()
        ' Clearing the columns and detaching the source lets the new binding recreate the columns
        ' from the new table's schema.
        GridView1.Columns.Clear()
        GridOne.DataSource = Nothing
        Dim ds As DataSet = New DataSet
        Dim strWhere As String = ""

        ' Quotes are doubled so the text stays one literal; for example O'Neil becomes O''Neil.
        If cr_filter.Text <> "All" Then
            strWhere = strWhere & "" & cr_filter.Text.Replace("'", "''") & ""
        End If
        Select Case AppSettings.TaskName
            Case ""
                ' The date range is added only when both pickers are checked, with Picker4 as the
                ' start and Picker3 as the end, both formatted with AppSettings.DateFormat.
                If Picker4.Checked And Picker3.Checked Then
                    strWhere = strWhere & " and felfixdate  BETWEEN '" & Format(Picker4.Value, AppSettings.DateFormat) & "' AND '" & Format(Picker3.Value, AppSettings.DateFormat) & "' "
                End If
                ' Val gives the leading number of the lookup's value, or 0 for non-numeric text,
                ' and the same value is inserted twice into the command.
                _sqlText = "" & Val(LookUpTwo.EditValue) & "" & Val(LookUpTwo.EditValue) & "" & strWhere & ""
            Case ""
                If Picker4.Checked And Picker3.Checked Then
                    strWhere = strWhere & "" & Format(Picker4.Value, AppSettings.DateFormat) & "" & Format(Picker3.Value, AppSettings.DateFormat) & ""
                End If
                _sqlText = "" & Val(LookUpTwo.EditValue) & "" & Val(LookUpTwo.EditValue) & "" & strWhere & ""
            Case ""
                If Picker4.Checked And Picker3.Checked Then
                    strWhere = strWhere & "" & Format(Picker4.Value, AppSettings.DateFormat) & "" & Format(Picker3.Value, AppSettings.DateFormat) & ""
                End If
                ' Folder "MM" selects a different command text for this task.
                If CStr(AppSettings.Folder) = "MM" Then
                    _sqlText = "" & Val(LookUpTwo.EditValue) & "" & Val(LookUpTwo.EditValue) & "" & strWhere & ""
                Else
                    _sqlText = "" & Val(LookUpTwo.EditValue) & "" & Val(LookUpTwo.EditValue) & "" & strWhere & ""
                End If
        End Select
        ' If TaskName matches no Case above, _sqlText is not reassigned here and keeps whatever
        ' the last call left in it.
        report.FillDataSet(_sqlText, ds)

        ' Binds the default view of the first table, so the grid shows whatever that view exposes.
        GridOne.DataSource = ds.Tables(0).DefaultView
        ' Every column is made read-only first, and then one named column is made editable again.
        For i As Integer = 0 To GridView1.Columns.Count - 1
            GridView1.Columns(i).OptionsColumn.AllowEdit = False
        Next
        GridView1.Columns("").OptionsColumn.AllowEdit = True
        ' Must run after binding and after the edit flags are set, since it looks up the columns
        ' that binding created.
        ConfigureGridColumns2()
        ' Shows the number of rows the view currently displays.
        DetailLabel8.Text = CStr(GridView1.RowCount)
    End Sub
End Class
