''' <summary>
''' Loads the rows of a history query whose Date falls between two pickers and shows them in the
''' pivot grid pgc, which can then be exported to an xlsx file or printed. On load, DateTimePicker2
''' (the lower bound) and DateTimePicker1 (the upper bound) are seeded from AppConfig before the
''' first load. Each reload clears the shared dsResult, refills it, copies its first table into a
''' new ReportDataSet, and binds that to the grid. Export and print both work on whatever the grid
''' shows from the last load.
''' </summary>
Public Class PivotReportForm
    Private dsResult As DataSet = New DataSet()
    Private clsNewSearch As New DataAccess()
    Private mysQl As String

    Private Sub test() Handles MyBase.Load
        DateTimePicker2.Value = AppConfig.FromDate
        DateTimePicker1.Value = AppConfig.ToDate
        LoadReportData()
    End Sub
    Public Sub LoadReportData()
        ' FillDataSet writes into the same DataSet every time, so clearing it first keeps rows
        ' from an earlier date range out of this result.
        dsResult.Clear()
        ' Both dates are formatted with AppConfig.DateFormat and placed in quotes, and BETWEEN
        ' includes both end dates.
        mysQl = "SELECT *
                                FROM solnevo_betaV3.ListOrder_History_Change_Hidden('dellevery') as con where con.Date between '" + Format(DateTimePicker2.Value, AppConfig.DateFormat) + "' and '" + Format(DateTimePicker1.Value, AppConfig.DateFormat) + "'"

        clsNewSearch.FillDataSet(mysQl, dsResult)

        Dim dts As New ReportDataSet
        For row As Integer = 0 To dsResult.Tables(0).Rows.Count - 1
            dts.Tables("StockOut_Data").Rows.Add()
            ' Values are copied by column index, so column c of the query result must line up with
            ' column c of StockOut_Data. Rows line up because each new table starts empty.
            For c As Integer = 0 To dsResult.Tables(0).Columns.Count - 1
                dts.Tables("StockOut_Data").Rows(row)(c) = dsResult.Tables(0).Rows(row)(c)
            Next
        Next
        pgc.DataSource = dts
    End Sub
    Private Sub btn_search_Click(sender As Object, e As EventArgs)
        LoadReportData()
    End Sub
    Private Sub close_form_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btn_excel_dung_so_Click(sender As Object, e As EventArgs)
        Dim saveFile As New SaveFileDialog
        Try
            saveFile.Filter = "Excel 2007 (*.xlsx)|*.xlsx"
            If saveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Create printing system & link.
                Dim ps As New DevExpress.XtraPrinting.PrintingSystemBase()
                Dim comLink As New DevExpress.XtraPrintingLinks.CompositeLinkBase()

                ' Assign a link to the printing system.
                comLink.PrintingSystemBase = ps

                Dim link As New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase()
                link.Component = pgc

                ' Add this link to the CompositeLinkBase.Links collection.
                comLink.Links.Add(link)

                Dim xlsxOptions As DevExpress.XtraPrinting.XlsxExportOptions = New DevExpress.XtraPrinting.XlsxExportOptions()
                ' SingleFilePageByPage puts every page of the composite document into one xlsx
                ' file.
                xlsxOptions.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage

                ' Call the CreatePageForEachLink method to create pages for all links.
                comLink.CreatePageForEachLink()

                ' Call the ExportToXlsx method to export the generated document.
                comLink.ExportToXlsx(saveFile.FileName, xlsxOptions)

            End If
        Finally
            ' Runs whether the export succeeds or throws, so the dialog is always released.
            If Not saveFile Is Nothing Then saveFile.Dispose()

        End Try
    End Sub

    Private Sub btn_search_month_Click(sender As Object, e As EventArgs)
        ' When the grid reports that printing is unavailable, a message is shown and nothing is
        ' printed.
        If pgc.IsPrintingAvailable = False Then
            MessageBox.Show("Bạn cần cài đặt máy in trong máy tính của bạn ⇒ Tính năng này không khả dụng!", "Thông báo")
            Return
        End If
        pgc.Print()
    End Sub
End Class
