''' <summary>
''' Lists a carrier's orders that still have a remaining payment, lets the user enter a received
''' amount per order, and records that payment against a carrier payment header. On load, the header
''' id and available amount are copied from CarrierPaymentForm into LimitLabel and AvailableLabel.
''' RefreshPageRows then fills PageGrid and BindSummaryView binds the summary grid. Editing Received
''' recomputes SelectedTotalLabel, which PayButton checks against AvailableLabel before writing the
''' header, detail and order updates. Amounts travel between methods as label text and are read back
''' with Val, and every method reuses the shared Query string and Db object.
''' </summary>
Public Class PageEditorForm
    ''' <summary>
    ''' PageData and HistoryData are reused and cleared before each fill; Query is overwritten by
    ''' every method before use, so it only ever holds the last statement built.
    ''' </summary>
    Dim PageData As New DataSet, HistoryData As New DataSet, Query As String, Db As New DataAccess3

    ''' <summary>
    ''' Nothing or DBNull becomes an empty string; any other value is converted to text with each
    ''' single quote doubled, so O'Neil becomes O''Neil inside a quoted literal.
    ''' </summary>
    Private Shared Function SqlValue(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function

    Public Sub RefreshPageRows()
        PageData.Clear()
        PageGrid.Rows.Clear()
        ' Query is only rebuilt when FormMode is empty; otherwise the fill runs whatever statement
        ' Query last held. The filter keeps orders with a positive remaining amount for the branch
        ' and the carrier chosen in CarrierLookup.
        If AppSettings.FormMode = "" Then Query = "Select * FROM tb_o_h WHERE o_payment_rem > 0 and reff_no = " & AppSettings.BranchId & " and m_cus_id = '" & SqlValue(My.Forms.CarrierPaymentForm.CarrierLookup.EditValue) & "' order by id_header_order asc"
        Db.FillDataSet(Query, PageData)
        ' Grid rows are added in table order, so index i addresses the same order in both;
        ' Received starts at 0, so nothing is paid until the user edits it.
        For i As Integer = 0 To PageData.Tables(0).Rows.Count - 1
            PageGrid.Rows.Add()
            PageGrid.Rows(i).Cells("id_header").Value = PageData.Tables(0).Rows(i).Item("id_header")
            PageGrid.Rows(i).Cells("o_date").Value = PageData.Tables(0).Rows(i).Item("o_date")
            PageGrid.Rows(i).Cells("route").Value = PageData.Tables(0).Rows(i).Item("route")
            PageGrid.Rows(i).Cells("tr_total").Value = PageData.Tables(0).Rows(i).Item("tr_total")
            PageGrid.Rows(i).Cells("tax").Value = PageData.Tables(0).Rows(i).Item("tax")
            PageGrid.Rows(i).Cells("payment").Value = PageData.Tables(0).Rows(i).Item("payment")
            PageGrid.Rows(i).Cells("o_payment_rem").Value = PageData.Tables(0).Rows(i).Item("o_payment_rem")
            PageGrid.Rows(i).Cells("Received").Value = 0
        Next
        RowCountLabel.Text = PageGrid.Rows.Count & " Rows"
        TotalLabel.Text = ""
        ' TotalLabel is cleared first so Val reads 0 on the first pass; remaining amounts of 150
        ' and 250 give 400.
        For i As Integer = 0 To PageGrid.Rows.Count - 1
            TotalLabel.Text = Val(TotalLabel.Text) + Val(PageGrid.Rows(i).Cells("o_payment_rem").Value)
        Next
        BindSummaryView()
    End Sub
    ''' <summary>
    ''' A fresh DataSet is built on each call; every column is made read-only except Chooes, the
    ''' tick box read by PayButton and MarkZeroQuantityRows.
    ''' </summary>
    Public Sub BindSummaryView()
        Dim summaryData As New DataSet
        Query = "Select * FROM v_carrier_payment WHERE reff_no = " & AppSettings.BranchId & " and m_cus_id = '" & SqlValue(My.Forms.CarrierPaymentForm.CarrierLookup.EditValue) & "' order by id_header asc"
        Db.FillDataSet(Query, summaryData)
        DevGrid.DataSource = summaryData.Tables(0).DefaultView
        DevGridView.OptionsView.ColumnAutoWidth = False
        DevGridView.BestFitColumns()
        DevGridView.Columns("id_header").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        DevGridView.Columns("o_date").SummaryItem.DisplayFormat = "{0:n2}"
        For i As Integer = 0 To DevGridView.Columns.Count - 1
            DevGridView.Columns(i).OptionsColumn.AllowEdit = False
        Next
        DevGridView.Columns("Chooes").OptionsColumn.AllowEdit = True
        AppSettings.ApplyGridStyle(DevGridView, "Click dua kali pada lembaran untuk menambah baris. Klik dan geser pada lembaran untuk membandingkan harga")
    End Sub
    ''' <summary>
    ''' Val of LimitLabel is passed to the procedure, so non-numeric text sends 0. The tax, payment
    ''' and o_payment_rem results land in spend_car, carrier_fee and payment_carrier, which
    ''' DetailGrid_KeyDown later reads back as delete keys.
    ''' </summary>
    Private Sub LoadDetailButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadDetailButton.Click
        HistoryData.Clear()
        DetailGrid.Rows.Clear()
        Query = "get_carrier_history_payment '" & Val(LimitLabel.Text) & "'"
        Db.FillDataSet(Query, HistoryData)
        For i As Integer = 0 To HistoryData.Tables(0).Rows.Count - 1
            DetailGrid.Rows.Add()
            DetailGrid.Rows(i).Cells("id_payment").Value = HistoryData.Tables(0).Rows(i).Item("id_payment")
            DetailGrid.Rows(i).Cells("id_header").Value = HistoryData.Tables(0).Rows(i).Item("id_header")
            DetailGrid.Rows(i).Cells("payment_dt").Value = HistoryData.Tables(0).Rows(i).Item("payment_dt")
            DetailGrid.Rows(i).Cells("m_out_id").Value = HistoryData.Tables(0).Rows(i).Item("m_out_id")
            DetailGrid.Rows(i).Cells("date_out").Value = HistoryData.Tables(0).Rows(i).Item("date_out")
            DetailGrid.Rows(i).Cells("tot_order").Value = HistoryData.Tables(0).Rows(i).Item("tot_order")
            DetailGrid.Rows(i).Cells("spend_car").Value = HistoryData.Tables(0).Rows(i).Item("tax")
            DetailGrid.Rows(i).Cells("carrier_fee").Value = HistoryData.Tables(0).Rows(i).Item("payment")
            DetailGrid.Rows(i).Cells("payment_carrier").Value = HistoryData.Tables(0).Rows(i).Item("o_payment_rem")
            DetailGrid.Rows(i).Cells("avail").Value = HistoryData.Tables(0).Rows(i).Item("avail")
        Next
    End Sub
    ''' <summary>
    ''' The labels are only filled when FormMode is empty; Val keeps the leading number, so "12abc"
    ''' becomes 12.
    ''' </summary>
    Private Sub PageEditorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AppSettings.FormMode = "" Then
            LimitLabel.Text = Val(My.Forms.CarrierPaymentForm.HeaderIdText.Text)
            AvailableLabel.Text = Val(My.Forms.CarrierPaymentForm.AvailableText.Text)
        End If
        RefreshPageRows()
    End Sub
    ''' <summary>
    ''' An over-limit entry is replaced with text that Val reads as 0, so that row drops out of the
    ''' selected total computed below.
    ''' </summary>
    Private Sub PageGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PageGrid.CellEndEdit
        If Val(PageGrid.CurrentRow().Cells("Received").Value) > Val(PageGrid.CurrentRow().Cells("o_payment_rem").Value) Then
            MsgBox("Cannot exceed payment that already available payment", MsgBoxStyle.Information)
            PageGrid.CurrentRow().Cells("Received").Value = "Amount Invalid"
        End If
        SelectedTotalLabel.Text = ""
        For i As Integer = 0 To PageGrid.Rows.Count - 1
            SelectedTotalLabel.Text = Val(SelectedTotalLabel.Text) + Val(PageGrid.Rows(i).Cells("Received").Value)
        Next
    End Sub
    ''' <summary>
    ''' The selected total must not exceed the available amount; with 300 selected and 250
    ''' available, the method stops before writing anything.
    ''' </summary>
    Private Sub PayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayButton.Click
        If Val(SelectedTotalLabel.Text) > Val(AvailableLabel.Text) Then
            MsgBox("Payment greater than amount available", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The whole selected total is added to both header amounts, with NULL treated as 0.
        Query = "UPDATE tb_t_carrier SET amt_hpp = isnull(amt_hpp,0) + " & Val(SelectedTotalLabel.Text) & ", amt_pay = isnull(amt_pay,0) + " & Val(SelectedTotalLabel.Text) & " WHERE id_header_carrier = " & Val(LimitLabel.Text)
        Db.ExecuteSql(Query)
        ' Only rows with a positive Received get a detail insert and an order update; rows at 0 or
        ' holding text are skipped.
        For i As Integer = 0 To PageGrid.Rows.Count - 1
            If Val(PageGrid.Rows(i).Cells("Received").Value) > 0 Then
                Query = "INSERT INTO tb_t_carrier_detail" & _
                       "(id_header_carrier,id_o_h,payment_carrier,hostname,da,rc_id)" & _
                       "VALUES('" & Val(LimitLabel.Text) & "','" & Val(PageGrid.Rows(i).Cells("id_header").Value) & "','" & Val(PageGrid.Rows(i).Cells("Received").Value) & "','" & My.Computer.Name & "','" & Format(AppSettings.ServerNow(), "yyyy/MM/dd HH:mm:ss") & "','" & AppSettings.UserId & "') "
                Db.ExecuteSql(Query)
                ' Each paid order gets flag_pay_out 3, and its received amount is added to amt_hpp
                ' and amt_pay.
                Query = "UPDATE tb_t_d_order SET flag_pay_out = 3, amt_hpp = isnull(amt_hpp,0) + " & Val(PageGrid.Rows(i).Cells("Received").Value) & ", amt_pay = isnull(amt_pay,0) + " & Val(PageGrid.Rows(i).Cells("Received").Value) & " WHERE id_o_h = " & Val(PageGrid.Rows(i).Cells("id_header").Value)
                Db.ExecuteSql(Query)
            End If
        Next
        ' Each ticked summary row runs the stored procedure with its id_d_order.
        For i As Integer = 0 To DevGridView.RowCount - 1
            If DevGridView.GetRowCellValue(i, "Chooes") = True Then
                Query = "exec update_avail_d_order_car_pay " & Val(DevGridView.GetRowCellValue(i, "id_d_order"))
                Db.ExecuteSql(Query)
            End If
        Next
        MsgBox("Payment out has successfuly save", MsgBoxStyle.Information)
        ' The form closes before the autoprint check runs. FormMode is then reset to empty, so the
        ' next load takes the branch that fills the labels.
        Close()
        'Autoprint To Purchasing And Finance For Pay Trucking
        If AppSettings.FormMode = "autoprint" Then
            My.Forms.CarrierPaymentForm.PrintPayment()
        End If
        AppSettings.FormMode = ""
    End Sub
    ''' <summary>
    ''' After confirmation, the detail row matching all four keys of the current row is deleted,
    ''' then the header row for its id_header, then the grid row. PageGrid is reloaded so orders
    ''' reflect the change.
    ''' </summary>
    Private Sub DetailGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailGrid.KeyDown
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Do you want to delete selected data?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Query = "DELETE FROM tb_t_carrier_detail " & _
                "WHERE id_payment='" & SqlValue(DetailGrid.CurrentRow().Cells("id_payment").Value) & "' and m_tr_carrier_id='" & SqlValue(DetailGrid.CurrentRow().Cells("m_out_id").Value) & "' and " & _
                "id_header_carrier='" & SqlValue(DetailGrid.CurrentRow().Cells("id_header").Value) & "'" & _
                " and payment_carrier='" & SqlValue(DetailGrid.CurrentRow().Cells("payment_carrier").Value) & "'"
                Db.ExecuteSql(Query)
                Query = "DELETE FROM tb_t_carrier " & _
                "WHERE id_header_carrier='" & SqlValue(DetailGrid.CurrentRow().Cells("id_header").Value) & "'"
                Db.ExecuteSql(Query)
                DetailGrid.Rows.RemoveAt(DetailGrid.CurrentRow.Index)
                RefreshPageRows()
                MsgBox("Delete selected row successfully", MsgBoxStyle.Information)
            End If
        End If
    End Sub
    Private Sub DevGridMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DevGridMenuItem.Click
        ' Prints the summary grid under a fixed title.
        AppSettings.PrintGrid(DevGridView, "Carriar Payment Form", Me)
    End Sub
    Private Sub DevGridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DevGridView.CellValueChanged
        ' Only non-negative row handles, which are data rows, trigger the check.
        If DevGridView.FocusedRowHandle >= 0 Then MarkZeroQuantityRows()
    End Sub
    ''' <summary>
    ''' A ticked summary row is unticked when a PageGrid row with the same id_header has a Received
    ''' of 0. Setting the value raises CellValueChanged again, which then exits early because Chooes
    ''' is false. If no PageGrid row matches, the tick stays.
    ''' </summary>
    Public Sub MarkZeroQuantityRows()
        If Not (DevGridView.GetFocusedRowCellValue("Chooes") = True) Then Exit Sub
        For i As Integer = 0 To PageGrid.RowCount - 1
            If DevGridView.GetFocusedRowCellValue("id_header") = PageGrid.Rows(i).Cells("id_header").Value And Val(PageGrid.Rows(i).Cells("Received").Value) = 0 Then
                DevGridView.SetRowCellValue(DevGridView.FocusedRowHandle, "Chooes", False)
            End If
        Next
    End Sub

End Class
