' Wires the detail grid's editors and keys for a data entry form. The item search lookup's filter
' box gets a key handler that offers to add an item the search can't find. Picks from the item and
' supplier lookups are copied into the focused detail row. Cell edits recalculate amounts and
' totals, and the grid handles row keys and row numbering. The master buttons open a modal entry
' dialog and then rebind a lookup. Shared state: the MarkChanged handlers set _hasPendingChange
' and HandleCellValueChanged clears it; AttachPopupKeyHandler sets ProductSearchLookUp before
' OnSearchKeyDown uses it.
Imports System.ComponentModel
Imports DevExpress.Utils.Win
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Editors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout

Partial Public Class DataEntryForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to the focused detail row's ItemCode each time AttachPopupKeyHandler runs, so it
    ''' reflects the row as it was when the lookup popup opened.
    ''' </summary>
    Dim _focusedCellValue As Object

    ''' <summary>
    ''' OnF2EditCell renames this view's focused column, so this field must be assigned before F2 is
    ''' handled.
    ''' </summary>
    Friend CaptionGridView As GridView

#Region "Customer /ItemMaster"
    ''' <summary>
    ''' Walks the popup form's controls to a SearchEditLookUpPopup, then to its first LayoutControl,
    ''' and returns that layout's "txtFilter" control as a TextEdit, or Nothing if none is found.
    ''' </summary>
    Private Function FindPopupTextEditor(ByVal e As PopupBaseForm) As TextEdit
        Dim popup As SearchEditLookUpPopup
        Dim edit As TextEdit
        For Each obj As Object In e.Controls
            popup = TryCast(obj, SearchEditLookUpPopup)
            If popup Is Nothing Then
                Continue For
            End If
            For Each popupControlObj As Object In popup.Controls
                Dim layoutControl As LayoutControl = TryCast(popupControlObj, LayoutControl)
                If layoutControl Is Nothing Then
                    Continue For
                End If
                ' Returns at the first LayoutControl even when the cast gives Nothing, so any
                ' later layouts or popups are never searched.
                edit = TryCast(layoutControl.GetControlByName("txtFilter"), TextEdit)
                Return edit
            Next
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Enter in an empty filter box just closes the popup. Enter with text while the lookup view
    ''' has no rows asks whether to add that text as an item; on Yes it runs the query, rebinds the
    ''' lookup and reopens the popup on row 0.
    ''' </summary>
    Private Sub OnSearchKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter AndAlso TryCast(sender, TextEdit).Text = String.Empty Then
            ProductSearchLookUp.ClosePopup()
        End If
        ' AndAlso short-circuits, so the question box is only shown for Enter with non-empty text
        ' and a row count below 1.
        If e.KeyCode = Keys.Enter AndAlso TryCast(sender, TextEdit).Text <> String.Empty AndAlso ProductSearchLookUp.Properties.View.DataRowCount < 1 AndAlso
            MessageBox.Show("No entries in table." + vbCrLf + "Add " & TryCast(sender, TextEdit).Text + " ?", Application.ProductName, MessageBoxButtons.YesNo,
                            MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            RunQuery(Field.ItemCode, TryCast(sender, TextEdit).Text)
            BindProductSearch()
            DetailGridView.Focus()
            ProductSearchLookUp.Focus()
            ProductSearchLookUp.Properties.View.FocusedRowHandle = 0
            ProductSearchLookUp.ShowPopup()
        End If
    End Sub

    ''' <summary>
    ''' Runs when a popup opens: the sender becomes ProductSearchLookUp, which OnSearchKeyDown then
    ''' closes, rebinds and reopens.
    ''' </summary>
    Private Sub AttachPopupKeyHandler(ByVal sender As Object, ByVal e As EventArgs)
        ProductSearchLookUp = TryCast(sender, SearchLookUpEdit)

        _focusedCellValue = DetailGridView.GetRowCellValue(DetailGridView.FocusedRowHandle, Field.ItemCode)

        Dim popup As PopupBaseForm = TryCast(TryCast(sender, IPopupControl).PopupWindow, PopupBaseForm)
        Dim edit As TextEdit = FindPopupTextEditor(popup)
        If edit IsNot Nothing Then
            ' Removing before adding keeps exactly one KeyDown handler on the filter box however
            ' often the popup opens; removing a handler that was never attached does nothing.
            RemoveHandler edit.KeyDown, AddressOf OnSearchKeyDown
            AddHandler edit.KeyDown, AddressOf OnSearchKeyDown
        End If

    End Sub
    ''' <summary>
    ''' Copies ItemCode and ItemGroupCode from the lookup's focused row into the focused detail row,
    ''' keeps the item in _currentItem, then sends TAB to move on; any exception skips the remaining
    ''' steps silently.
    ''' </summary>
    Private Sub LoadRowFromLookUp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim searchEdit As SearchLookUpEdit = TryCast(sender, SearchLookUpEdit)
            _currentItem = searchEdit.Properties.View.GetFocusedRowCellValue(Field.ItemCode)
            Dim f As Object = searchEdit.Properties.View.GetFocusedRowCellValue(Field.ItemGroupCode)
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, Field.ItemCode, _currentItem)
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, Field.ItemGroupCode, f)
            SendKeys.Send("{TAB}")

        Catch ex As Exception
        End Try
    End Sub
    Private Sub OnEnterSaveRow(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Focus is set on the amount column first, so the TAB lands on the cell after it.
            DetailGridView.FocusedColumn = DetailColumnAmount
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub OnF2EditCell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            ' The field name is offered as the default. Cancelling InputBox returns an empty
            ' string, which leaves the caption as it is.
            Dim newCaption As String = InputBox("Enter the column caption", "Column Caption", CaptionGridView.FocusedColumn.FieldName, -1, -1)
            If newCaption <> "" Then CaptionGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub
#End Region

#Region "Cell Changed"
    ''' <summary>
    ''' Any column whose Name equals the ItemCode field name is skipped with TAB as soon as it gets
    ''' focus; an exception here is ignored.
    ''' </summary>
    Private Sub OnFocusedColumnChanged(ByVal sender As Object, ByVal e As FocusedColumnChangedEventArgs)
        Try
            If e.FocusedColumn.Name = Field.ItemCode Then
                SendKeys.Send("{TAB}")
            End If


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Runs only for rows that have an item code. A quantity that Val reads as 0 (for example "",
    ''' "0" or "abc") shows a message, zeroes TotalAmount and puts focus back on the same row, on
    ''' LookupColumn8 and on the editor.
    ''' </summary>
    Private Sub ValidateQuantity(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim RIndex As Integer
            RIndex = DetailGridView.FocusedRowHandle
            If DetailGridView.GetRowCellValue(DetailGridView.FocusedRowHandle, Field.ItemCode) <> "" Then
                Dim sr As TextEdit = TryCast(sender, DevExpress.XtraEditors.TextEdit)
                If Val(sr.Text) = 0 Then
                    MsgBox("Quantity can not be negative or Zero", MsgBoxStyle.Information)
                    DetailGridView.SetFocusedRowCellValue(Field.TotalAmount, 0)

                    ' The row handle is saved before the message box, so focus returns to the row
                    ' that was being edited.
                    DetailGridView.FocusedRowHandle = RIndex
                    DetailGridView.FocusedColumn = LookupColumn8
                    sr.Select()
                    sr.Focus()


                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' While SortPCS is True, TotalAmount becomes Stock minus Rattasan in two decimals: Stock 10
    ''' and Rattasan 2.5 give "7.50".
    ''' </summary>
    Private Sub RecalculateDifference(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If DetailGridView.GetFocusedRowCellValue(Field.SortPCS) = True Then
                DetailGridView.SetFocusedRowCellValue(Field.TotalAmount, Format(Val(DetailGridView.GetFocusedRowCellValue(Field.Stock)) - Val(DetailGridView.GetFocusedRowCellValue(Field.Rattasan)), "0.00"))


            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' While SortNOs is True, TotalAmount becomes Plane minus SortDone in two decimals: Plane 8 and
    ''' SortDone 3 give "5.00".
    ''' </summary>
    Private Sub RecalculateTotal(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If DetailGridView.GetFocusedRowCellValue(Field.SortNOs) = True Then
                DetailGridView.SetFocusedRowCellValue(Field.TotalAmount, Format(Val(DetailGridView.GetFocusedRowCellValue(Field.Plane)) - Val(DetailGridView.GetFocusedRowCellValue(Field.SortDone)), "0.00"))


            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Change"
    ''' <summary>
    ''' Acts only when _editMode isn't -1 and a MarkChanged handler has flagged a change. The flag
    ''' is cleared after the work even when an exception was swallowed, so each flagged change is
    ''' handled once.
    ''' </summary>
    Private Sub HandleCellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        If _editMode = -1 OrElse Not _hasPendingChange Then Exit Sub
        Try
            Dim gv As GridView

            gv = sender

            ' Negative handles aren't data rows, so there is no DataRow to edit.
            If DetailGridView.FocusedRowHandle < 0 Then Exit Sub

            Dim dr As DataRow = DetailGridView.GetFocusedDataRow()
            Select Case e.Column.FieldName
                Case Field.SortPCS
                    ' SortPCS is copied into both Amount and TotalAmount using
                    ' AppSettings.AmountFormat.
                    dr(Field.Amount) = Format(Val(dr(Field.SortPCS)), AppSettings.AmountFormat)
                    dr(Field.TotalAmount) = Format(Val(dr(Field.SortPCS)), AppSettings.AmountFormat)

                Case Field.Rattasan, Field.AdjustmentNo, Field.Stock, Field.Plane, Field.SortDone
                    ' Quantity takes the Stock value only while it still reads as 0, so a quantity
                    ' already entered is kept.
                    If Val(DetailGridView.GetFocusedRowCellValue(Field.Quantity)) = 0 Then
                        dr(Field.Quantity) = Format(Val(dr(Field.Stock)), AppSettings.AmountFormat)
                    End If

            End Select

            ' RecalculateRow runs after every flagged change, not only for the columns listed
            ' above.
            RecalculateRow(dr)

        Catch ex As Exception
        End Try
        _hasPendingChange = False
    End Sub
#End Region

#Region "Grid Select key press"
    ''' <summary>
    ''' Ignores keys unless a data row has focus; each key below works on that focused row.
    ''' </summary>
    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If DetailGridView.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        Select Case e.KeyCode
            Case Keys.Back
                ' Backspace clears ItemCode and TotalAmount only when their columns carry the
                ' expected names, and clears DEMNO only when the ReceiptNo column is named
                ' "colReceiptNo".
                If DetailGridView.Columns(Field.ItemCode).Name = "colItemCode" Then
                    DetailGridView.SetFocusedRowCellValue(Field.ItemCode, "")
                End If

                If DetailGridView.Columns(Field.TotalAmount).Name = "colTotalAmount" Then
                    DetailGridView.SetFocusedRowCellValue(Field.TotalAmount, DBNull.Value)
                End If
                If DetailGridView.Columns(Field.ReceiptNo).Name <> "colReceiptNo" Then
                    Exit Sub
                End If
                DetailGridView.SetFocusedRowCellValue(Field.DEMNO, DBNull.Value)


            Case Keys.Delete
                Dim i As Double
                ' Quantity decides the kind of delete: 0 removes the row from the grid only; above
                ' 0 also deletes by OrderNo through _dataAccess, then refreshes entries and resets
                ' the editor; a negative quantity matches neither case.
                i = Val(DetailGridView.GetFocusedRowCellValue(Field.Quantity))
                Select Case i
                    Case 0
                        If MsgBox("Clear Record", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            DetailGridView.DeleteRow(DetailGridView.FocusedRowHandle)
                        End If
                    Case Is > 0
                        If MsgBox("Delete Record", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' Val then CStr turns the order number into plain numeric text, so
                            ' "12" gives "Where OrderNo = 12" and non-numeric text gives 0.
                            _commandText = "Where " & Field.OrderNo & " = " & CStr(Val(DetailGridView.GetFocusedRowCellValue(Field.OrderNo)))
                            _dataAccess.DeleteRecords(_commandText)
                            DetailGridView.DeleteRow(DetailGridView.FocusedRowHandle)

                            UpdateEntries()
                            ResetEditor()
                        End If

                End Select
            Case Keys.Escape
                ItemSixTextBox.Focus()

            Case Keys.Enter

                Dim rr As Integer = DetailGridView.FocusedRowHandle

                ' Enter on the last data row that has an item code appends a DataTable row, fills
                ' its Supplier from the first row of _defaultsData's first table and rebinds; in
                ' every case TAB then moves focus on.
                If rr = DetailGridView.DataRowCount - 1 Then
                    If Trim(Convert.ToString(DetailGridView.GetRowCellValue(DetailGridView.FocusedRowHandle, Field.ItemCode))) <> "" Then
                        Dim tt As DataTable = DetailGrid.DataSource
                        tt.Rows.Add()
                        DetailGridView.SetRowCellValue(tt.Rows.Count - 1, Field.Supplier, _defaultsData.Tables(0).Rows(0)(Field.Supplier))

                        DetailGrid.DataSource = tt
                    End If
                    SendKeys.Send("{TAB}")
                Else
                    SendKeys.Send("{TAB}")

                End If

        End Select
    End Sub
#End Region

#Region "FocusColumn"
    Private Sub OnRowIndicatorDraw(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs)
        If e.Info.IsRowIndicator Then
            ' Shows 1-based numbers in the indicator: handle 0 is displayed as "1".
            e.Info.DisplayText = CStr(e.RowHandle + 1)
        End If
    End Sub

#End Region

#Region "SupplierName SupplierCode"

    ''' <summary>
    ''' Puts the picked lookup row's SupplierName into the detail row's Supplier cell, then tabs on;
    ''' errors are ignored.
    ''' </summary>
    Private Sub OnSearchLookUpEditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim Sc As Object
            Sc = TryCast(sender, SearchLookUpEdit).Properties.View.GetFocusedRowCellValue(Field.SupplierName)
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, Field.Supplier, Sc)
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Same as above, but copies the lookup row's Supplier value.
    ''' </summary>
    Private Sub OnSearchLookUpEditSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim Sc1 As Object
            Sc1 = TryCast(sender, SearchLookUpEdit).Properties.View.GetFocusedRowCellValue(Field.Supplier)
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, Field.Supplier, Sc1)
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub
#End Region

    Private Sub OnIgnoredEvent(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' These three handlers only raise the flag; HandleCellValueChanged does the recalculation and
    ''' clears it.
    ''' </summary>
    Private Sub MarkChangedFromFirstColumn(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        _hasPendingChange = True
    End Sub

    Private Sub MarkChangedFromSecondColumn(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        _hasPendingChange = True
    End Sub

    Private Sub MarkChangedFromThirdColumn(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        _hasPendingChange = True
    End Sub

    Private Sub OnGridViewShown(ByVal sender As Object, ByVal e As EventArgs)
        Dim helper As New ActiveEditorPopupHelper()
        helper.FocusedGridView = TryCast(sender, GridView)
        ' BeginInvoke queues ShowActiveEditorPopup on the grid's UI thread, so it runs after the
        ' current Shown event has finished.
        helper.FocusedGridView.GridControl.BeginInvoke(New MethodInvoker(AddressOf helper.ShowActiveEditorPopup))
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Totals are recalculated before the form closes; the close itself is never cancelled
        ' here.
        RecalculateTotals()
    End Sub

    Private Sub OnResetColumn(ByVal sender As Object, ByVal e As EventArgs)
        DetailGridView.FocusedColumn = DetailColumnAmount
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Marks a new Branches entry, shows MasterEntryForm modally, then rebinds BranchLookup for the
    ''' company and selects the largest BranchId.
    ''' </summary>
    Private Sub OpenFirstTab(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.IsNewEntry = True
        AppSettings.EntryTableName = "Branches"
        My.Forms.MasterEntryForm.TitleLabel.Text = _captionText
        My.Forms.MasterEntryForm.ShowDialog()
        My.Forms.MasterEntryForm.NameTextBox.Focus()
        BindLookup(BranchLookup, "Select * From Branches Where CompanyId = " & CStr(AppSettings.CompanyId) & " Order By Name", "BranchName")
        _commandText = "Select Max(BranchId) From Branches Where CompanyId = " & CStr(AppSettings.CompanyId)
        BranchLookup.EditValue = _dataAccess.ExecuteScalar(_commandText)
    End Sub

    Private Sub OpenSecondTab(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.IsNewEntry = True
        AppSettings.EntryTableName = "Categories"
        My.Forms.MasterEntryForm.TitleLabel.Text = _captionText
        My.Forms.MasterEntryForm.ShowDialog()
        My.Forms.MasterEntryForm.NameTextBox.Focus()
        ' The lookup is filled from Masters while the selected value is the largest CategoryId
        ' from Categories.
        BindLookup(_categoryLookUp, "Select * From Masters Where CompanyId = " & CStr(AppSettings.CompanyId) & " Order By Name", "CategoryName")
        _commandText = "Select Max(CategoryId) From Categories Where CompanyId = " & CStr(AppSettings.CompanyId)
        _categoryLookUp.EditValue = _dataAccess.ExecuteScalar(_commandText)
    End Sub

    Private Sub OpenThirdTab(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.IsNewEntry = True
        AppSettings.EntryTableName = "Regions"
        My.Forms.MasterEntryForm.TitleLabel.Text = _captionText
        My.Forms.MasterEntryForm.ShowDialog()
        My.Forms.MasterEntryForm.NameTextBox.Focus()
        ' Same pattern for Regions, filling RegionLookup from Masters ordered by Code.
        BindLookup(RegionLookup, "Select * From Masters Where CompanyId = " & CStr(AppSettings.CompanyId) & " Order By Code", "RegionName")
        _commandText = "Select Max(RegionId) From Regions Where CompanyId = " & CStr(AppSettings.CompanyId)
        RegionLookup.EditValue = _dataAccess.ExecuteScalar(_commandText)
    End Sub

    ''' <summary>
    ''' The detail grid's field names.
    ''' </summary>
    Private NotInheritable Class Field
        ''' <summary>
        ''' These strings also serve as column names in OnFocusedColumnChanged and as Columns(...)
        ''' keys in OnGridKeyDown, so changing one changes every match.
        ''' </summary>
        Public Const ItemCode = "ItemCode", ItemGroupCode = "ItemGroupCode", Amount = "Amount", TotalAmount = "TotalAmount", Quantity = "Quantity"
        Public Const SortPCS = "SortPCS", SortNOs = "SortNOs", SortDone = "SortDone", Stock = "Stock", Rattasan = "Rattasan", Plane = "Plane"
        Public Const AdjustmentNo = "AdjustmentNo", ReceiptNo = "ReceiptNo", DEMNO = "DEMNO", OrderNo = "OrderNo", Supplier = "Supplier", SupplierName = "SupplierName"
    End Class
End Class
