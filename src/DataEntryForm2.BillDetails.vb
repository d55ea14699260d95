' Keeps the money columns of the bill-detail grid in step with each other and handles the detail
' grid's commands. MarkCellChanged raises a flag, and OnCellValueChanged acts on it: it fills the
' dependent columns, calls RecalculateRow, then runs the summary and Recalc routines. A _mode of
' -1 switches this recalculation off. The customer and supplier buttons open a dialog form, then
' reload the lookup and select the highest ID. The remove and open commands first refuse any
' detail row that a GoodsReceipt row references, then work on the database, the grid and the form
' in order.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class DataEntryForm2

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the handlers here for scalar counts, MAX lookups and deletes.
    ''' </summary>
    Dim _db As New DataAccess3
    ''' <summary>
    ''' -1 turns off both recalculation handlers; 0 is the only value under which detail rows are
    ''' deleted or opened.
    ''' </summary>
    Dim _mode As Integer
    Dim _searchExpression As String
    ''' <summary>
    ''' Set by MarkCellChanged and cleared at the end of OnCellValueChanged, so the chain of
    ''' recalculations runs only after an edit has been flagged.
    ''' </summary>
    Dim _cellChanged As Boolean

    Friend SummaryGridView As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' Derives Amount, SumTotal and the three payment columns of one detail row from its rate,
    ''' quantity, weight and charge columns, and also resets IsPODReceived to 0.
    ''' </summary>
    Public Sub RecalculateRow(ByVal sRow As System.Data.DataRow)
        ' Example: ChargeMode "Kgs" with Rate 12 and ActualWt 50 gives Amount 600 in AmountFormat;
        ' "Pkg" uses Qty instead. Any other ChargeMode leaves Amount as it was.
        Select Case sRow("ChargeMode")
            Case "Kgs"
                sRow("Amount") = Format(Val(sRow("Rate")) * Val(sRow("ActualWt")), AppSettings.AmountFormat)
            Case "Pkg"
                sRow("Amount") = Format(Val(sRow("Qty")) * Val(sRow("Rate")), AppSettings.AmountFormat)
            Case "LS"
                ' Lump sum: Amount is just the Rate.
                sRow("Amount") = Format(1 * Val(sRow("Rate")), AppSettings.AmountFormat)
        End Select
        sRow("SumAmount") = sRow("Amount")
        ' SumTotal adds every charge column to Amount. For example, Amount 600, Hamali 20 and
        ' ArFreight 400 with the rest 0 give 1020. GoodsReceiver receives the same total.
        sRow("SumTotal") = Val(sRow("Amount")) + Val(sRow("DD")) + Val(sRow("OtherCharges")) + Val(sRow("Hamali")) + Val(sRow("ArFreight")) + Val(sRow("ArHamali")) + Val(sRow("GoodsValue"))
        sRow("IsPODReceived") = 0
        sRow("GoodsReceiver") = sRow("SumTotal")
        ' The FreightPaidBy mode puts SumTotal into exactly one of the three payment columns and
        ' zeroes the other two. An unmatched mode leaves all three unchanged.
        Select Case sRow("FreightPaidBy")
            Case "To Pay"
                sRow("PaidCash") = 0
                sRow("PaidBillCash") = sRow("SumTotal")
                sRow("PaidBill") = 0
            Case "Cash"
                sRow("PaidCash") = sRow("SumTotal")
                sRow("PaidBillCash") = 0
                sRow("PaidBill") = 0
            Case "To Bill"
                sRow("PaidCash") = 0
                sRow("PaidBillCash") = 0
                sRow("PaidBill") = sRow("SumTotal")
        End Select
        ' After AcceptChanges the row's RowState is Unchanged, so these computed values no longer
        ' count as pending edits to the DataTable.
        sRow.AcceptChanges()
        sRow.EndEdit()
    End Sub

    Private Sub OnCellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        ' Leaves the flag untouched when it exits here, and also at the negative row handle check
        ' below, because the reset at the end is then skipped.
        If _mode = -1 OrElse Not _cellChanged Then Exit Sub
        Try
            If DetailsGridView.FocusedRowHandle < 0 Then Exit Sub
            Dim sRow As System.Data.DataRow
            Dim sCol As String
            sRow = DetailsGridView.GetDataRow(DetailsGridView.FocusedRowHandle)
            sCol = e.Column.FieldName
            Select Case sCol
                Case "Hamali"
                    ' Editing Hamali recomputes ArFreight from Rate times ChargedWt (Rate 10,
                    ' ChargedWt 40 gives 400), and copies HamaliRate into both arrival hamali
                    ' columns.
                    sRow("ArFreight") = Format(Val(sRow("Rate")) * Val(sRow("ChargedWt")), AppSettings.AmountFormat)
                    sRow("ArHamali") = Format(Val(sRow("HamaliRate")), AppSettings.AmountFormat)
                    sRow("SumArHamali") = Format(Val(sRow("HamaliRate")), AppSettings.AmountFormat)

                Case "ArFreight"
                    sRow("ArHamali") = Format(Val(sRow("HamaliRate")), AppSettings.AmountFormat)
                    sRow("SumArHamali") = Format(Val(sRow("HamaliRate")), AppSettings.AmountFormat)

            End Select
            sRow.AcceptChanges()
            sRow.EndEdit()
            ' Runs after the column-specific values are set, so that SumTotal includes the new
            ' ArFreight and ArHamali. The later routines then work from the updated row.
            RecalculateRow(sRow)
            RefreshSummary()
            RecalcByPieces()
            RecalcByDiscountPercent()
            RecalcByFeeAndDiscount()
            RecalcByTaxRate()
            RecalcByFeePercent()
            RecalcByTaxAndDiscount()
            RecalcFromDeduction()
            RecalcFromShipping()
        Catch Ex As Exception
        End Try
        ' Any exception from the recalculation chain is caught silently, and the flag is still
        ' cleared so the next edit starts fresh.
        _cellChanged = False
    End Sub

    Private Sub ConfirmFormClose(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Checks for duplicates only when the amount box holds a positive number. It only shows a
        ' message; the CancelEventArgs is left as it is.
        If Val(AmountTextBox.Text) > 0 Then
            If IsDuplicate() Then MsgBox("You have to Return the Voucher to the Godown , Beacuse Some LRs Alreday Received" & " Please Return them First", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub MarkCellChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        _cellChanged = True
    End Sub

    Private Sub OnFocusedColumnChanged(ByVal sender As Object, ByVal e As FocusedColumnChangedEventArgs)
        ' Recomputes the focused row whenever the user moves to another column, so values stay
        ' current even without a flagged cell change.
        If _mode <> -1 AndAlso DetailsGridView.FocusedRowHandle >= 0 Then RecalculateRow(DetailsGridView.GetDataRow(DetailsGridView.FocusedRowHandle))
    End Sub

    Private Sub OnCustomerButtonPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only the editor's second button (index 1) opens the customer form.
        If e.Button.Index = 1 Then
            My.Forms.LabelSetB.Close()
            AppSettings.IsCopy = True
            AppSettings.GoToId = "Customer"
            My.Forms.LabelSetB.SearchTextBox.Text = _searchExpression
            ' Modal; the lookup below is refilled only after the dialog closes, so it includes any
            ' customer added there.
            My.Forms.LabelSetB.ShowDialog()
            My.Forms.LabelSetB.NameTextBox.Focus()
            FillCustomerLookUp(CustomerLookUp, "Customers", "CustomerName")
            ' Selects the customer with the largest CustomerID for the current company, as the
            ' query's only ordering rule.
            _sqlText = "SELECT MAX(CustomerID) FROM Customers WHERE CompanyID = " & CStr(AppSettings.CurrentId)
            CustomerLookUp.EditValue = _db.ExecuteScalar(_sqlText)
        End If
    End Sub

    Private Sub OnProductButtonPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetD.Close()
            AppSettings.IsCopy = True
            AppSettings.GoToId = "Supplier"
            ' Seeds the supplier form's search box with _groupExpression, in the same way the
            ' customer handler uses _searchExpression.
            My.Forms.LabelSetD.SearchTextBox.Text = _groupExpression
            My.Forms.LabelSetD.ShowDialog()
            My.Forms.LabelSetD.NameTextBox.Focus()
            FillSupplierLookUp(SupplierLookUp, "SELECT SupplierID, SupplierName FROM Suppliers WHERE CompanyID = " & CStr(AppSettings.CurrentId) & " ORDER BY SupplierName", "SupplierName")
            _sqlText = "SELECT MAX(SupplierID) FROM Suppliers WHERE CompanyID = " & CStr(AppSettings.CurrentId)
            SupplierLookUp.EditValue = _db.ExecuteScalar(_sqlText)
        End If
    End Sub

    Private Sub OnInsertClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any GoodsReceipt row that references this detail's ID blocks the removal.
        _sqlText = "SELECT COUNT(*) FROM GoodsReceipt WHERE BillDetailID = " & CStr(Val(DetailsGridView.GetFocusedRowCellValue("ID")))
        If _db.ExecuteScalar(_sqlText) > 0 Then
            MsgBox("Some Items Receive Goods", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Removes the focused detail from the database and the grid, then saves the record, resets
        ' the form and reruns the default search, in that order.
        If _mode = 0 Then
            _sqlText = "DELETE FROM BillDetails WHERE ID = " & CStr(Val(DetailsGridView.GetFocusedRowCellValue("ID")))
            _db.ExecuteQuery(_sqlText)
            DetailsGridView.DeleteRow(DetailsGridView.FocusedRowHandle)
            RefreshSummary()
            SaveRecord()
            ResetForm()
            RunSearch(AppSettings.DefaultFilter, 0)
        End If
    End Sub

    Private Sub OnInsertWithCodesClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _sqlText = "SELECT COUNT(*) FROM GoodsReceipt WHERE BillDetailID = " & CStr(Val(DetailsGridView.GetFocusedRowCellValue("ID")))
        If _db.ExecuteScalar(_sqlText) > 0 Then
            MsgBox("Some Items Receive Goods", MsgBoxStyle.Information)
            Exit Sub
        End If
        If _mode = 0 Then
            _sqlText = "DELETE FROM BillDetails WHERE ID = " & CStr(Val(DetailsGridView.GetFocusedRowCellValue("ID")))
            _db.ExecuteQuery(_sqlText)
            ' Both deletes read the ID from the focused row, so they must run before DeleteRow
            ' removes it from the grid.
            _sqlText = "DELETE FROM BillDetailCodes WHERE BillDetailID = " & CStr(Val(DetailsGridView.GetFocusedRowCellValue("ID")))
            _db.ExecuteQuery(_sqlText)
            DetailsGridView.DeleteRow(DetailsGridView.FocusedRowHandle)
            RefreshSummary()
            SaveRecord()
            ResetForm()
            RunSearch(AppSettings.DefaultFilter, 0)
        End If
    End Sub

    Private Sub OnPrintSummaryClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppSettings.PrintGrid(SummaryGridView, "Bill Summary", Me)
    End Sub

    Private Sub OnPrintDetailClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppSettings.PrintGrid(DetailsGridView, "Bill Details", Me)
    End Sub

    Private Sub OnOpenDetailClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _sqlText = "SELECT COUNT(*) FROM GoodsReceipt WHERE BillDetailID = " & CStr(Val(DetailsGridView.GetFocusedRowCellValue("ID")))
        If _db.ExecuteScalar(_sqlText) > 0 Then
            MsgBox("Goods have already been received for this item", MsgBoxStyle.Information)
            Exit Sub
        End If
        If _mode = 0 Then
            ' Tells the detail form which table it is opened for before showing it modally.
            AppSettings.SelectedKey = "BillDetails"
            My.Forms.RecordDetail.ShowDialog()
        End If
    End Sub

    Private Sub OnExportXlsxClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'send grid to excel
        Dim saveDialog As SaveFileDialog = New SaveFileDialog()
        Try
            saveDialog.Filter = "Excel document (.xlsx)|*.xlsx"
            If saveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Wraps DetailGrid in a composite link inside its own printing system, so it can
                ' be exported to xlsx without using the form's print preview.
                Dim printingSystem As DevExpress.XtraPrinting.PrintingSystemBase = New DevExpress.XtraPrinting.PrintingSystemBase()
                Dim compositeLink As DevExpress.XtraPrintingLinks.CompositeLinkBase = New DevExpress.XtraPrintingLinks.CompositeLinkBase()
                compositeLink.PrintingSystemBase = printingSystem
                Dim Link1 As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase = New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase()
                Link1.Component = DetailGrid
                compositeLink.Links.Add(Link1)
                Dim xlsxExportOptions As DevExpress.XtraPrinting.XlsxExportOptions = New DevExpress.XtraPrinting.XlsxExportOptions()
                ' SingleFilePageByPage writes the pages into a single workbook file.
                xlsxExportOptions.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
                compositeLink.CreatePageForEachLink()
                compositeLink.ExportToXlsx(saveDialog.FileName, xlsxExportOptions)
                compositeLink.Dispose()
                printingSystem.Dispose()
                MsgBox("Excel was Sent Sucessfullay", MsgBoxStyle.Information)
            End If
        Finally
            ' Disposes the save dialog whether or not the export succeeded or threw.
            If saveDialog IsNot Nothing Then
                CType(saveDialog, IDisposable).Dispose()
            End If
        End Try
    End Sub

End Class
