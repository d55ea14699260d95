''' <summary>
''' Loads every row of the daruiden table and shows it in a pivot grid, with print and Excel export
''' of that grid. Each load empties sourceData, refills it through DataAccess3, copies it cell by
''' cell into a fresh TypedDataSet, and binds that to PivotGrid. Form load sets the date pickers
''' from AppSettings, loads the data, then hides grand totals. The refresh button repeats the load.
''' </summary>
Public Class ReportForm9
    Private sourceData As New DataSet
    Private dataAccess As New DataAccess3
    Private sqlString As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub LoadPivotData()
        ' DataSet.Clear removes the rows of all tables, so each load starts from an empty set.
        sourceData.Clear()
        sqlString = "select * from daruiden"
        dataAccess.FillDataSet(sqlString, sourceData)
        Dim test As TypedDataSet = New TypedDataSet
        For t = 0 To sourceData.Tables(0).Rows.Count - 1
            ' The new row lands at index t only because test starts empty each load.
            test.Tables("daruiden").Rows.Add()
            For i = 0 To sourceData.Tables(0).Columns.Count - 1
                ' Cells are copied by position, so the query's column order must match the typed
                ' table's columns.
                test.Tables("daruiden").Rows(t).Item(i) = sourceData.Tables(0).Rows(t).Item(i)
            Next
        Next
        PivotGrid.DataSource = test
    End Sub

    Private Sub ReportForm9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FromDatePicker.Value = AppSettings.PeriodStartDate
        Me.ToDatePicker.Value = AppSettings.PeriodEndDate
        Me.LoadPivotData()
        PivotGrid.OptionsView.ShowColumnGrandTotals = False
        PivotGrid.OptionsView.ShowRowGrandTotals = False
    End Sub

    Private Sub RefreshButton_Click(sender As Object, e As EventArgs)
        Me.LoadPivotData()
    End Sub

    Private Sub PrintButton_Click(sender As Object, e As EventArgs)
        If Not PivotGrid.IsPrintingAvailable Then
            MessageBox.Show("The DevExpress.XtraPrinting Library is not found", "Error")
            Return
        End If
        PivotGrid.Print()
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs)
        Dim saveFileDialog1 As New SaveFileDialog()
        Try

            saveFileDialog1.Filter = "Excel Files|*.xlsx"
            If saveFileDialog1.ShowDialog() <> DialogResult.OK Then
                Return
            End If

            ' The grid is wrapped in a composite link on its own printing system, so it can be
            ' exported as printed pages.
            Dim ps As New DevExpress.XtraPrinting.PrintingSystemBase()

            Dim compositeLink As New DevExpress.XtraPrintingLinks.CompositeLinkBase()
            compositeLink.PrintingSystemBase = ps

            Dim plink As New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase()
            plink.Component = PivotGrid
            compositeLink.Links.Add(plink)

            Dim options As New DevExpress.XtraPrinting.XlsxExportOptions()
            options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
            compositeLink.CreatePageForEachLink()
            compositeLink.ExportToXlsx(saveFileDialog1.FileName, options)
            compositeLink.Dispose()
            ps.Dispose()

        Finally
            ' The dialog is disposed here even when the user cancels and the method returns early.
            If saveFileDialog1 IsNot Nothing Then
                saveFileDialog1.Dispose()
            End If
        End Try

    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class
