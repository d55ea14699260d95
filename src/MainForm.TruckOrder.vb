' Handles order entry on the main form: hotkeys refill lookup editors from SQL queries and open
' their popups, and validating handlers on the route, category and date lookups write scalar
' database results into the focused row of _itemGridView. Search lookup popups are prepared when
' they open, so that Enter in their search box either closes the popup or offers to create a new
' customer and then rebinds the primary grid. Selection handlers copy columns from a popup's
' focused row into the focused grid row and move focus on with SendKeys. GridCellValueChanged
' recomputes derived columns of the focused DataRow only while _cellEditValueChanged is set and
' _editMode is not -1. It then either totals the grid into text boxes or calls CalculateRow.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Fields"
    ''' <summary>
    ''' Brand of the row focused in a search lookup's view, captured in LoadSearchSelection and
    ''' copied into the grid's "brand" column.
    ''' </summary>
    Private _brandValue As Object
    ''' <summary>
    ''' OrderID of the item grid's focused row, recorded each time PrepareSearchPopup runs.
    ''' </summary>
    Private _focusedRowValue As Object
    ''' <summary>
    ''' Gate for GridCellValueChanged: edits are ignored unless this is True, and the handler clears
    ''' it after its Try block, so each recalculation needs the flag set first.
    ''' </summary>
    Private _cellEditValueChanged As Boolean
    ''' <summary>
    ''' Search lookup whose popup was most recently prepared; HandleSearchEnter closes and refocuses
    ''' this editor, so PrepareSearchPopup must run before Enter is handled.
    ''' </summary>
    Private _searchLookUp As DevExpress.XtraEditors.SearchLookUpEdit
    Friend sluBranch As DevExpress.XtraGrid.Views.Grid.GridView
    Friend lkpBranch As DevExpress.XtraEditors.LookUpEdit
    Friend pnlEditOrder As System.Windows.Forms.Panel
    Friend cboFrom As DevExpress.XtraEditors.LookUpEdit
    Friend cboTo As DevExpress.XtraEditors.LookUpEdit
    Friend cbbbranchpr As DevExpress.XtraEditors.LookUpEdit
#End Region

#Region "Methods"
    ''' <summary>
    ''' F2 on a date lookup checks whether the sender's LicensePlate is registered for its FromDate;
    ''' F5 refills whichever lookup raised the key and opens its popup. Because sender is typed
    ''' Object, FromDate, LicensePlate and LoadKey are resolved late-bound at run time.
    ''' </summary>
    Private Sub HandleHotKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim _nk As Keys = e.KeyCode
        Select Case _nk
            Case Keys.F2
                ' Select Case True runs the first branch whose identity test on sender holds; a
                ' sender matching no branch gets no action.
                Select Case True
                    Case sender Is DateFromLookUp
                        ' A blank FromDate stops the check before any database call, and the
                        ' message names the sender's LoadKey.
                        If Trim(CStr(sender.FromDate)) = "" Then
                            MsgBox("Xe Chưa nhập cho " & sender.LoadKey, MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        ' When CheckTruckNoRegister returns False, the captions are updated, both
                        ' date lookups are refilled and the popup is reopened so another entry can
                        ' be picked; True only shows a message.
                        If Not AppSettings.CheckTruckNoRegister(CStr(sender.LicensePlate), Trim(CStr(sender.FromDate))) Then
                            CboCaptions(CStr(sender.LicensePlate), Trim(CStr(sender.FromDate)))
                            MsgBox(sender.LoadKey & " đã được sử dụng", MsgBoxStyle.Information)
                            FillLookUpEditGrouped(DateFromLookUp, "Not_Used", "Not_Used")
                            FillLookUpEditGrouped(DateToLookUp, "Not_Used", "Wait_Shipment")
                            DateFromLookUp.ShowPopup()
                        Else : MsgBox(sender.LoadKey & " chưa sử dụng", MsgBoxStyle.Information)
                        End If
                    ' Same check as the DateFromLookUp branch, except that this branch reopens
                    ' DateToLookUp's popup.
                    Case sender Is DateToLookUp
                        If Trim(CStr(sender.FromDate)) = "" Then
                            MsgBox("Xe Chưa nhập cho " & sender.LoadKey, MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        If Not AppSettings.CheckTruckNoRegister(CStr(sender.LicensePlate), Trim(CStr(sender.FromDate))) Then
                            CboCaptions(CStr(sender.LicensePlate), Trim(CStr(sender.FromDate)))
                            MsgBox(sender.LoadKey & " đã được sử dụng tại thời điểm ", MsgBoxStyle.Information)
                            FillLookUpEditGrouped(DateFromLookUp, "Not_Used", "Not_Used")
                            FillLookUpEditGrouped(DateToLookUp, "Not_Used", "Wait_Shipment")
                            DateToLookUp.ShowPopup()
                        Else : MsgBox(sender.LoadKey & " chưa sử dụng", MsgBoxStyle.Information)
                        End If
                End Select
            Case Keys.F5
                Select Case True
                    Case sender Is lkpBranch
                        ' The current BranchID is joined into the SQL text, so the list holds only
                        ' that branch's rows, sorted by Name.
                        FillLookUpEdit(lkpBranch, "SELECT * FROM Branch WHERE BranchID = " & CStr(AppSettings.BranchID) & " ORDER BY Name", "Name")
                        lkpBranch.ShowPopup()
                    Case sender Is cboFrom
                        FillLookUpEditWide(cboFrom, "Shipper", "ShipperName")
                        cboFrom.ShowPopup()
                    Case sender Is DateFromLookUp
                        ' F5 fills the grouped lists with different arguments than the F2 refill,
                        ' so the two keys can show different contents.
                        FillLookUpEditGrouped(DateFromLookUp, "Not_Used", "LicensePlate")
                        DateFromLookUp.ShowPopup()
                    Case sender Is DateToLookUp
                        FillLookUpEditGrouped(DateToLookUp, "Not_Yet_Deliver", "Small_And_Medium_Trip")
                        DateToLookUp.ShowPopup()
                    Case sender Is _categoryLookUp
                        ' Category, CustomerBranch and Goods lists are all limited to the current
                        ' BranchID; the first two also require IsEnable = 1.
                        FillLookUpEditConditional(_categoryLookUp, "SELECT * FROM Category WHERE BranchID = " & CStr(AppSettings.BranchID) & " AND IsEnable = 1", "Customer Name")
                        _categoryLookUp.ShowPopup()
                    Case sender Is cbbbranchpr
                        FillLookUpEditConditional(cbbbranchpr, "SELECT * FROM CustomerBranch WHERE BranchID = " & CStr(AppSettings.BranchID) & " AND IsEnable = 1", "Branch")
                        cbbbranchpr.ShowPopup()
                    Case sender Is _groupLookUp
                        FillLookUpEditConditional(_groupLookUp, "SELECT * FROM Goods WHERE BranchID = " & CStr(AppSettings.BranchID) & " ORDER BY GoodsCode", "Goods Code")
                        _groupLookUp.ShowPopup()
                End Select
            ' Keys other than F2 and F5 are ignored.
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Two permission gates run before the row check. A role index of 0 skips the "Order"
    ''' permission test but not the "OrderEdit" right. The edit dialog opens only when exactly one
    ''' row is selected and its OrderID equals Val of AmountLabel's text; for example, OrderID 125
    ''' with the label "125" opens it. With zero or several selected rows nothing happens.
    ''' </summary>
    Private Sub ValidateAndOpenRecord(ByVal sender As Object, ByVal e As EventArgs)
        ' And, not AndAlso, so HasPermission is called even when the role index is 0.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasPermission("Order") Then
            MsgBox("Bạn không có quyền sửa dữ liệu!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.HasRight("OrderEdit") Then
            MsgBox("Bạn không có quyền truy cập chức năng này!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If sluBranch.SelectedRowsCount = 1 Then
            If sluBranch.GetFocusedRowCellValue("OrderID") = Val(AmountLabel.Text) Then
                ' OpenMode is set before ShowDialog so that the edit form can read "Edit" when it
                ' loads.
                AppSettings.OpenMode = "Edit"
                My.Forms.RecordEditForm.ShowDialog()
                Exit Sub
            End If
            MsgBox("Vui lòng chọn đúng dòng cần sửa!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ShowDetailPanel(ByVal sender As Object, ByVal e As EventArgs)
        pnlEditOrder.Visible = True
    End Sub
    Private Sub HideDetailPanel(ByVal sender As Object, ByVal e As EventArgs)
        pnlEditOrder.Visible = False
    End Sub

    ''' <summary>
    ''' Validating handler that never sets e.Cancel, so validation always passes. Depending on
    ''' IDType, it copies a lookup value into _categoryLookUp and takes that editor out of the tab
    ''' order; any other IDType leaves the category untouched.
    ''' </summary>
    Private Sub RefreshLookUpValues(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Select Case AppSettings.IDType
            Case "Customer"
                _categoryLookUp.EditValue = _groupLookUp.EditValue
                _categoryLookUp.TabStop = False
            Case "Deliver"
                _categoryLookUp.EditValue = cbbbranchpr.EditValue
                _categoryLookUp.TabStop = False
        End Select
        ' For every IDType, the date texts come from the rows currently selected in cbbbranchpr
        ' and _groupLookUp.
        DateFromLookUp.Text = CStr(cbbbranchpr.GetColumnValue("FromDate"))
        DateToLookUp.Text = CStr(_groupLookUp.GetColumnValue("ToDate"))
    End Sub

    Private Sub OpenReportScreen(ByVal sender As Object, ByVal e As EventArgs)
        ' ReportName is set before the dialog opens so that the report form knows which report to
        ' build.
        AppSettings.ReportName = "Order"
        My.Forms.ReportForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Validating handler for the route lookup cboFrom. A positive route loads its rates newest
    ''' FromDate first, selects the first, and copies that rate into cboTo. The grid layout is then
    ''' chosen by the route's Type.
    ''' </summary>
    Private Sub RecalculateQuantities(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' EditValue is an Object, so this comparison with 0 is late-bound.
        If cboFrom.EditValue > 0 Then
            FillLookUpEditConditional(RateLookUp, "SELECT * FROM Rate WHERE RouteID = " & CStr(Val(cboFrom.EditValue)) & " ORDER BY FromDate DESC", "Rate")
            ' Index 0 is the latest rate because of the ORDER BY FromDate DESC.
            RateLookUp.ItemIndex = 0
            cboTo.EditValue = RateLookUp.EditValue
            If cboFrom.GetColumnValue("Type") = "Shipment" Then
                AppSettings.ApplyGridLayout(_itemGridView, "ShipmentLayout")
            Else
                AppSettings.ApplyGridLayout(_itemGridView, "DefaultLayout")
            End If
        End If
        ' Runs even when the route is not positive. For Shipment routes, cboTo is refilled with
        ' destinations and set to index 1, the second item, which replaces the rate value copied
        ' above.
        If cboFrom.GetColumnValue("Type") = "Shipment" Then
            FillLookUpEditConditional(cboTo, "SELECT * FROM Destination WHERE RouteID = " & CStr(Val(cboFrom.EditValue)) & " ORDER BY Name", "Destination")
            cboTo.ItemIndex = 1
            ' The route's MTEstimate and today's date, in dd/MM/yyyy form, are written into the
            ' focused item row.
            _commandText = "SELECT MTEstimate FROM Route WHERE RouteID = " & CStr(Val(cboFrom.EditValue)) & " AND IsEnable = 1"
            _itemGridView.SetFocusedRowCellValue("MTEstimate", _dataAccess.ExecuteScalar(_commandText))
            _itemGridView.SetFocusedRowCellValue("FromDate", Now.ToString("dd/MM/yyyy"))
        Else
            ' Non-Shipment routes only get a thousands-separated Amount display; for example,
            ' 1234567 shows as 1,234,567.
            _itemGridView.Columns("Amount").DisplayFormat.FormatString = "#,##0"
        End If
        ' The branch is taken from the route only when none is chosen and _editMode is 1.
        If Val(lkpBranch.EditValue) = 0 And _editMode = 1 Then
            _commandText = "SELECT BranchID FROM Route WHERE RouteID = " & CStr(Val(cboFrom.EditValue)) & " AND IsEnable = 1"
            lkpBranch.EditValue = _dataAccess.ExecuteScalar(_commandText)
        End If
    End Sub

    ''' <summary>
    ''' Each feature switch in AppSettings is compared case-insensitively with "YES". Each enabled
    ''' switch calls a scalar SQL function with date texts quoted through SqlLiteral and writes the
    ''' result into the focused row. The fcNotes and fcPointCost lookups always run. Val turns a
    ''' null or non-numeric result into 0.
    ''' </summary>
    Private Sub RecomputeGridTotals(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The category rate is fetched only when a category is chosen, its text is not blank, and
        ' _editMode is 1.
        If UCase(AppSettings.UseCategoryRate) = "YES" AndAlso (Val(_categoryLookUp.EditValue) > 0 And Trim(_categoryLookUp.Text) <> "" And _editMode = 1) Then
            _commandText = "SELECT dbo.fcCategoryRate (" & CStr(Val(_categoryLookUp.EditValue)) & "," & SqlLiteral(Trim(DateToLookUp.Text)) & ")"
            _itemGridView.SetFocusedRowCellValue("TripCostBasic", _dataAccess.ExecuteScalar(_commandText))
            ' Amount is filled from fcAmount only when BaseBox is empty or zero, so a total
            ' already entered there is not overwritten per row.
            If Val(BaseBox.Text) = 0 Then
                _commandText = "SELECT dbo.fcAmount (" & SqlLiteral(Trim(DateToLookUp.Text)) & ")"
                _itemGridView.SetFocusedRowCellValue("Amount", _dataAccess.ExecuteScalar(_commandText))
            End If
        End If
        If UCase(AppSettings.UseRouteCost) = "YES" Then
            _commandText = "SELECT dbo.fcRouteCost (" & CStr(Val(cboTo.EditValue)) & "," & SqlLiteral(Trim(DateFromLookUp.Text)) & "," & SqlLiteral(Trim(DateToLookUp.Text)) & ")"
            _itemGridView.SetFocusedRowCellValue("RouteCost", Val(_dataAccess.ExecuteScalar(_commandText)))
        End If
        If UCase(AppSettings.UseCategoryCost) = "YES" Then
            _commandText = "SELECT dbo.fcCategoryCost (" & CStr(Val(_categoryLookUp.EditValue)) & "," & SqlLiteral(Trim(DateFromLookUp.Text)) & "," & SqlLiteral(Trim(DateToLookUp.Text)) & ")"
            _itemGridView.SetFocusedRowCellValue("CategoryCost", Val(_dataAccess.ExecuteScalar(_commandText)))
        End If
        _commandText = "SELECT dbo.fcNotes (" & SqlLiteral(Trim(DateFromLookUp.Text)) & "," & SqlLiteral(Trim(DateToLookUp.Text)) & ")"
        ' The label shows the numeric value as text; a non-numeric result shows "0".
        NotesLabel.Text = CStr(Val(_dataAccess.ExecuteScalar(_commandText)))
        _commandText = "SELECT dbo.fcPointCost (" & SqlLiteral(DateFromLookUp.Text) & "," & SqlLiteral(DateToLookUp.Text) & ")"
        _itemGridView.SetFocusedRowCellValue("PointCost", Val(_dataAccess.ExecuteScalar(_commandText)))
    End Sub

    ''' <summary>
    ''' Wraps text in single quotes and doubles any embedded apostrophe; for example, O'Neil becomes
    ''' 'O''Neil', and Nothing becomes two quotes with nothing between them.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        Return "'" & If(value, String.Empty).Replace("'", "''") & "'"
    End Function

    Private Sub ReloadGridData(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is late-bound, so any control exposing RefreshData can share this handler.
        sender.RefreshData()
    End Sub

    ''' <summary>
    ''' Walks the popup's controls to the first SearchEditLookUpPopup, then to the first
    ''' LayoutControl inside it, and returns that layout's "txtSearchText" control as a TextEdit. It
    ''' returns at that first LayoutControl even if the cast yields Nothing, and returns Nothing
    ''' when no search popup is found.
    ''' </summary>
    Private Function FindPopupTextEdit(ByVal ppe As DevExpress.XtraEditors.Popup.PopupBaseForm) As DevExpress.XtraEditors.TextEdit
        For Each obj As Object In ppe.Controls
            Dim pPESearchPopup As DevExpress.XtraGrid.Editors.SearchEditLookUpPopup = TryCast(obj, DevExpress.XtraGrid.Editors.SearchEditLookUpPopup)
            If pPESearchPopup IsNot Nothing Then
                For Each obj1 As Object In pPESearchPopup.Controls
                    Dim lc_tmp As DevExpress.XtraLayout.LayoutControl = TryCast(obj1, DevExpress.XtraLayout.LayoutControl)

                    If lc_tmp IsNot Nothing Then
                        Dim SearchText As DevExpress.XtraEditors.TextEdit = TryCast(lc_tmp.Controls("txtSearchText"), DevExpress.XtraEditors.TextEdit)
                        Return SearchText
                    End If
                Next

            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Enter in an empty search box just closes the popup. With text present, it can offer to
    ''' create a customer, then focuses the first row and closes.
    ''' </summary>
    Private Sub HandleSearchEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Return AndAlso TryCast(sender, DevExpress.XtraEditors.TextEdit).Text = String.Empty Then
            _searchLookUp.ClosePopup()
        End If

        If e.KeyCode = Keys.Return AndAlso TryCast(sender, DevExpress.XtraEditors.TextEdit).Text <> String.Empty Then
            ' AndAlso asks for confirmation only when the search matched no rows; the default
            ' button is No. A Yes answer opens PageEditorForm2 with the typed text and rebinds the
            ' primary grid afterwards.
            If _searchLookUp.Properties.View.DataRowCount < 1 AndAlso MessageBox.Show("Bạn có chắc chắn tạo mới khách hàng " & TryCast(sender, DevExpress.XtraEditors.TextEdit).Text & " này?", "Tạo mới khách hàng", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                AppSettings.NewCustomerType = "Customer"
                Dim editor As New PageEditorForm2(AppSettings.NewCustomerType, TryCast(sender, DevExpress.XtraEditors.TextEdit).Text)
                editor.ShowDialog()
                editor.Dispose()
                BindPrimaryGrid()
            End If
            ' Focusing row handle 0 before closing makes the first remaining row the one the popup
            ' closes on.
            _searchLookUp.Properties.View.FocusedRowHandle = 0
            _searchLookUp.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Runs when a search popup is about to show. It records the editor and the focused OrderID,
    ''' then hooks Enter handling onto the popup's search box.
    ''' </summary>
    Private Sub PrepareSearchPopup(ByVal sender As Object, ByVal e As EventArgs)
        _searchLookUp = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit)
        _focusedRowValue = _itemGridView.GetRowCellValue(_itemGridView.FocusedRowHandle, "OrderID")
        Dim popupForm As DevExpress.XtraEditors.Popup.PopupBaseForm = TryCast(TryCast(sender, DevExpress.Utils.Win.IPopupControl).PopupWindow, DevExpress.XtraEditors.Popup.PopupBaseForm)
        Dim searchText As DevExpress.XtraEditors.TextEdit = FindPopupTextEdit(popupForm)
        If searchText IsNot Nothing Then
            ' Removing before adding keeps a single KeyDown subscription no matter how often the
            ' popup opens.
            RemoveHandler searchText.KeyDown, AddressOf HandleSearchEnter
            AddHandler searchText.KeyDown, AddressOf HandleSearchEnter
        End If
    End Sub

    ''' <summary>
    ''' Copies Brand and GoodsCode from the lookup's focused row into the grid's "brand" and
    ''' "GoodCode" columns, then sends Tab to move to the next cell. Any exception is caught and
    ''' ignored, so a failed copy also skips the Tab.
    ''' </summary>
    Private Sub LoadSearchSelection(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim searchLookUpEdit As DevExpress.XtraEditors.SearchLookUpEdit = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit)
            _brandValue = searchLookUpEdit.Properties.View.GetFocusedRowCellValue("Brand")
            Dim object_cbobrand As Object = searchLookUpEdit.Properties.View.GetFocusedRowCellValue("GoodsCode")
            _itemGridView.SetRowCellValue(_itemGridView.FocusedRowHandle, "brand", _brandValue)
            _itemGridView.SetRowCellValue(_itemGridView.FocusedRowHandle, "GoodCode", object_cbobrand)
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the lookup row's Branch into the grid's BranchPR column and sends Tab; exceptions are
    ''' ignored in the same way.
    ''' </summary>
    Private Sub LoadBalanceSelection(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim object_cbbbranchpr As Object = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit).Properties.View.GetFocusedRowCellValue("Branch")
            _itemGridView.SetRowCellValue(_itemGridView.FocusedRowHandle, "BranchPR", object_cbbbranchpr)
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub OnSearchPopupClosed(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Copies the lookup row's Code into the "typeld" column and sends Enter rather than Tab.
    ''' </summary>
    Private Sub LoadAlternateSelection(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim object_cbbtypeld As Object = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit).Properties.View.GetFocusedRowCellValue("Code")
            _itemGridView.SetRowCellValue(_itemGridView.FocusedRowHandle, "typeld", object_cbbtypeld)
            SendKeys.Send("{ENTER}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnSearchPopupOpened(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Acts only on the focused DataRow, whichever row raised the event. The route's "Code" column
    ''' chooses between two paths: "1" recomputes payable and receivable figures and regrids the
    ''' totals, while any other code computes kilogram differences and calls CalculateRow.
    ''' </summary>
    Private Sub GridCellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        ' Returns before the Try, so the flag is not cleared on this path.
        If _editMode = -1 OrElse Not _cellEditValueChanged Then Return
        Try
            Dim columnView As DevExpress.XtraGrid.Views.Grid.GridView = sender
            ' A negative handle means no data row is focused; this Return also leaves the function
            ' before the flag is reset.
            If _itemGridView.FocusedRowHandle < 0 Then Return
            Dim rowOrder As DataRow = _itemGridView.GetFocusedDataRow()
            Dim colName As String = e.Column.FieldName
            Select Case colName
                Case "Trip"
                    ' A Trip edit copies the MT values, formatted with NumberFormat, into the Kg
                    ' columns.
                    rowOrder("KgReal") = Format(Val(rowOrder("MTReal")), AppSettings.NumberFormat)
                    rowOrder("KgEstimate") = Format(Val(rowOrder("MTEstimate")), AppSettings.NumberFormat)
                Case "KgReal", "CustomerID", "TripCostBasic", "Type", "Carton"
                    ' KgEstimate is refreshed only for rows without a CustomerID, where Val gives
                    ' 0.
                    If Val(_itemGridView.GetFocusedRowCellValue("CustomerID")) = 0 Then
                        rowOrder("KgEstimate") = Format(Val(rowOrder("MTEstimate")), AppSettings.NumberFormat)
                    End If
            End Select
            If cboFrom.GetColumnValue("Code") = "1" Then
                rowOrder("LoadKey") = cboFrom.GetColumnValue("LoadKey")
                rowOrder("Type") = cboFrom.GetColumnValue("Code")
                ' Recomputed on every edit in this path, before the column cases; for example,
                ' Amount 1000, PayableDifferences 200 and Advance 300 give TotalPayable 900.
                rowOrder("TotalPayable") = Val(rowOrder("Amount")) + Val(rowOrder("PayableDifferences")) - Val(rowOrder("Advance"))
                rowOrder("TotalReceivable") = Val(rowOrder("RouteCost")) + Val(rowOrder("ReceivableDifferences")) - Val(rowOrder("Discount"))
                colName = e.Column.FieldName
                Select Case colName
                    Case "PointCost"
                        If rowOrder IsNot Nothing Then
                            rowOrder("PointCostDifferences") = 0
                        End If
                    Case "MTReal"
                        If rowOrder IsNot Nothing Then
                            ' Surplus is cleared only when the estimate is at least the real
                            ' tonnage.
                            If rowOrder("MTEstimate") >= Val(rowOrder("MTReal")) Then
                                rowOrder("Surplus") = 0
                            End If
                            ' Difference is MTReal minus MTLoaded, and the chargeable figure
                            ' subtracts the route's Tolerance; for example, 10.5 real, 10 loaded
                            ' and tolerance 0.2 give 0.5 and 0.3.
                            rowOrder("Difference") = Format(Val(rowOrder("MTReal")) - Val(rowOrder("MTLoaded")), AppSettings.NumberFormat)
                            rowOrder("ChargeableDifference") = Format(Val(rowOrder("Difference")) - Val(cboFrom.GetColumnValue("Tolerance")), AppSettings.NumberFormat)
                            rowOrder("DifferenceReal") = Format(Val(rowOrder("MTUnloaded")) - Val(rowOrder("MTLoaded")), AppSettings.NumberFormat)
                            rowOrder("ChargeableDifferenceReal") = Format(Val(rowOrder("DifferenceReal")) - Val(cboFrom.GetColumnValue("Tolerance")), AppSettings.NumberFormat)
                            ' Both shortage figures are cleared when delivered minus estimate is
                            ' within the route tolerance.
                            If Val(rowOrder("MTDelivered")) - Val(rowOrder("MTEstimate")) <= Val(cboFrom.GetColumnValue("Tolerance")) Then
                                rowOrder("Shortage") = 0
                                rowOrder("ShortageReal") = 0
                            End If
                        End If
                    Case "Shortage"
                        If rowOrder IsNot Nothing Then
                            ' The chargeable difference is priced at the route's UnitPrice; for
                            ' example, 0.3 at 100 gives 30.
                            rowOrder("PayableDifferences") = Val(rowOrder("ChargeableDifference")) * cboFrom.GetColumnValue("UnitPrice")
                            rowOrder("NetPayable") = Val(rowOrder("TotalPayable")) + Val(rowOrder("Receivable")) - Val(rowOrder("Deduction"))
                        End If
                    Case "DifferenceReal"
                        If rowOrder IsNot Nothing Then
                            rowOrder("SaleDifferences") = Val(rowOrder("DifferenceReal")) * cboFrom.GetColumnValue("SellPrice")
                            rowOrder("TotalSale") = Val(rowOrder("SaleAmount")) + Val(rowOrder("SaleSurcharge")) - Val(rowOrder("SaleDiscount"))
                        End If
                    Case "Surcharge"
                        If rowOrder IsNot Nothing Then
                            rowOrder("TotalPayable") = Val(rowOrder("CategoryCost")) + Val(rowOrder("PayableDifferences")) - Val(rowOrder("PayableDiscount"))
                            rowOrder("NetPayable") = Val(rowOrder("TotalPayable")) - Val(rowOrder("PaidAmount"))
                        End If
                    Case "TotalSale"
                        If rowOrder IsNot Nothing Then
                            rowOrder("TotalSale") = Val(rowOrder("SaleBase")) + Val(rowOrder("SaleExtra")) - Val(rowOrder("SaleReduction"))
                            rowOrder("TotalReceivable") = Val(rowOrder("SaleAmount")) - Val(rowOrder("Received"))
                        End If
                    Case "QuantityKgs"
                        ' The expected amount is QuantityKgs times the route's Rate, and
                        ' RateDifferences is the row's RateAmount minus that amount.
                        Dim rateAmount As Double = Val(rowOrder("QuantityKgs")) * Val(cboFrom.GetColumnValue("Rate"))
                        rowOrder("RateDifferences") = Format(Val(rowOrder("RateAmount")) - Val(rateAmount), AppSettings.NumberFormat)
                        rowOrder("NetReceivable") = Val(rowOrder("TotalReceivable")) - Val(rowOrder("Received"))
                    Case "MTMonth"
                        ' CDate throws on an empty OrderDate, which the Catch below reports. For
                        ' example, an order in February of a leap year sets both DaysInMonth and
                        ' WorkDays to 29.
                        Dim orderDate As Date = CDate(rowOrder("OrderDate"))
                        Dim orderYear As Integer = orderDate.Year
                        Dim orderMonth As Integer = orderDate.Month
                        rowOrder("DaysInMonth") = Date.DaysInMonth(orderYear, orderMonth)
                        rowOrder("WorkDays") = rowOrder("DaysInMonth")
                End Select
                ' The boxes are cleared and then rebuilt over every grid row: BaseBox sums Amount,
                ' and BalanceTextBox sums Receivable minus Advance. For example, Amounts of 100
                ' and 250 give BaseBox "350".
                BaseBox.Clear()
                BalanceTextBox.Clear()
                For j As Integer = 0 To _itemGridView.RowCount - 1
                    BaseBox.Text = CStr(Val(BaseBox.Text) + Val(_itemGridView.GetRowCellValue(j, "Amount")))
                    ' Set on each pass, but cleared again after the Try block.
                    _cellEditValueChanged = True
                    BalanceTextBox.Text = CStr(Val(BalanceTextBox.Text) + Val(_itemGridView.GetRowCellValue(j, "Receivable")) - Val(_itemGridView.GetRowCellValue(j, "Advance")))
                Next
                RecalculateTotals()
            Else
                colName = e.Column.FieldName
                ' Only these four Kg columns trigger the difference calculation, but CalculateRow
                ' runs for any column in this path.
                If colName = "KgLoaded" OrElse colName = "KgEstimate" OrElse colName = "KgReceived" OrElse colName = "KgAllowance" Then
                    ' KgDifference is KgDelivered minus KgUnloaded, shown with thousands
                    ' separators.
                    rowOrder("KgDifference") = Format(Val(rowOrder("KgDelivered")) - Val(rowOrder("KgUnloaded")), "#,##0")
                    If UCase(AppSettings.UseWeightDifference) = "YES" Then
                        ' With UseWeightDifference on, the charge is (KgReceived minus KgShipped)
                        ' times TripCostBasic once KgReceived exceeds KgTolerance, and zero
                        ' otherwise.
                        If Val(rowOrder("KgReceived")) > Val(rowOrder("KgTolerance")) Then
                            rowOrder("QuantityDifferences") = Format((Val(rowOrder("KgReceived")) - Val(rowOrder("KgShipped"))) * Val(rowOrder("TripCostBasic")), "0,000,000,000")
                        Else
                            rowOrder("QuantityDifferences") = 0
                        End If
                    ElseIf Val(rowOrder("KgDifference")) > Val(rowOrder("KgTolerance")) Then
                        rowOrder("LossAmount") = Format(Val(rowOrder("KgLoss")) * Val(rowOrder("UnitPrice")), "#,##0")
                    Else
                        rowOrder("LossAmount") = 0
                    End If
                End If
                CalculateRow(rowOrder)
            End If
        Catch ex As Exception
            ' The error is shown as a message, and execution continues to the flag reset below.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' Reached after normal completion or a caught error, so the next edit needs the flag set
        ' again.
        _cellEditValueChanged = False
    End Sub

#End Region

End Class
