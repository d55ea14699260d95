' Lists the rows returned by the spc_TRPRDTIN_Get stored procedure in a grid, filled when the form
' loads and again after each export. Exporting sends one semicolon-separated command per grid row
' through ExcuteNonQueryMaster, with a wait form shown during the loop.
Imports DevExpress.XtraSplashScreen

Public Class RptPrintingSale_History
    Dim m_dstMain As DataSet = New DataSet
    Dim m_xls As DataAccess3 = New DataAccess3
    Dim m_strSQL As String
    Dim m_intDepLevel As Integer = 0
    Dim m_dstUltilities As DataSet = New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub LoadData()
        m_dstMain.Clear()
        m_strSQL = "spc_TRPRDTIN_Get"
        m_xls.GetDataSet(m_strSQL, m_dstMain)
        _dataGrid.DataSource = m_dstMain.Tables(0)
        ' Auto-width is turned off first, so BestFitColumns sizes each column to its content
        ' rather than to the grid's width.
        grvw_main.OptionsView.ColumnAutoWidth = False
        grvw_main.BestFitColumns()
        grvw_main.FocusedRowHandle = 0
    End Sub

    Public Sub OnRefreshRequested()
        LoadData()
    End Sub

    Private Sub Each_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        OnRefreshRequested()
    End Sub


    Private Sub cmdPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _exportButton.Click
        If MessageBox.Show("Bạn có muốn xuất kết quả ra file Excel không?", "Thông Báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' Filters are cleared so that DataRowCount covers every loaded row, not just the
                ' visible ones.
                grvw_main.ClearColumnsFilter()
                SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
                For lIntCountRow = 0 To grvw_main.DataRowCount - 1
                    ' Val gives 0 for an empty or non-numeric Order; e.g. TransID 15 with Order
                    ' "3" gives "TRPRDTIN;15;3".
                    m_strSQL = "TRPRDTIN;" & grvw_main.GetRowCellValue(lIntCountRow, "TransID") & ";" & Val(grvw_main.GetRowCellValue(lIntCountRow, "Order"))
                    m_xls.ExcuteNonQueryMaster(m_strSQL)
                Next

                SplashScreenManager.CloseForm()
                MessageBox.Show("Export hoàn thành. Kiểm tra file ở Desktop nhé.", "Thông Báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadData()
            Catch ex As Exception
                ' Closed here too, so a failure does not leave the wait form open.
                SplashScreenManager.CloseForm()
                MessageBox.Show(ex.Message.ToString, "Xin Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub


    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _closeButton.Click
        If MessageBox.Show("Bạn có muốn thoát khỏi chương trình không?", "Thông Báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

End Class
