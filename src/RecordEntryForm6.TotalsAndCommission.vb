' Keeps the totals and commission fields of a record entry form in step with each other, and
' routes key presses and focus changes to lookup dialogs. RecalculateTotals is the central path:
' it sums item grid rows into the quantity total, builds the base amount, derives surcharge and
' discount by the calculation mode, then the margin and net total; the Validating handlers and
' LoadItemDetails recompute parts of that chain or call it whole. Lookup handlers set a
' search-source value in AppSettings just before showing a shared search dialog modally. FormLoad
' gates the focus-triggered lookups, while bdp and bhp carry decimal-point and minus-sign state
' across key presses; all amounts pass between steps as text, read with CDbl and written back
' formatted.
Partial Public Class RecordEntryForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with 1 before the focus and type-change handlers act, and with -1 in
    ''' LoadItemDetails; any other value leaves the focus-triggered lookups idle.
    ''' </summary>
    Dim FormLoad As Integer
    ''' <summary>
    ''' Set once a decimal point has been accepted and reset by the text check in the key-press
    ''' handlers; one flag is shared by every numeric field, not kept per box.
    ''' </summary>
    Dim bdp As Boolean
    ''' <summary>
    ''' Same idea as bdp for a leading minus sign, used only for Factor1TextBox and Adjust1TextBox,
    ''' which share this one flag.
    ''' </summary>
    Dim bhp As Boolean
    ''' <summary>
    ''' Chooses the per-row formula in RecalculateTotals: "C" adds one cell per row, "B" adds one
    ''' and subtracts four; any other value leaves the quantity total at 0.
    ''' </summary>
    Dim D_P_B As String
    ''' <summary>
    ''' Filled by HandleGridRowSelected from the current item grid cell, with 0 standing in for
    ''' DBNull.
    ''' </summary>
    Dim cn_ID As String

    Friend ProductNameLabel As Label
    Friend ProductCodeTextBox As TextBox
    Friend DurationTextBox As TextBox
    Friend PickupDatePicker As DateTimePicker
    Friend ReturnDatePicker As DateTimePicker
    Friend VatComboBox As ComboBox
    Friend PaymentTypeComboBox As ComboBox
    Friend Price1Label As Label
    Friend Price2Label As Label
    Friend DetailRateTextBox As TextBox
    Friend Surcharge3TextBox As TextBox
    Friend Surcharge2TextBox As TextBox
    Friend LineSumTextBox As TextBox
    Friend LineBaseTextBox As TextBox
    Friend SubtotalTextBox As TextBox
    Friend SurchargeAmountTextBox As TextBox
    Friend SurchargeRateTextBox As TextBox
    Friend _editButton As Button
    Friend VatLabel As Label
    Friend CustomerCodeTextBox As TextBox
    Friend CommissionTextBox As TextBox
    Friend CommissionQtyTextBox As TextBox
    Friend CommissionRateTextBox As TextBox
    Friend CommissionDeductionTextBox As TextBox
    Friend NetCommissionTextBox As TextBox
    Friend RecordGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ExtraAmountTextBox As TextBox
    Friend QuantityTotalTextBox As TextBox
    Friend Charge3TextBox As TextBox
    Friend Charge2TextBox As TextBox
    Friend NetTotalTextBox As TextBox
    Friend Deduction1TextBox As TextBox

    ''' <summary>
    ''' Rebuilds the whole totals chain from the item grid: quantity total, then base amount, then
    ''' surcharge and discount, then margin and net total. Each step reads the text the previous
    ''' step wrote, so the order of the blocks matters, and CDbl throws InvalidCastException if any
    ''' field read here holds non-numeric text.
    ''' </summary>
    Public Sub RecalculateTotals()
        Dim SumWeightV As Double

        ' Reset to 0 first because the loops below keep their running total in the text box
        ' itself.
        QuantityTotalTextBox.Text = 0
        Select Case D_P_B
            Case "C"
                For i As Integer = 0 To ItemGrid.Rows.Count - 1
                    ' Late-bound cell values go through CDbl, so a DBNull cell makes the loop
                    ' throw instead of counting as 0.
                    QuantityTotalTextBox.Text = CDbl(QuantityTotalTextBox.Text) + CDbl(ItemGrid.Rows(i).Cells("").Value)
                    SumWeightV += ItemGrid.Rows(i).Cells("").Value
                Next
            Case "B"
                For i As Integer = 0 To ItemGrid.Rows.Count - 1
                    ' Example: a row whose five cells hold 100, 10, 5, 0 and 5 adds 100 - 10 - 5 -
                    ' 0 - 5 = 80 to the quantity total.
                    QuantityTotalTextBox.Text = CDbl(QuantityTotalTextBox.Text) + CDbl(ItemGrid.Rows(i).Cells("").Value) _
                        - CDbl(ItemGrid.Rows(i).Cells("").Value) _
                        - CDbl(ItemGrid.Rows(i).Cells("").Value) _
                        - CDbl(ItemGrid.Rows(i).Cells("").Value) _
                        - CDbl(ItemGrid.Rows(i).Cells("").Value)
                    SumWeightV += ItemGrid.Rows(i).Cells("").Value
                Next
        End Select

        ' Example: quantity total 80, extra amount 20 and Adjust1 0 give a base amount of 100.
        BaseAmountTextBox.Text = Format(CDbl(QuantityTotalTextBox.Text) + CDbl(ExtraAmountTextBox.Text) + CDbl(Adjust1TextBox.Text), "")

        ' The first branch sums per-row amounts from the grid; the second takes percentages of the
        ' base amount, so it needs BaseAmountTextBox already set above.
        Select Case AppSettings.CalculationMode
            Case ""
                SurchargeAmountTextBox.Text = ""
                DiscountBox.Text = ""
                For i As Integer = 0 To ItemGrid.Rows.Count - 1
                    SurchargeAmountTextBox.Text = CDbl(SurchargeAmountTextBox.Text) + CDbl(ItemGrid.Rows(i).Cells("").Value) + CDbl(ItemGrid.Rows(i).Cells("").Value)
                    DiscountBox.Text = CDbl(DiscountBox.Text) + CDbl(ItemGrid.Rows(i).Cells("").Value) + CDbl(ItemGrid.Rows(i).Cells("").Value)
                Next
                SurchargeAmountTextBox.Text = Format(CDbl(SurchargeAmountTextBox.Text), AppSettings.AmountFormat)
                DiscountBox.Text = Format(CDbl(DiscountBox.Text), AppSettings.AmountFormat)
            Case ""
                ' Example: base 100 with surcharge rate 10 gives 10; Limit2 at 5 gives a discount
                ' of 5.
                SurchargeAmountTextBox.Text = Format(CDbl(BaseAmountTextBox.Text) * CDbl(SurchargeRateTextBox.Text) / 100, AppSettings.AmountFormat)
                DiscountBox.Text = Format(CDbl(BaseAmountTextBox.Text) * CDbl(Limit2TextBox.Text) / 100, AppSettings.AmountFormat)
            ' For any other mode only a message is shown; surcharge and discount keep their
            ' earlier text and still feed the margin below.
            Case Else
                MsgBox("", MsgBoxStyle.Information)
        End Select

        ' Example: base 100, surcharge 10, discount 5, Factor1 0, Charge2 3 and Charge3 2 give a
        ' margin of 120.
        MarginTextBox.Text = Format(CDbl(BaseAmountTextBox.Text) + CDbl(SurchargeAmountTextBox.Text) + CDbl(DiscountBox.Text) + CDbl(Factor1TextBox.Text) + CDbl(Charge2TextBox.Text) + CDbl(Charge3TextBox.Text), AppSettings.TotalFormat)
        ' Example: margin 120 less Deduction1 5, line sum 0 and Fee1 0, plus Adjust2 0, gives a
        ' net total of 115.
        NetTotalTextBox.Text = Format(CDbl(MarginTextBox.Text) - CDbl(Deduction1TextBox.Text) - CDbl(LineSumTextBox.Text) - CDbl(Fee1TextBox.Text) + CDbl(Adjust2TextBox.Text), AppSettings.TotalFormat)
    End Sub

    ''' <summary>
    ''' Sender is an Object and is used late bound, which needs Option Strict Off; it must expose
    ''' Text and Equals. VB's And does not short-circuit, so sender.Text is read on every key press.
    ''' </summary>
    Private Sub HandleCodeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) And sender.Text <> "" Then
            If Trim(sender.Text) = "" Then
                sender.Text = ""
            End If
            SendKeys.Send("")
        End If
        ' And binds tighter than Or, so this tests three code ranges: A to Z, a to z and 0 to 9;
        ' punctuation, Enter and Backspace never open a lookup.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.SearchKey = e.KeyChar
            ' The customer lookup opens only for CustomerCodeTextBox and only when
            ' AppSettings.NumMode passes the check.
            If sender.Equals(CustomerCodeTextBox) AndAlso AppSettings.NumMode = "" Then
                AppSettings.CustomerSearchSource = "P"
                My.Forms.NhanKhachHang.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the same customer lookup as typing does. F2 opens Add_Customer modelessly as an MDI
    ''' child of SessionInfo after setting AppSettings.Add and Mode. Escape moves focus to
    ''' BaseAmountTextBox.
    ''' </summary>
    Private Sub HandleCodeKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                If AppSettings.NumMode = "" Then
                    AppSettings.CustomerSearchSource = "P"
                    My.Forms.NhanKhachHang.ShowDialog()
                End If
            Case Keys.F2
                If AppSettings.NumAdd <> "" Then
                    AppSettings.Add = True
                    AppSettings.Mode = "Add"
                    My.Forms.Add_Customer.MdiParent = My.Forms.SessionInfo
                    My.Forms.Add_Customer.Show()
                End If
            Case Keys.Escape
                BaseAmountTextBox.Focus()
        End Select
    End Sub

    Private Sub OpenCustomerSearch(ByVal sender As Object, ByVal e As System.EventArgs)
        If AppSettings.NumMode = "" Then
            AppSettings.CustomerSearchSource = "P"
            My.Forms.NhanKhachHang.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when FormLoad is 1. Select Case True runs the first case whose test holds, and Is
    ''' compares references, so only these two controls react.
    ''' </summary>
    Private Sub HandleCustomerEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        If FormLoad = 1 Then
            Select Case True
                Case sender Is CustomerCodeTextBox
                    If AppSettings.NumMode = "" Then
                        AppSettings.CustomerSearchSource = ""
                        My.Forms.NhanKhachHang.ShowDialog()
                    End If
                Case sender Is _devFilterInput
                    AppSettings.ReferenceSearchSource = ""
                    My.Forms.ReferenceSearchForm.ShowDialog()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens the reference lookup every time the control is entered, with no FormLoad check, unlike
    ''' HandleCustomerEnter.
    ''' </summary>
    Private Sub HandleReferenceEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.ReferenceSearchSource = ""
        My.Forms.ReferenceSearchForm.ShowDialog()
    End Sub

    Private Sub HandleReferenceKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            AppSettings.ReferenceSearchSource = ""
            My.Forms.ReferenceSearchForm.ShowDialog()
        End If
    End Sub

    Private Sub HandleReferenceKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) And sender.Text <> "" Then
            If Trim(sender.Text) = "" Then
                sender.Text = ""
            End If
            SendKeys.Send("")
        End If
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.SearchKey = e.KeyChar
            If sender.Equals(_devFilterInput) Then
                AppSettings.ReferenceSearchSource = ""
                My.Forms.ReferenceSearchForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sender is used late bound as a list control. With items and nothing selected it picks item
    ''' 0; an empty list keeps index -1, but the list still drops down.
    ''' </summary>
    Private Sub HandleGridShown(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.Items.Count > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    Private Sub HandleEnterSubmit(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub NoOpHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub NoOpKeyHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub NoOpKeyHandler2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub NoOpHandler2(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Filters keys for amount fields: Backspace always passes, the first '.' passes while bdp is
    ''' clear, a leading '-' passes for Factor1 and Adjust1, and everything else goes through
    ''' AppSettings.IsNumber.
    ''' </summary>
    Private Sub HandleNumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        ' Leaving here before the flag checks means Backspace never resets bdp or bhp.
        If e.KeyChar = Chr(8) Then Exit Sub
        If Not sender.Text.Contains("") Then
            bdp = False
        End If
        ' A second '.' while bdp is set falls through to the IsNumber test below.
        If e.KeyChar = "."c And Not bdp Then
            bdp = True
            Exit Sub
        End If
        If sender.Equals(Factor1TextBox) Then
            If Not sender.Text.Contains("") Then
                bhp = False
            End If
            ' The minus is accepted only with the caret at position 0 and only once while bhp is
            ' set.
            If e.KeyChar = "-"c And Not bhp And sender.SelectionStart = 0 Then
                bhp = True
                Exit Sub
            End If
        End If
        If sender.Equals(Adjust1TextBox) Then
            If Not sender.Text.Contains("") Then
                bhp = False
            End If
            If e.KeyChar = "-"c And Not bhp And sender.SelectionStart = 0 Then
                bhp = True
                Exit Sub
            End If
        End If
        ' Rejected characters are replaced by Chr(0), so the text box gets a null character in
        ' place of the key.
        If Not AppSettings.IsNumber(Asc(e.KeyChar)) Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Enter only sends keys here, since its code lies outside the letter and digit ranges.
    ''' _barcodeBox, ProductCodeTextBox and _filterInput each open the same item lookup after
    ''' storing the typed character in SearchKey.
    ''' </summary>
    Private Sub HandleProductKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.SearchKey = e.KeyChar
            If sender.Equals(_barcodeBox) Then
                AppSettings.ItemSearchSource = ""
                My.Forms.ItemSearchForm.ShowDialog()
            End If
            If sender.Equals(ProductCodeTextBox) Then
                AppSettings.ItemSearchSource = ""
                My.Forms.ItemSearchForm.ShowDialog()
            End If
            If sender.Equals(_filterInput) Then
                AppSettings.ItemSearchSource = ""
                My.Forms.ItemSearchForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' During FormLoad 1, a type change clears the chosen product name and code, and the
    ''' TypeComboBox check can also reset UnitComboBox.
    ''' </summary>
    Private Sub HandleTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If FormLoad = 1 Then
            ProductNameLabel.Text = ""
            ProductCodeTextBox.Clear()
            If TypeComboBox.Text = "" Then
                UnitComboBox.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows a message and forces UnitComboBox to index 1 when both boxes are empty. e.Cancel is
    ''' never set, so focus still leaves; a list with fewer than two items makes the index
    ''' assignment throw.
    ''' </summary>
    Private Sub ValidateComboSelections(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If VatComboBox.Text = "" And UnitComboBox.Text = "" Then
            MsgBox("Mời bạn chọn Loại thanh toán/Chọn đoạn đường", MsgBoxStyle.Information)
            UnitComboBox.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Only the date parts are compared, so times on the same day never trigger it. The message
    ''' does not cancel validation, so a pickup after the return date is still kept.
    ''' </summary>
    Private Sub ValidateDateRange(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If PickupDatePicker.Value.Date > ReturnDatePicker.Value.Date Then
            MsgBox("Ngày Lấy là: " & PickupDatePicker.Value.Date & " mà Ngày trả lại là: " & ReturnDatePicker.Value.Date & " ???", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Uses PaymentTypeComboBox.SelectedIndex as the row number in table 0 of DS, so the combo
    ''' items must stay in the same order as those rows.
    ''' </summary>
    Private Sub LoadItemDetails(ByVal sender As Object, ByVal e As System.EventArgs)
        ' AndAlso binds looser than And, so this reads mode AndAlso (index set And FormLoad not
        ' -1); both sides of And are always evaluated.
        If AppSettings.CalculationMode = "" AndAlso Not PaymentTypeComboBox.SelectedIndex = -1 And Not FormLoad = -1 Then
            ' PaymentMethod values other than the two listed leave VatLabel and NoteLabel
            ' unchanged.
            Select Case DS.Tables(0).Rows(PaymentTypeComboBox.SelectedIndex)("PaymentMethod")
                Case "Tiền mặt"
                    VatLabel.Text = "VAT ( 0% )"
                    NoteLabel.Text = "VAT ( 0% )"
                Case "Chuyển khoản"
                    VatLabel.Text = "VAT ( 10% )"
                    NoteLabel.Text = "VAT ( 10% )"
            End Select
            SurchargeRateTextBox.Text = DS.Tables(0).Rows(PaymentTypeComboBox.SelectedIndex)("")
            Limit2TextBox.Text = DS.Tables(0).Rows(PaymentTypeComboBox.SelectedIndex)("")
            ' The new rates then flow through the full chain, so surcharge, discount, margin and
            ' net total all change.
            Call RecalculateTotals()
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the item lookup; F2 opens ItemEntryForm modelessly as an MDI child of SessionInfo.
    ''' </summary>
    Private Sub HandleQuantityKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.ItemSearchSource = ""
                My.Forms.ItemSearchForm.ShowDialog()
            Case Keys.F2
                My.Forms.ItemEntryForm.MdiParent = My.Forms.SessionInfo
                My.Forms.ItemEntryForm.Show()
        End Select
    End Sub

    Private Sub HandleBarcodeEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.ItemSearchSource = ""
        My.Forms.ItemSearchForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the item lookup only during FormLoad 1 and only when the sender is _barcodeBox itself.
    ''' </summary>
    Private Sub HandleBarcodeFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If FormLoad = 1 AndAlso sender Is _barcodeBox Then
            AppSettings.ItemSearchSource = ""
            My.Forms.ItemSearchForm.ShowDialog()
        End If
    End Sub

    Private Sub HandleProductKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.ItemSearchSource = ""
                My.Forms.ItemSearchForm.ShowDialog()
            Case Keys.F2
                My.Forms.ItemEntryForm.MdiParent = My.Forms.SessionInfo
                My.Forms.ItemEntryForm.Show()
        End Select
    End Sub

    Private Sub HandleProductEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.ItemSearchSource = ""
        My.Forms.ItemSearchForm.ShowDialog()
    End Sub

    Private Sub HandleProductFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If FormLoad = 1 AndAlso sender Is ProductCodeTextBox Then
            AppSettings.ItemSearchSource = ""
            My.Forms.ItemSearchForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the whole line section: both AppSettings coefficients, the two price labels
    ''' reset to 0, and every line input and result box. Escape moves focus to _cancelButton2.
    ''' </summary>
    Private Sub HandleLineKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                AppSettings.CoefficientLongPackage = 0
                AppSettings.CoefficientLongBubble = 0
                Price1Label.Text = 0
                Price2Label.Text = 0
                _filterInput.Text = ""
                _detailCodeInput.Text = ""
                SubtotalTextBox.Text = ""
                SpanTextBox.Text = ""
                GaugeTextBox.Text = ""
                LengthTextBox.Text = ""
                DetailRateTextBox.Text = ""
                LineBaseTextBox.Text = ""
                OffsetTextBox.Text = ""
                Surcharge2TextBox.Text = ""
                Surcharge3TextBox.Text = ""
                LineSumTextBox.Text = ""
            Case Keys.Escape
                _cancelButton2.Focus()
            Case Keys.F1
                AppSettings.ItemSearchSource = ""
                My.Forms.ItemSearchForm.ShowDialog()
        End Select
    End Sub

    Private Sub HandleFilterEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.ItemSearchSource = ""
        My.Forms.ItemSearchForm.ShowDialog()
    End Sub

    Private Sub HandleFilterFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If FormLoad = 1 AndAlso sender Is _filterInput Then
            AppSettings.ItemSearchSource = ""
            My.Forms.ItemSearchForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Start date is pickup date plus the duration in days; CDbl keeps fractions, so 2.5 lands 2
    ''' days and 12 hours later, and empty or non-numeric duration text throws.
    ''' </summary>
    Private Sub UpdateDueDate(ByVal sender As Object, ByVal e As System.EventArgs)
        StartDatePicker.Value = PickupDatePicker.Value.AddDays(CDbl(DurationTextBox.Text))
    End Sub

    ''' <summary>
    ''' Same computation as UpdateDueDate, so the start date follows whichever of the two inputs
    ''' changed last.
    ''' </summary>
    Private Sub HandlePickupDateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        StartDatePicker.Value = PickupDatePicker.Value.AddDays(CDbl(DurationTextBox.Text))
    End Sub

    ''' <summary>
    ''' Acts only when the grid has a selected row: the record is bound to the form, New, Edit and
    ''' Add are enabled, and Cancel and Delete are disabled.
    ''' </summary>
    Private Sub HandleGridSelectionEnabled(ByVal sender As Object, ByVal e As System.EventArgs)
        If RecordGridView.GetSelectedRows().Length <> 0 Then
            BindRecordToForm()
            _newButton.Enabled = True
            _editButton.Enabled = True
            _addButton.Enabled = True
            _cancelButton2.Enabled = False
            _deleteButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order after binding: a role index other than 0 needs HasPermission, then
    ''' CheckRight must pass, and only then does LoadCurrentRecord run. And does not short-circuit,
    ''' so HasPermission is called even for role index 0.
    ''' </summary>
    Private Sub HandleSaveClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If RecordGridView.GetSelectedRows().Length <> 0 Then
            BindRecordToForm()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasPermission("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CheckRight("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            LoadCurrentRecord()
        End If
    End Sub

    ''' <summary>
    ''' Same button-state change as HandleGridSelectionEnabled, but driven by key presses in the
    ''' grid.
    ''' </summary>
    Private Sub HandleGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If RecordGridView.GetSelectedRows().Length <> 0 Then
            BindRecordToForm()
            _newButton.Enabled = True
            _editButton.Enabled = True
            _addButton.Enabled = True
            _cancelButton2.Enabled = False
            _deleteButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the text as its parsed number, so "007.50" becomes "7.5"; non-numeric text throws
    ''' here.
    ''' </summary>
    Private Sub HandleSubtotalValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        sender.Text = CDbl(sender.Text)
    End Sub

    ''' <summary>
    ''' In the matching mode it first recomputes surcharge, discount, margin, subtotal and net total
    ''' locally; RecalculateTotals then runs in every mode and rewrites all of those except the
    ''' subtotal.
    ''' </summary>
    Private Sub HandleTotalsValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Select Case AppSettings.CalculationMode
            Case ""
            Case ""
                sender.Text = CDbl(sender.Text)
                SurchargeAmountTextBox.Text = Format(CDbl(BaseAmountTextBox.Text) * CDbl(SurchargeRateTextBox.Text) / 100, "")
                DiscountBox.Text = Format(CDbl(BaseAmountTextBox.Text) * CDbl(Limit2TextBox.Text) / 100, "")
                MarginTextBox.Text = Format(CDbl(BaseAmountTextBox.Text) + CDbl(SurchargeAmountTextBox.Text) + CDbl(DiscountBox.Text), AppSettings.TotalFormat)
                SubtotalTextBox.Text = CDbl(MarginTextBox.Text)
                NetTotalTextBox.Text = Format(CDbl(MarginTextBox.Text) - CDbl(Deduction1TextBox.Text) - CDbl(LineSumTextBox.Text) - CDbl(Fee1TextBox.Text) + CDbl(Adjust2TextBox.Text), AppSettings.TotalFormat)
        End Select
        Call RecalculateTotals()
    End Sub

    ''' <summary>
    ''' The offset and the two surcharges are the line base times the rates beside them (gauge,
    ''' length and detail rate, in percent). LineBaseTextBox must be set first because the other
    ''' three are taken from it. Example: subtotal 200 and span 50 give 100; then rates 10, 5 and 0
    ''' give 10, 5 and 0, so the line sum is 115.
    ''' </summary>
    Private Sub RecalculateLineAmounts(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        LineBaseTextBox.Text = Format(CDbl(SubtotalTextBox.Text) * CDbl(SpanTextBox.Text) / 100, "")
        OffsetTextBox.Text = Format(CDbl(LineBaseTextBox.Text) * CDbl(GaugeTextBox.Text) / 100, "")
        Surcharge2TextBox.Text = Format(CDbl(LineBaseTextBox.Text) * CDbl(LengthTextBox.Text) / 100, "")
        Surcharge3TextBox.Text = Format(CDbl(LineBaseTextBox.Text) * CDbl(DetailRateTextBox.Text) / 100, "")
        LineSumTextBox.Text = Format(CDbl(LineBaseTextBox.Text) + CDbl(OffsetTextBox.Text) + CDbl(Surcharge2TextBox.Text) + CDbl(Surcharge3TextBox.Text), "")
    End Sub

    ''' <summary>
    ''' Only the surcharge amount is refreshed; margin and net total keep their old text until
    ''' another handler recalculates them.
    ''' </summary>
    Private Sub HandleDiscountValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Select Case AppSettings.CalculationMode
            Case ""
            Case ""
                sender.Text = CDbl(sender.Text)
                SurchargeAmountTextBox.Text = Format(CDbl(BaseAmountTextBox.Text) * CDbl(SurchargeRateTextBox.Text) / 100, "")
        End Select
    End Sub

    ''' <summary>
    ''' Only the discount amount is refreshed; margin and net total stay as they were.
    ''' </summary>
    Private Sub HandleTaxValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Select Case AppSettings.CalculationMode
            Case ""
            Case ""
                sender.Text = CDbl(sender.Text)
                DiscountBox.Text = Format(CDbl(BaseAmountTextBox.Text) * CDbl(Limit2TextBox.Text) / 100, "")
        End Select
    End Sub

    ''' <summary>
    ''' Unlike the margin in HandleTotalsValidating, this one includes Factor1, Charge2 and Charge3.
    ''' Copying it into SubtotalTextBox makes it the input for the next RecalculateLineAmounts run.
    ''' </summary>
    Private Sub RecalculateGrandTotal(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        sender.Text = CDbl(sender.Text)
        MarginTextBox.Text = Format(CDbl(BaseAmountTextBox.Text) + CDbl(SurchargeAmountTextBox.Text) + CDbl(DiscountBox.Text) + CDbl(Factor1TextBox.Text) + CDbl(Charge2TextBox.Text) + CDbl(Charge3TextBox.Text), AppSettings.TotalFormat)
        SubtotalTextBox.Text = CDbl(MarginTextBox.Text)
        NetTotalTextBox.Text = Format(CDbl(MarginTextBox.Text) - CDbl(Deduction1TextBox.Text) - CDbl(LineSumTextBox.Text) - CDbl(Fee1TextBox.Text) + CDbl(Adjust2TextBox.Text), AppSettings.TotalFormat)
    End Sub

    ''' <summary>
    ''' Works like HandleNumericKeyPress with no minus-sign rule, and Backspace skips the filter
    ''' entirely.
    ''' </summary>
    Private Sub HandleRateKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            If Trim(sender.Text) = "" Then
                sender.Text = ""
            End If
            SendKeys.Send("")
        End If
        If e.KeyChar <> Chr(8) Then
            If Not sender.Text.Contains("") Then
                bdp = False
            End If
            If e.KeyChar = "."c And Not bdp Then
                bdp = True
                Exit Sub
            End If
            If Not AppSettings.IsNumber(Asc(e.KeyChar)) Then e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Example: cost 50 times quantity 4 gives a commission of 200; a rate of 5 gives a deduction
    ''' of 10 and a net of 190. Each later line reads back the formatted text of the one before.
    ''' </summary>
    Private Sub RecalculateCommission(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        CommissionTextBox.Text = Format(CDbl(_costBox.Text) * CDbl(CommissionQtyTextBox.Text), AppSettings.CurrencyFormat)
        CommissionDeductionTextBox.Text = Format(CDbl(CommissionTextBox.Text) * CDbl(CommissionRateTextBox.Text) / 100, AppSettings.PercentFormat)
        NetCommissionTextBox.Text = Format(CDbl(CommissionTextBox.Text) - CDbl(CommissionDeductionTextBox.Text), AppSettings.CurrencyFormat)
    End Sub

    ''' <summary>
    ''' Starts from the commission already shown, so a manually entered commission is kept.
    ''' </summary>
    Private Sub RecalculateNetCommission(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        CommissionDeductionTextBox.Text = Format(CDbl(CommissionTextBox.Text) * CDbl(CommissionRateTextBox.Text) / 100, AppSettings.PercentFormat)
        NetCommissionTextBox.Text = Format(CDbl(CommissionTextBox.Text) - CDbl(CommissionDeductionTextBox.Text), AppSettings.CurrencyFormat)
    End Sub

    ''' <summary>
    ''' Only the net changes, so a manually entered deduction is kept.
    ''' </summary>
    Private Sub UpdateNetCommission(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        NetCommissionTextBox.Text = Format(CDbl(CommissionTextBox.Text) - CDbl(CommissionDeductionTextBox.Text), AppSettings.CurrencyFormat)
    End Sub

    ''' <summary>
    ''' IIf evaluates both branches and cn_ID is a String, so a DBNull cell stores "0" and any other
    ''' value is stored as its text.
    ''' </summary>
    Private Sub HandleGridRowSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        cn_ID = IIf(IsDBNull(ItemGrid.CurrentCell.Value), 0, ItemGrid.CurrentCell.Value)
    End Sub
End Class
