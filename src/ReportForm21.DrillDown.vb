' Shows a three-level drill-down whose current level is kept as the text "1", "2" or "3" in
' TextBox1, and switches which of three grids is visible to match that text. Cell clicks and the
' increase button set the level and reload data: RefreshReport for level 2, and BuildReport for
' level 3. BuildReport fills ResultGrid from the DetailsGrid row selected at level 2 and from many
' _queryExecutor.GetValue lookups, then appends a totals row. OnFormLoad sets _dateColumn and
' _errorMessage, which BuildReport needs in its lookup keys, so it must run first. WriteSheet
' prints a fixed-width page header, and closing the form saves the cached workbook.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection

Partial Public Class ReportForm21
    Inherits Form

    ''' <summary>
    ''' Reused by every BuildReport call and emptied at its start, so the data always reflects only
    ''' the latest LoadHoSo call.
    ''' </summary>
    Private ds As DataSet
    Friend dgDieuPhaiList As DataGridView
    Friend TextBox1 As TextBox
    Friend SaveFileDialog1 As SaveFileDialog
    Friend TabPage4 As TabPage

    Public Sub BuildReport()
        'Tinh tong cong
        ResultGrid.Rows.Clear()
        ds.Clear()
        ' Without a current row in DetailsGrid nothing is built. Its V_STT value is the only
        ' variable part of the key passed to LoadHoSo.
        If DetailsGrid.CurrentRow Is Nothing Then Return
        _currentQuery = "c11" & DetailsGrid.CurrentRow.Cells("V_STT").Value & "v69"
        _queryExecutor.LoadHoSo(_currentQuery, ds)
        ' Copies six columns from the first table. The grid was emptied first, so the row added on
        ' each pass has index i.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ResultGrid.Rows.Add()
            ResultGrid.Rows(i).Cells("X").Value = ds.Tables(0).Rows(i)("X")
            ResultGrid.Rows(i).Cells("V_STT").Value = ds.Tables(0).Rows(i)("V_STT")
            ResultGrid.Rows(i).Cells("A").Value = ds.Tables(0).Rows(i)("A")
            ResultGrid.Rows(i).Cells("B").Value = ds.Tables(0).Rows(i)("B")
            ResultGrid.Rows(i).Cells("C").Value = ds.Tables(0).Rows(i)("C")
            ResultGrid.Rows(i).Cells("D").Value = ds.Tables(0).Rows(i)("D")
        Next
        ' Running totals, each rounded to a whole number after every row. They sum C121, C123,
        ' C128, C129, v84 and v85 in that order, and the totals row writes them to different
        ' columns.
        Dim dbC111 As Double = 0
        Dim dbC112 As Double = 0
        Dim dbC113 As Double = 0
        Dim dbC114 As Double = 0
        Dim dbC115 As Double = 0
        Dim dbC116 As Double = 0

        For i As Integer = 0 To ResultGrid.Rows.Count - 1
            _currentQuery = "75" & _dateColumn & "_" & ResultGrid.Rows(i).Cells("V_STT").Value & "_"
            ' Val takes the numeric start of the lookup result, and "#,##0" stores it with
            ' grouping, so 1234567.6 becomes "1,234,568".
            ResultGrid.Rows(i).Cells("C121").Value = Format(Val(_queryExecutor.GetValue(_currentQuery)), "#,##0")
            _currentQuery = "76" & _dateColumn & "_" & ResultGrid.Rows(i).Cells("V_STT").Value & "_"
            ResultGrid.Rows(i).Cells("C122").Value = Format(Val(_queryExecutor.GetValue(_currentQuery)), "#,##0")
            ' CDbl is used here, not Val, because the cell holds grouped text: Val("1,234") stops
            ' at the comma and gives 1, while CDbl reads it as 1234 under a comma-grouping
            ' culture.
            dbC111 = CDbl(Format(dbC111 + CDbl(ResultGrid.Rows(i).Cells("C121").Value), "0"))
            dbC112 = CDbl(Format(dbC112 + Val(ResultGrid.Rows(i).Cells("C123").Value), "0"))
            ' Rows whose D code is 6, 11 or 46 to 51 get C124/C125 from the 83/84 lookups. All
            ' other rows get C126/C127 from 85/86, stored without grouping. Each key combines
            ' column C, the period start date and DatePicker's date.
            Select Case Val(ResultGrid.Rows(i).Cells("D").Value)
                Case 6, 11, 46, 47, 48, 49, 50, 51
                    _currentQuery = "83" & ResultGrid.Rows(i).Cells("C").Value & "_" & _errorMessage & "_" & Format(DatePicker.Value, "dd/MM/yyyy") & "_"
                    ResultGrid.Rows(i).Cells("C124").Value = Format(Val(_queryExecutor.GetValue(_currentQuery)), "#,##0")
                    _currentQuery = "84" & ResultGrid.Rows(i).Cells("C").Value & "_" & _errorMessage & "_" & Format(DatePicker.Value, "dd/MM/yyyy") & "_"
                    ResultGrid.Rows(i).Cells("C125").Value = Format(Val(_queryExecutor.GetValue(_currentQuery)), "#,##0")
                Case Else
                    _currentQuery = "85" & ResultGrid.Rows(i).Cells("C").Value & "_" & _errorMessage & "_" & Format(DatePicker.Value, "dd/MM/yyyy") & "_"
                    ResultGrid.Rows(i).Cells("C126").Value = Format(Val(_queryExecutor.GetValue(_currentQuery)), "0")
                    _currentQuery = "86" & ResultGrid.Rows(i).Cells("C").Value & "_" & _errorMessage & "_" & Format(DatePicker.Value, "dd/MM/yyyy") & "_"
                    ResultGrid.Rows(i).Cells("C127").Value = Format(Val(_queryExecutor.GetValue(_currentQuery)), "0")
            End Select
            dbC113 = CDbl(Format(dbC113 + Val(ResultGrid.Rows(i).Cells("C128").Value), "0"))
            dbC114 = CDbl(Format(dbC114 + Val(ResultGrid.Rows(i).Cells("C129").Value), "0"))
            ' In rows that took the Case Else branch, C125 and C124 were never set and hold
            ' Nothing, which CDbl turns into 0.
            If Val(ResultGrid.Rows(i).Cells("C130").Value) + CDbl(ResultGrid.Rows(i).Cells("C125").Value) > Val(ResultGrid.Rows(i).Cells("C131").Value) + Val(ResultGrid.Rows(i).Cells("C127").Value) Then
                ResultGrid.Rows(i).Cells("u10").Value = Format(Val(ResultGrid.Rows(i).Cells("C132").Value) + CDbl(ResultGrid.Rows(i).Cells("C124").Value) - (Val(ResultGrid.Rows(i).Cells("C133").Value) + Val(ResultGrid.Rows(i).Cells("C134").Value)), "0")
                ResultGrid.Rows(i).Cells("v86").Value = "0"
            End If
            If CDbl(ResultGrid.Rows(i).Cells("C122").Value) + Val(ResultGrid.Rows(i).Cells("C135").Value) > Val(ResultGrid.Rows(i).Cells("C136").Value) + Val(ResultGrid.Rows(i).Cells("C137").Value) Then
                ResultGrid.Rows(i).Cells("v88").Value = "0"
                ResultGrid.Rows(i).Cells("v87").Value = Format(Val(ResultGrid.Rows(i).Cells("C131").Value) + Val(ResultGrid.Rows(i).Cells("C127").Value) - (Val(ResultGrid.Rows(i).Cells("C136").Value) + Val(ResultGrid.Rows(i).Cells("C126").Value)), "#,##0")
            End If
            ' Compares with equality, so it only clears v84 and v85 when both sums match exactly.
            If Val(ResultGrid.Rows(i).Cells("C136").Value) + CDbl(ResultGrid.Rows(i).Cells("C124").Value) = Val(ResultGrid.Rows(i).Cells("v83").Value) + Val(ResultGrid.Rows(i).Cells("C127").Value) Then
                ResultGrid.Rows(i).Cells("v84").Value = "0"
                ResultGrid.Rows(i).Cells("v85").Value = "0"
            End If
            ' Each sum is formatted with grouping and parsed back with CDbl, which rounds it to a
            ' whole number on every row.
            dbC115 = CDbl(Format(dbC115 + Val(ResultGrid.Rows(i).Cells("v84").Value), "#,##0"))
            dbC116 = CDbl(Format(dbC116 + Val(ResultGrid.Rows(i).Cells("v85").Value), "#,##0"))
            ' Repaints after each row so values appear while the lookups are still running.
            ResultGrid.Refresh()
        Next
        'Tong
        ResultGrid.Rows.Add()
        ' The totals row is added after the loop, so it is not part of any total.
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells("C120").Value = Format(dbC115, "#,##0")
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells("v85").Value = Format(dbC116, "#,##0")
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells("C125").Value = Format(dbC113, "0")
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells("C135").Value = Format(dbC114, "#,##0")
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells("C132").Value = Format(dbC111, "#,##0")
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells("v83").Value = Format(dbC112, "0")
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs)
        DatePicker.Value = AppSettings.ReportDate
        ' Takes the "Litime" value from the PeriodData row at the index selected in
        ' SessionInfo.CurrentRole. It becomes part of the 75/76 lookup keys in BuildReport.
        _dateColumn = AppSettings.PeriodData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("Litime")
        ' Holds the period start as dd/MM/yyyy text, and BuildReport puts it into the 83 to 86
        ' lookup keys.
        _errorMessage = Format(AppSettings.PeriodStart, "dd/MM/yyyy")
    End Sub

    Private Sub OnKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Turns the Enter key (character 13) into a Tab keystroke, so Enter moves focus to the
        ' next control.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub OnResetClick(sender As Object, e As EventArgs)
        TextBox1.Text = "1"
        RefreshReport()
    End Sub

    ''' <summary>
    ''' Does nothing unless dgDieuPhaiList has a selected row, so it only moves to level 2 with a
    ''' chosen row.
    ''' </summary>
    Private Sub OnLevelOneCellClick(sender As Object, e As DataGridViewCellEventArgs)
        If dgDieuPhaiList.SelectedRows.Count <> 0 Then
            TextBox1.Text = "2"
            RefreshReport()
            TabPage4.Select()
        End If
    End Sub

    ''' <summary>
    ''' Needs a selected DetailsGrid row, since BuildReport builds its key from
    ''' DetailsGrid.CurrentRow.
    ''' </summary>
    Private Sub OnLevelTwoCellClick(sender As Object, e As DataGridViewCellEventArgs)
        If DetailsGrid.SelectedRows.Count <> 0 Then
            TextBox1.Text = "3"
            BuildReport()
            DetailsTab.Select()
        End If
    End Sub

    ''' <summary>
    ''' Any other text, including empty, leaves visibility and focus unchanged.
    ''' </summary>
    Private Sub OnLevelChanged(sender As Object, e As EventArgs)
        Select Case TextBox1.Text
            Case "1"
                dgDieuPhaiList.Visible = True
                DetailsGrid.Visible = False
                ResultGrid.Visible = False
                dgDieuPhaiList.Focus()
                SettingsTab.Select()
            Case "2"
                dgDieuPhaiList.Visible = False
                DetailsGrid.Visible = True
                ResultGrid.Visible = False
                DetailsGrid.Focus()
                TabPage4.Select()
            Case "3"
                dgDieuPhaiList.Visible = False
                DetailsGrid.Visible = False
                ResultGrid.Visible = True
                ResultGrid.Focus()
                DetailsTab.Select()
        End Select
    End Sub

    ''' <summary>
    ''' Only steps down from values above 2, e.g. "3" becomes "2", and level 2 shows the message. It
    ''' changes the text without reloading any grid.
    ''' </summary>
    Private Sub OnDecreaseClick(sender As Object, e As EventArgs)
        If Val(TextBox1.Text) > 2 Then
            TextBox1.Text = CStr(Val(TextBox1.Text) - 1)
        Else
            MsgBox("Bạn đang ở đầu trang", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Case 1 is reached only when the text was below 1. For example, empty text gives Val 0, which
    ''' becomes "1" and reloads the main grid.
    ''' </summary>
    Private Sub OnIncreaseClick(sender As Object, e As EventArgs)
        If Val(TextBox1.Text) < 3 Then
            TextBox1.Text = CStr(Val(TextBox1.Text) + 1)
            Select Case Val(TextBox1.Text)
                Case 1
                    FillMainGrid()
                    SettingsTab.Select()
                Case 2
                    RefreshReport()
                    TabPage4.Select()
                Case 3
                    BuildReport()
                    DetailsTab.Select()
            End Select
        Else
            MsgBox("Bạn đang ở cuối trang", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnExportClick(sender As Object, e As EventArgs)
        ExportAndOpenReport()
    End Sub

    Private Sub OnFormClosing(sender As Object, e As CancelEventArgs)
        ' Any failure of this probe open is ignored. An existing file at the path is then deleted,
        ' so SaveAs writes a new one.
        _currentPath = SaveFileDialog1.FileName
        Try
            File.OpenWrite(_currentPath).Close()
        Catch ex As Exception
        End Try
        If File.Exists(_currentPath) Then
            File.Delete(_currentPath)
        End If
        ' _dataCache is cast to ExcelWorkbook, saved with xlNoChange and closed, with
        ' Missing.Value for every other optional argument.
        CType(_dataCache, ExcelWorkbook).SaveAs(_currentPath, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, XlConstants.xlNoChange, Missing.Value, Missing.Value, Missing.Value, Missing.Value)
        CType(_dataCache, ExcelWorkbook).Close(Missing.Value, Missing.Value, Missing.Value)
    End Sub

    ''' <summary>
    ''' pageNumber is passed ByVal, so the increments here only change the number printed and never
    ''' the caller's counter. Called with 3, it prints "Trang: 4".
    ''' </summary>
    Public Sub WriteSheet(fileNumber As Integer, pageNumber As Integer)
        ' For page 0, the header is printed without a closing rule or form feed. Later pages first
        ' close the previous page with a rule and Chr(12).
        If pageNumber = 0 Then
            pageNumber = pageNumber + 1
            PrintLine(fileNumber, Chr(18))
            PrintLine(fileNumber, Space(2) & Strings.Left("CÔNG TY VẬN TẢI", 80))
            PrintLine(fileNumber, Space(2) & "Địa chỉ:")
            PrintLine(fileNumber, Space(2) & "Điện thoại:")
            PrintLine(fileNumber, Chr(15))
            PrintLine(fileNumber, AppSettings.PadText("Ngày: " & DatePicker.Text, 50, False) & Space(10) & "Ngày in: " & Format(Today, "dd/MM/yyyy") & AppSettings.PadText("Trang: " & CStr(pageNumber), 47, True))
            PrintLine(fileNumber, StrDup(156, "-"))
            PrintLine(fileNumber, AppSettings.PadText("Nhân viên", 48, False) & "Loại" & Space(10) & "Doanh thu" & Space(27) & "Chi phí" & Space(24) & "Lợi nhuận")
            PrintLine(fileNumber, Space(58) & "Kế hoạch" & Space(15) & "Thực hiện" & Space(17) & "Kế hoạch" & Space(16) & "Thực hiện" & Space(15) & "Kế hoạch" & Space(17) & "Thực hiện")
            PrintLine(fileNumber, StrDup(156, "-"))
            Return
        End If
        ' Lines from here repeat the page-0 header after the page break, so header changes must be
        ' made in both blocks.
        PrintLine(fileNumber, Space(2) & StrDup(158, "-"))
        PrintLine(fileNumber, Chr(12))
        pageNumber = pageNumber + 1
        PrintLine(fileNumber, Chr(18))
        PrintLine(fileNumber, Space(2) & Strings.Left("CÔNG TY VẬN TẢI", 80))
        PrintLine(fileNumber, Space(2) & "Địa chỉ:")
        PrintLine(fileNumber, Space(2) & "Điện thoại:")
        PrintLine(fileNumber, Chr(15))
        PrintLine(fileNumber, AppSettings.PadText("Ngày: " & DatePicker.Text, 50, False) & Space(10) & "Ngày in: " & Format(Today, "dd/MM/yyyy") & AppSettings.PadText("Trang: " & CStr(pageNumber), 47, True))
        PrintLine(fileNumber, StrDup(156, "-"))
        PrintLine(fileNumber, AppSettings.PadText("Nhân viên", 48, False) & "Loại" & Space(10) & "Doanh thu" & Space(27) & "Chi phí" & Space(24) & "Lợi nhuận")
        PrintLine(fileNumber, Space(58) & "Kế hoạch" & Space(15) & "Thực hiện" & Space(17) & "Kế hoạch" & Space(16) & "Thực hiện" & Space(15) & "Kế hoạch" & Space(17) & "Thực hiện")
        PrintLine(fileNumber, StrDup(156, "-"))
    End Sub
End Class
