' Produces the sort-arrangement report for the FromDatePicker to ToDatePicker range in several
' forms: a paged fixed-width text file, an RDLC local report, and Crystal Reports documents, plus
' a report for a given Stt that carries a running balance. Every path builds a command string from
' the pickers and passes it to _queryExecutor to fill a DataSet. It then either writes the rows to
' the file or copies them into the dt_ChiTietChung table of a TypedDataSet bound to a report. The
' text export calls WriteReportHeader for each page break, while the caller keeps the line and
' page counters. The Crystal paths call ReleaseViewerReport before handing a new ReportDocument to
' the shared ReportConfig viewer.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Reporting.WinForms

Partial Public Class ReportForm
    Inherits Form

    ''' <summary>
    ''' Writes one group per row of the range query, using a detail query keyed on a date from that
    ''' row. Each group has a four-line heading before its first detail row, four lines per detail
    ''' row, and a subtotal block after its last row. A group whose detail query returns no rows
    ''' writes nothing at all.
    ''' </summary>
    Public Sub ExportReportToFile()
        ' Starting above the limit makes the first detail row write the page header before
        ' anything else. After each header the counter restarts at 9, and a new header is written
        ' once the counter reaches 70, so 61 counted lines fit between headers.
        Dim dong As Integer = 70 'biến kiểm tra số dòng
        ' Counts the headers already written; 0 makes WriteReportHeader write the first-page
        ' header without a form feed.
        Dim sotrang As Integer = 0 'biến kiểm tra số trang
        '---------------Khai báo-----------

        Dim intFile As Integer 'Lưu số file output sẽ xuất
        Dim strFileName As String 'Lưu tên và đường dẫn của file output
        ' FreeFile returns an unused file number, so this handle does not collide with other open
        ' legacy file numbers.
        intFile = FreeFile()
        strFileName = System.IO.Path.Combine(Application.StartupPath, "Sap_xep_cong.crp")

        ' OpenMode.Output replaces any earlier export at the same fixed path under the startup
        ' folder.
        FileOpen(intFile, strFileName, OpenMode.Output) '-------Mở file 
        ' The Finally releases the file number even when a query or write throws; the exception
        ' still propagates and skips the Shell launch below.
        Try
        _mainData.Clear()
        _commandText = "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & ""
        _queryExecutor.FillDataSet(_commandText, _mainData)
        For i As Integer = 0 To _mainData.Tables(0).Rows.Count - 1
            ' Cleared for each group so the detail table holds only this group's rows, just as
            ' tong1 and tong2 restart at zero for each subtotal.
            _detailData.Clear()
            _commandText = "" & Format(_mainData.Tables(0).Rows(i)(""), AppSettings.DateFormat) & ""
            _queryExecutor.FillDataSet(_commandText, _detailData)
            Dim tong1 As Double = 0
            Dim tong2 As Double = 0
            For j As Integer = 0 To _detailData.Tables(0).Rows.Count - 1
                ' Only the very first pass can see a count above 69 here, since every print below
                ' rechecks right after incrementing.
                If dong > 69 Then
                    WriteReportHeader(intFile, sotrang)
                    sotrang = sotrang + 1
                    dong = 9
                End If
                ' The group heading is a title from the first detail row, a rule, a column heading
                ' line and another rule, each counted and page-checked like any other line.
                If j = 0 Then
                    PrintLine(intFile, AppSettings.PadText(Space(5) & "", 60, False) & Space(5) & AppSettings.PadText(CStr("" & _detailData.Tables(0).Rows(0)("")), 16, False))
                    dong = dong + 1
                    If dong > 69 Then
                        WriteReportHeader(intFile, sotrang)
                        sotrang = sotrang + 1
                        dong = 9
                    End If
                    PrintLine(intFile, Space(5) & StrDup(101, ""))
                    dong = dong + 1
                    If dong > 69 Then
                        WriteReportHeader(intFile, sotrang)
                        sotrang = sotrang + 1
                        dong = 9
                    End If
                    PrintLine(intFile, Space(5) & "")
                    dong = dong + 1
                    If dong > 69 Then
                        WriteReportHeader(intFile, sotrang)
                        sotrang = sotrang + 1
                        dong = 9
                    End If
                    PrintLine(intFile, Space(5) & StrDup(101, ""))
                    dong = dong + 1
                    If dong > 69 Then
                        WriteReportHeader(intFile, sotrang)
                        sotrang = sotrang + 1
                        dong = 9
                    End If
                End If
                ' The first line of a detail row puts its amount in the left 13-character numeric
                ' column and adds it to tong1; the text is cut to 47 characters so the columns
                ' stay aligned.
                PrintLine(intFile, Space(5) & AppSettings.PadText(CStr("" & _detailData.Tables(0).Rows(j)("")), 9, False) & "" & AppSettings.PadText(Strings.Left(CStr(_detailData.Tables(0).Rows(j)("")), 47), 47, False) & "" & AppSettings.PadText(Format(Val(_detailData.Tables(0).Rows(j)("")), ""), 13, True) & "" & AppSettings.PadText("", 13, True))
                tong1 += Val(_detailData.Tables(0).Rows(j)(""))
                dong = dong + 1
                If dong > 69 Then
                    WriteReportHeader(intFile, sotrang)
                    sotrang = sotrang + 1
                    dong = 9
                End If
                ' The second line puts the other amount in the right numeric column and adds it to
                ' tong2.
                PrintLine(intFile, Space(5) & AppSettings.PadText("", 9, False) & "" & AppSettings.PadText(Strings.Left(CStr(_detailData.Tables(0).Rows(j)("")), 47), 47, False) & "" & AppSettings.PadText("", 13, True) & "" & AppSettings.PadText(Format(Val(_detailData.Tables(0).Rows(j)("")), ""), 13, True))
                tong2 += Val(_detailData.Tables(0).Rows(j)(""))
                dong = dong + 1
                If dong > 69 Then
                    WriteReportHeader(intFile, sotrang)
                    sotrang = sotrang + 1
                    dong = 9
                End If
                ' Two more text lines follow, each cut and padded to 50 characters.
                PrintLine(intFile, Space(5) & AppSettings.PadText("", 9, False) & "" & AppSettings.PadText(Strings.Left(CStr(_detailData.Tables(0).Rows(j)("")), 50), 50, False))
                dong = dong + 1
                If dong > 69 Then
                    WriteReportHeader(intFile, sotrang)
                    sotrang = sotrang + 1
                    dong = 9
                End If
                PrintLine(intFile, Space(5) & AppSettings.PadText("", 9, False) & "" & AppSettings.PadText(Strings.Left(CStr(_detailData.Tables(0).Rows(j)("")), 50), 50, False))
                dong = dong + 1
                If dong > 69 Then
                    WriteReportHeader(intFile, sotrang)
                    sotrang = sotrang + 1
                    dong = 9
                End If
                ' After the group's last detail row, a spacer line and the line with tong1 and
                ' tong2 close the group.
                If j = _detailData.Tables(0).Rows.Count - 1 Then
                    PrintLine(intFile, Space(5) & AppSettings.PadText("", 9, False) & "" & AppSettings.PadText("", 47, False) & "" & AppSettings.PadText("", 13, True) & "" & AppSettings.PadText("", 13, True))
                    dong = dong + 1
                    If dong > 69 Then
                        WriteReportHeader(intFile, sotrang)
                        sotrang = sotrang + 1
                        dong = 9
                    End If
                    PrintLine(intFile, Space(5) & AppSettings.PadText("", 9, False) & "" & AppSettings.PadText("", 47, False) & "" & AppSettings.PadText(Format(tong1, ""), 13, True) & "" & AppSettings.PadText(Format(tong2, ""), 13, True))
                    dong = dong + 1
                    If dong > 69 Then
                        WriteReportHeader(intFile, sotrang)
                        sotrang = sotrang + 1
                        dong = 9
                    End If
                End If
            Next
        Next
        Finally
            FileClose(intFile)
        End Try
        ' Index 0 opens the finished file maximized and index 1 in a normal window; any other
        ' index leaves it unopened.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("" & strFileName, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("" & strFileName & "", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Binds the range rows to the local RDLC viewer on LocalReportForm after importing them into
    ''' the typed dt_ChiTietChung table.
    ''' </summary>
    Public Sub ShowReportViewer()
        _commandText = "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & ""
        Dim ds_cc As DataSet = CreateDataSet()
        _queryExecutor.FillDataSet(_commandText, ds_cc)
        Dim sqlString As New TypedDataSet
        Dim repsource As ReportDataSource
        For Each row As DataRow In ds_cc.Tables(0).Rows
            sqlString.Tables("dt_ChiTietChung").ImportRow(row)
        Next
        My.Forms.LocalReportForm.ReportViewer1.ProcessingMode = ProcessingMode.Local
        Dim ltrString As LocalReport = My.Forms.LocalReportForm.ReportViewer1.LocalReport
        ' Drops the last 9 characters of the startup path before appending the file name. For
        ' example, C:\App\bin\Debug becomes C:\App\, so the report is read from
        ' C:\App\SortArrangement.rdlc. A startup path shorter than 9 characters makes Strings.Left
        ' throw.
        ltrString.ReportPath = Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "SortArrangement.rdlc"
        repsource = New ReportDataSource
        ' Must match the dataset name declared in the RDLC file, or the report finds no data.
        repsource.Name = "DataSet1"
        repsource.Value = sqlString.Tables("dt_ChiTietChung")
        ltrString.DataSources.Clear()
        ltrString.DataSources.Add(repsource)
        My.Forms.LocalReportForm.ReportViewer1.LocalReport.Refresh()
        My.Forms.LocalReportForm.ReportViewer1.RefreshReport()
        My.Forms.LocalReportForm.Show()
    End Sub

    ''' <summary>
    ''' Crystal version of the range report, loading SortArrangement.rpt from the same trimmed
    ''' startup path.
    ''' </summary>
    Public Sub ShowCrystalReport2()
        Dim ds_cc As DataSet = CreateDataSet()
        _commandText = "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & ""
        _queryExecutor.FillDataSet(_commandText, ds_cc)
        Dim ReportList As New TypedDataSet
        ' Copies values by column position, not by name, so the typed table must have at least as
        ' many columns as the query result, in the same order.
        For idx As Integer = 0 To ds_cc.Tables(0).Rows.Count - 1
            ReportList.Tables("dt_ChiTietChung").Rows.Add()
            For i As Integer = 0 To ds_cc.Tables(0).Columns.Count - 1
                ReportList.Tables("dt_ChiTietChung").Rows(idx)(i) = ds_cc.Tables(0).Rows(idx)(i)
            Next
        Next

        Dim rpt As New ReportDocument()
        rpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "SortArrangement.rpt")
        rpt.SetDataSource(ReportList)
        ' One ParameterDiscreteValue is reused: its Value is reassigned before each parameter, and
        ' each parameter gets a cleared list holding just that value. ngayks receives the company
        ' name, dauky the start date and DonviTinh the end date, so the .rpt file must define
        ' parameters with these names.
        Dim parameterValues As New ParameterValues()
        Dim tungaykt As New ParameterDiscreteValue
        tungaykt.Value = AppSettings.CompanyName
        Dim ParameterFielDef0 As ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("ngayks")
        parameterValues = ParameterFielDef0.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(tungaykt)
        ParameterFielDef0.ApplyCurrentValues(parameterValues)

        'tu ngay
        tungaykt.Value = FromDatePicker.Value
        Dim ParameterFielDef1 As ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("dauky")
        parameterValues = ParameterFielDef1.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(tungaykt)
        ParameterFielDef1.ApplyCurrentValues(parameterValues)

        'Den ngay
        tungaykt.Value = ToDatePicker.Value
        Dim ParameterFielDef2 As ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("DonviTinh")
        parameterValues = ParameterFielDef2.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(tungaykt)
        ParameterFielDef2.ApplyCurrentValues(parameterValues)
        ' Closes and disposes the document the viewer shows now, so repeated runs do not leave old
        ' report documents open.
        ReleaseViewerReport()
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' sotrang is passed ByVal, so the increment here only shifts the printed page number. The
    ''' caller passes 0 and page 1 is printed, then passes 1 and page 2 is printed, while the caller
    ''' keeps its own count.
    ''' </summary>
    Public Sub WriteReportHeader(ByVal intFile As Integer, ByVal sotrang As Integer)
        ' The first page starts directly; every later header first ends the previous page with a
        ' rule and a form feed, Chr(12).
        If sotrang = 0 Then
            sotrang = sotrang + 1
            ' Control characters 18 and 15 come before and after the company name and grid lines.
            ' Each header reads _resultGrid.CurrentRow, so a current row must exist.
            PrintLine(intFile, Chr(18))
            PrintLine(intFile, Space(5) & Strings.Left(If(AppSettings.CompanyName, ""), 80))
            PrintLine(intFile, Space(5) & _resultGrid.CurrentRow.Cells("").Value)
            PrintLine(intFile, Chr(15))
            PrintLine(intFile, Space(5) & AppSettings.PadText("" & CStr(FromDatePicker.Value) & "" & CStr(ToDatePicker.Value), 50, False) & AppSettings.PadText("" & CStr(sotrang), 50, True))
        Else
            PrintLine(intFile, Space(5) & StrDup(101, ""))
            PrintLine(intFile, Chr(12))
            sotrang = sotrang + 1
            PrintLine(intFile, Chr(18))
            PrintLine(intFile, Space(5) & Strings.Left(If(AppSettings.CompanyName, ""), 80))
            PrintLine(intFile, Space(5) & _resultGrid.CurrentRow.Cells("").Value)
            PrintLine(intFile, Chr(15))
            PrintLine(intFile, Space(5) & AppSettings.PadText("" & CStr(FromDatePicker.Value) & "" & CStr(ToDatePicker.Value), 50, False) & AppSettings.PadText("" & CStr(sotrang), 50, True))
        End If
    End Sub

    ''' <summary>
    ''' Starts from an opening balance as of FromDatePicker for Stt, then lists the range rows with
    ''' a balance carried from row to row.
    ''' </summary>
    Public Sub PrintSummaryReport(ByVal Stt As Integer, ByVal dauky As String)
        _commandText = "" & _accountKey & "" & CStr(Stt)
        Dim tiendauky1 As Double = 0
        Dim tiendauky2 As Double = 0
        Dim tien, tiencot3, Tiencot5 As Double
        Dim ds_cc As DataSet
        Dim ReportList As TypedDataSet
        ' The scalar decides which opening amount is read: one branch fills tiendauky1, the other
        ' fills tiendauky2, and the unused one stays at zero. When neither branch matches, both
        ' stay zero.
        Dim loaiTk As String = CStr(_queryExecutor.GetScalar(_commandText))
        If loaiTk = "" Then
            _commandText = "" & _accountKey & "" & CStr(Stt)
            tiendauky1 = CDbl(_queryExecutor.GetScalar(_commandText))
            tiendauky2 = 0
        ElseIf loaiTk = "" Then
            _commandText = "" & _accountKey & "" & CStr(Stt)
            tiendauky2 = CDbl(_queryExecutor.GetScalar(_commandText))
            tiendauky1 = 0
        End If
        _commandText = "" & CStr(Stt) & "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & _customerKey & ""
        ' Each of the two totals up to the start date gets its opening amount added, and their
        ' difference is the balance the first row starts from. For example, tien 500 and tiencot3
        ' 200 give 300.
        tien = CDbl(Format(Val(_queryExecutor.GetScalar(_commandText)), "")) + tiendauky1
        _commandText = "" & CStr(Stt) & "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & _customerKey & ""
        tiencot3 = CDbl(Format(Val(_queryExecutor.GetScalar(_commandText)), "")) + tiendauky2
        Tiencot5 = tien - tiencot3
        ds_cc = CreateDataSet()
        _commandText = "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "" & CStr(Stt) & "" & CStr(Stt) & ""
        _queryExecutor.FillDataSet(_commandText, ds_cc)
        ReportList = New TypedDataSet
        ' Uses the same positional copy as ShowCrystalReport2.
        For idx As Integer = 0 To ds_cc.Tables(0).Rows.Count - 1
            ReportList.Tables("dt_ChiTietChung").Rows.Add()
            For i As Integer = 0 To ds_cc.Tables(0).Columns.Count - 1
                ReportList.Tables("dt_ChiTietChung").Rows(idx)(i) = ds_cc.Tables(0).Rows(idx)(i)
            Next
        Next
        ' Rows are walked in query order, so the query's ordering decides how the balance builds
        ' up. A row whose compared field equals Stt adds its amount and any other row subtracts
        ' it, and the new balance is written back into the row. Starting at 300, a matching row of
        ' 50 gives 350, and a following non-matching row of 120 gives 230.
        For k As Integer = 0 To ReportList.Tables("dt_ChiTietChung").Rows.Count - 1
            ReportList.Tables("dt_ChiTietChung").Rows(k)("") = Tiencot5
            If ReportList.Tables("dt_ChiTietChung").Rows(k)("") = Stt Then
                ReportList.Tables("dt_ChiTietChung").Rows(k)("") = ReportList.Tables("dt_ChiTietChung").Rows(k)("")
                ReportList.Tables("dt_ChiTietChung").Rows(k)("") = ReportList.Tables("dt_ChiTietChung").Rows(k)("")
                ReportList.Tables("dt_ChiTietChung").Rows(k)("") = 0
                Tiencot5 += Val(ReportList.Tables("dt_ChiTietChung").Rows(k)(""))
                ReportList.Tables("dt_ChiTietChung").Rows(k)("") = Tiencot5
            Else
                ReportList.Tables("dt_ChiTietChung").Rows(k)("") = ReportList.Tables("dt_ChiTietChung").Rows(k)("")
                ReportList.Tables("dt_ChiTietChung").Rows(k)("") = ReportList.Tables("dt_ChiTietChung").Rows(k)("")
                ReportList.Tables("dt_ChiTietChung").Rows(k)("") = 0
                Tiencot5 -= Val(ReportList.Tables("dt_ChiTietChung").Rows(k)(""))
                ReportList.Tables("dt_ChiTietChung").Rows(k)("") = Tiencot5
            End If
        Next

        Dim rpt As New ReportDocument()
        rpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "")
        rpt.SetDataSource(ReportList)
        ' The four parameters receive, in order, the company name, the start date, the end date
        ' and a cell of the grid's current row.
        Dim parameterValues As New ParameterValues()
        Dim giatri As New ParameterDiscreteValue
        giatri.Value = AppSettings.CompanyName
        Dim ParameterFielDef0 As ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("")
        parameterValues = ParameterFielDef0.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(giatri)
        ParameterFielDef0.ApplyCurrentValues(parameterValues)

        giatri.Value = FromDatePicker.Value
        Dim ParameterFielDef1 As ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("")
        parameterValues = ParameterFielDef1.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(giatri)
        ParameterFielDef1.ApplyCurrentValues(parameterValues)

        giatri.Value = ToDatePicker.Value
        Dim ParameterFielDef2 As ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("")
        parameterValues = ParameterFielDef2.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(giatri)
        ParameterFielDef2.ApplyCurrentValues(parameterValues)

        ' Needs a selected row in _resultGrid.
        giatri.Value = _resultGrid.CurrentRow.Cells("").Value
        Dim ParameterFielDef3 As ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("")
        parameterValues = ParameterFielDef3.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(giatri)
        ParameterFielDef3.ApplyCurrentValues(parameterValues)
        ReleaseViewerReport()
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Detaches the viewer's current ReportDocument, then closes and disposes it, so the viewer
    ''' never points at a disposed document. TryCast yields Nothing when the viewer is empty or
    ''' shows a source of another type, and then nothing is released.
    ''' </summary>
    Private Sub ReleaseViewerReport()
        Dim oldRpt As ReportDocument = TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument)
        If oldRpt IsNot Nothing Then
            My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = Nothing
            oldRpt.Close()
            oldRpt.Dispose()
        End If
    End Sub
End Class
