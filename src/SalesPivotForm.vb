' Loads sales figures for a chosen date range into a pivot grid, then lets the user print it or
' export it to Excel. Loading runs when the form opens and when btnShow is clicked, starting from
' the period dates in AppSettings. The result is copied into a typed dataset, which becomes the
' grid's data source.
Imports DevExpress.XtraPrinting

Public Class SalesPivotForm
    Dim ds As New DataSet
    Dim clsTable As New DataAccess3
    Dim strSql As String

    Private Sub rptDoanhSo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpBC_TuNgay.Value = AppSettings.PeriodStartDate
        dtpBC_DenNgay.Value = AppSettings.PeriodEndDate

        Call RefreshPivotData()
    End Sub

    Public Sub RefreshPivotData()
        ' Clearing first stops rows from an earlier load mixing with the new result.
        ds.Clear()

        ' The request is the procedure name and the two dates joined by commas, each date
        ' formatted with AppSettings.SqlDateFormat.
        strSql = "SP_DOANHSO" & "," & Format(dtpBC_TuNgay.Value, AppSettings.SqlDateFormat) & _
                                 "," & Format(dtpBC_DenNgay.Value, AppSettings.SqlDateFormat)
        clsTable.LoadDs(strSql, ds)

        Dim clone As TypedDataSet = New TypedDataSet()
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            clone.Tables("DoanhSo").Rows.Add()
            For j As Integer = 0 To ds.Tables(0).Columns.Count - 1
                ' Values are copied by column position, so the returned table must list its
                ' columns in DoanhSo's order and have no more of them. Row i exists because the
                ' clone starts empty and each Add appends at index i.
                clone.Tables("DoanhSo").Rows(i)(j) = ds.Tables(0).Rows(i)(j)
            Next
        Next
        PivotGridControl1.DataSource = clone
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Call RefreshPivotData()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim file As SaveFileDialog = New SaveFileDialog()
        Try
            file.Filter = "Excel files|*.xlsx"
            If file.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim printSystem = New PrintingSystemBase()
                Dim link = New DevExpress.XtraPrintingLinks.CompositeLinkBase()
                link.PrintingSystemBase = printSystem
                Dim plink = New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase()
                plink.Component = PivotGridControl1
                link.Links.Add(plink)
                Dim options = New XlsxExportOptions()
                options.ExportMode = XlsxExportMode.SingleFilePageByPage
                ' Pages are built from the links before the file is written.
                link.CreatePageForEachLink()
                link.ExportToXlsx(file.FileName, options)
                link.Dispose()
                printSystem.Dispose()
            End If
        Finally

            If file IsNot Nothing Then
                file.Dispose()
            End If
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If PivotGridControl1.IsPrintingAvailable Then
            PivotGridControl1.Print()
        Else
            MessageBox.Show("Report không tồn tại", "Notice")
        End If
    End Sub

End Class
