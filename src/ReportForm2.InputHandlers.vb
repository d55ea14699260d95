' Event handlers for ReportForm2's grids, text boxes, combo boxes and buttons, followed by shared
' one-line wrappers over WinForms, DataSet and Visual Basic runtime calls. Grid handlers reload
' records and switch two button sets between states. The Escape handler rebuilds DetailGrid from
' the flagged ItemGrid rows, adding amounts fetched through _dataAccess scalar queries, and totals
' them into AddressTextBox and CountryTextBox. RecalculateAllocations then spends the
' AddressTextBox amount across DetailGrid rows in order. Key handlers filter typed characters or
' open SearchForm or EntryForm after setting shared AppSettings fields, and the save paths check
' three inputs in order, stopping at the first that fails.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class ReportForm2
    Inherits Form

    ''' <summary>
    ''' Reloads records and puts the buttons in the browse state: AddButton, DeleteButton and
    ''' CancelButton on, DeleteButton2 and CancelButton2 off. OnItemGridKeyDown and
    ''' OnCellClickValidated set the same state, so a change to this state must be made in all
    ''' three.
    ''' </summary>
    Private Sub OnItemGridCellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        LoadRecords()
        SetControlEnabled(AddButton, True)
        SetControlEnabled(DeleteButton, True)
        SetControlEnabled(CancelButton, True)
        SetControlEnabled(DeleteButton2, False)
        SetControlEnabled(CancelButton2, False)
    End Sub

    ''' <summary>
    ''' Any key down reloads, not just navigation keys, so each key press costs a full LoadRecords
    ''' call.
    ''' </summary>
    Private Sub OnItemGridKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        LoadRecords()
        SetControlEnabled(AddButton, True)
        SetControlEnabled(DeleteButton, True)
        SetControlEnabled(CancelButton, True)
        SetControlEnabled(DeleteButton2, False)
        SetControlEnabled(CancelButton2, False)
    End Sub

    ''' <summary>
    ''' The reload and button reset run first, so the browse state is set even when a permission
    ''' check below stops the method before edit mode.
    ''' </summary>
    Private Sub OnCellClickValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        LoadRecords()
        SetControlEnabled(AddButton, True)
        SetControlEnabled(DeleteButton, True)
        SetControlEnabled(CancelButton, True)
        SetControlEnabled(DeleteButton2, False)
        SetControlEnabled(CancelButton2, False)
        ' A role selection index other than 0 also needs the tax permission, while index 0 skips
        ' that need. And does not short-circuit, so HasTaxPermission is called even when the index
        ' is 0.
        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.HasTaxPermission("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' The update permission is needed for every role, so EnterEditMode is reached only when
        ' both checks pass.
        If Not AppSettings.HasUpdatePermission("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Refresh and reload requests both go to RefreshResults and behave the same.
    ''' </summary>
    Private Sub OnRefreshRequested(ByVal sender As Object, ByVal e As EventArgs)
        RefreshResults()
    End Sub

    Private Sub OnReloadRequested(ByVal sender As Object, ByVal e As EventArgs)
        RefreshResults()
    End Sub

    ''' <summary>
    ''' Only Escape (char 27) acts; every other key returns at once, leaving both grids untouched.
    ''' </summary>
    Private Sub OnGridEscapeRecalculate(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If GetKeyChar(e) <> ChrW(27) Then
            Exit Sub
        End If
        ' ItemGrid stays hidden until a save path calls DisplayControl(ItemGrid) again.
        SetControlVisible(ItemGrid, False)
        ' DetailGrid is emptied so it holds only rows copied in this pass. With ItemGrid empty,
        ' lastItem is -1, neither loop runs and both totals show 0.
        ClearRows(GridRows(DetailGrid))
        Dim lastItem As Integer = CountRows(GridRows(ItemGrid)) - 1
        Dim extraAmount As Double = 0
        For i As Integer = 0 To lastItem
            ' Reset for each row so an amount looked up for one row never carries over to the
            ' next.
            extraAmount = 0
            ' Only rows whose flag cell equals True under VB object equality are copied; other
            ' rows produce no detail row.
            If IsEqualObject(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")), True, False) Then
                AddRow(GridRows(DetailGrid))
                ' Copies ItemGrid cells by column position into the detail row just added, so
                ' DetailGrid needs at least as many columns as ItemGrid.
                For j As Integer = 0 To CountColumns(GridColumns(ItemGrid)) - 1
                    SetCellValue(CellAt(CellsOf(RowAt(GridRows(DetailGrid), CountRows(GridRows(DetailGrid)) - 1)), j), CellValue(CellAt(CellsOf(RowAt(GridRows(ItemGrid), i)), j)))
                Next
                ' One named cell is copied again by name after the positional copy.
                SetCellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), CountRows(GridRows(DetailGrid)) - 1)), ""), CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))
                ' Status lookups run only when _mode is 0. In any other mode the detail row keeps
                ' the values copied above.
                If _mode = 0 Then
                    ' Each status check takes the row's cell as a Double and passes it through
                    ' RoundValue and CInt, so a fractional id becomes a whole number before the
                    ' check.
                    If HasPendingItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        Dim typeText As String = ControlText(TypeComboBox)
                        If CompareText(typeText, "", False) <> 0 Then
                            If CompareText(typeText, "", False) = 0 Then
                                ' The query text joins fixed pieces, the AmountLabel number and
                                ' the row's cell value, and the scalar result goes through
                                ' ObjectVal into extraAmount.
                                _query = ConcatFour("", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))
                                extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                            End If
                        Else
                            _query = ConcatFour("", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))
                            extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                        End If
                    End If
                    ' The status checks are separate If blocks, not ElseIf. When several match,
                    ' each query runs and the last match sets extraAmount; for example, approved
                    ' and closed both true leave the closed query's value.
                    If HasApprovedItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatStrings(New String() {"", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))), ""})
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    If HasDeliveredItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatStrings(New String() {"", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))), ""})
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    If HasCancelledItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatStrings(New String() {"", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))), ""})
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    If HasExpiredItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatFour("", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    If HasArchivedItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatFour("", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    If HasLockedItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatStrings(New String() {"", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))), ""})
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    If HasOpenItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatStrings(New String() {"", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))), ""})
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    If HasClosedItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatStrings(New String() {"", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))), ""})
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    If HasReturnedItem(CInt(RoundValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))))) Then
                        _query = ConcatStrings(New String() {"", DoubleToString(ParseValue(ControlText(AmountLabel))), "", DoubleToString(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), "")))), ""})
                        extraAmount = ObjectVal(_dataAccess.GetScalar(_query))
                    End If
                    ' The detail amount becomes the item amount plus extraAmount. For example, 100
                    ' with an extra 15 gives 115, and with no matching status it stays 100.
                    SetCellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), CountRows(GridRows(DetailGrid)) - 1)), ""), ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(ItemGrid), i)), ""))) + extraAmount)
                End If
            End If
        Next
        ' Totals are taken from two named columns over every rebuilt detail row.
        Dim lastDetail As Integer = CountRows(GridRows(DetailGrid)) - 1
        Dim totalAmount As Double = 0
        Dim totalDiscount As Double = 0
        For k As Integer = 0 To lastDetail
            totalAmount += ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), k)), "")))
            totalDiscount += ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), k)), "")))
        Next
        ' Both totals pass through FormatValue before display, and focus then moves to
        ' AddressTextBox.
        SetControlText(AddressTextBox, FormatValue(totalAmount, ""))
        SetControlText(CountryTextBox, FormatValue(totalDiscount, ""))
        FocusControl(AddressTextBox)
    End Sub

    ''' <summary>
    ''' Enter (char 13) calls SendKeysText, and every other key passes through unchanged.
    ''' </summary>
    Private Sub OnInputEnterPressed(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            SendKeysText("")
        End If
    End Sub

    ''' <summary>
    ''' The sender is recoloured only when the code box and the type selection both pass. Each
    ''' failure shows a message and focuses the control that failed.
    ''' </summary>
    Private Sub OnPreviewClick(ByVal sender As Object, ByVal e As EventArgs)
        If CompareText(ControlText(CodeTextBox2), "", False) = 0 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(CodeTextBox2)
            Exit Sub
        End If
        ' A SelectedIndex of -1 means no item is chosen in the combo box.
        If GetSelectedIndex(TypeComboBox) = -1 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(TypeComboBox)
            Exit Sub
        End If
        ' Sets a member on the sender by name through late binding, the same call
        ' OnSetAquamarineClick makes.
        LateSetMember(sender, Nothing, "", New Object() {Color.Aquamarine}, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Enter also reaches the filter below, since it is not backspace, so whether it is cancelled
    ''' depends on IsNumericKey.
    ''' </summary>
    Private Sub OnNumericKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            SendKeysText("")
        End If
        ' Backspace (8) always passes. Any other character that IsNumericKey rejects becomes char
        ' 0, which cancels the key.
        If GetKeyChar(e) <> ChrW(8) AndAlso Not AppSettings.IsNumericKey(CharCode(GetKeyChar(e))) Then
            SetKeyChar(e, ChrW(0))
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a late-bound text member of the sender is trimmed and compared, and reset when it
    ''' matches, before SendKeysText runs.
    ''' </summary>
    Private Sub OnCodeKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            If CompareText(TrimText(ObjectToString(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing))), "", False) = 0 Then
                LateSetMember(sender, Nothing, "", New Object() {""}, Nothing, Nothing)
            End If
            SendKeysText("")
        End If
        ' Only A–Z (65–90), a–z (97–122) and 0–9 (48–57) go on; any other key, including Enter
        ' after its handling above, exits here. And binds tighter than Or, so each pair of bounds
        ' forms one range.
        If Not (CharCode(GetKeyChar(e)) >= 65 And CharCode(GetKeyChar(e)) <= 90 Or CharCode(GetKeyChar(e)) >= 97 And CharCode(GetKeyChar(e)) <= 122 Or CharCode(GetKeyChar(e)) >= 48 And CharCode(GetKeyChar(e)) <= 57) Then
            Exit Sub
        End If
        ' The typed character is stored in AppSettings.LastCharacter before any form opens.
        AppSettings.LastCharacter = CharToString(GetKeyChar(e))
        If IsSameObject(sender, CodeTextBox2) Then
            AppSettings.SearchMode = ""
            OpenForm(My.Forms.SearchForm)
        End If
        ' For CodeTextBox3 the search mode depends on the type combo text before SearchForm opens.
        If IsSameObject(sender, CodeTextBox3) Then
            Dim typeText As String = ControlText(TypeComboBox)
            If CompareText(typeText, "", False) <> 0 Then
                If CompareText(typeText, "", False) = 0 Then
                    AppSettings.SearchMode = ""
                End If
            Else
                AppSettings.SearchMode = ""
            End If
            OpenForm(My.Forms.SearchForm)
        End If
        If IsSameObject(sender, CityTextBox) Then
            AppSettings.SearchMode = ""
            OpenForm(My.Forms.SearchForm)
        End If
    End Sub

    ''' <summary>
    ''' Allows digits and a single decimal point; _decimalEntered records whether a point has
    ''' already been accepted.
    ''' </summary>
    Private Sub OnDecimalKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            SendKeysText("")
        End If
        If GetKeyChar(e) <> ChrW(8) Then
            ' A chain of two late-bound members is read from the sender. When the result is true,
            ' the flag is cleared so a point can be typed again.
            If ToFlag(ObjectToBoolean(LateGetMember(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), Nothing, "", New Object() {""}, Nothing, Nothing, Nothing))) Then
                _decimalEntered = False
            End If
            ' The first '.' sets the flag and returns before the numeric filter, so it is kept. A
            ' later '.' falls through and is cancelled unless IsNumericKey accepts it.
            If GetKeyChar(e) = "."c And Not _decimalEntered Then
                _decimalEntered = True
                Exit Sub
            End If
            If Not AppSettings.IsNumericKey(CharCode(GetKeyChar(e))) Then
                SetKeyChar(e, ChrW(0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Normalises the three amount boxes through ParseValue and FormatValue and sets the balance to
    ''' address minus country minus discount, e.g. 500 − 50 − 20 = 430.
    ''' </summary>
    Private Sub RecalculateAllocations(ByVal sender As Object, ByVal e As CancelEventArgs)
        SetControlText(AddressTextBox, FormatValue(ParseValue(ControlText(AddressTextBox)), ""))
        SetControlText(CountryTextBox, FormatValue(ParseValue(ControlText(CountryTextBox)), ""))
        SetControlText(DiscountTextBox, FormatValue(ParseValue(ControlText(DiscountTextBox)), ""))
        SetControlText(BalanceTextBox, FormatValue(ParseValue(ControlText(AddressTextBox)) - ParseValue(ControlText(CountryTextBox)) - ParseValue(ControlText(DiscountTextBox)), ""))
        ' remaining goes through FormatValue and back, so the comparisons use the displayed
        ' precision and not raw float noise.
        Dim remaining As Double = StringToDouble(FormatValue(ParseValue(ControlText(AddressTextBox)), ""))
        Dim exhausted As Boolean = False
        ' Walks the detail rows in order, spending remaining on each row's amount until it falls
        ' short.
        For i As Integer = 0 To CountRows(GridRows(DetailGrid)) - 1
            If Not exhausted Then
                ' The three comparisons are separate If blocks against the same remaining value.
                ' With remaining 200 and a row amount of 100, only the greater-than branch runs.
                If remaining > ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""))) Then
                    SetCellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""), "")
                End If
                ' Falling short writes the shortfall, e.g. amount 150 with remaining 100 gives 50,
                ' and sets exhausted, so later rows take the Else branch.
                If remaining < ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""))) Then
                    SetCellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""), FormatValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""))) - remaining, ""))
                    exhausted = True
                End If
                If remaining = ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""))) Then
                    SetCellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""), "")
                End If
                ' remaining drops by the row amount and is rounded again through FormatValue.
                remaining = StringToDouble(FormatValue(remaining - ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""))), ""))
            Else
                ' Once exhausted, later rows are only reformatted and never reduced.
                SetCellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""), FormatValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""))), ""))
            End If
            ' Every row, exhausted or not, gets a named cell set to the formatted difference of
            ' two other named cells.
            SetCellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""), FormatValue(ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""))) - ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), ""))), ""))
        Next
    End Sub

    ''' <summary>
    ''' Empty, so attaching it to an event changes nothing.
    ''' </summary>
    Private Sub OnClosingNoOp(ByVal sender As Object, ByVal e As CancelEventArgs)
    End Sub

    ''' <summary>
    ''' Non-blank trimmed phone text is joined after a fixed prefix into CodeTextBox. Blank text
    ''' leaves CodeTextBox as it was.
    ''' </summary>
    Private Sub OnAmountValidating(ByVal sender As Object, ByVal e As CancelEventArgs)
        If TextLength(TrimText(ControlText(PhoneTextBox))) > 0 Then
            SetControlText(CodeTextBox, ConcatTwo("", TrimText(ControlText(PhoneTextBox))))
        End If
    End Sub

    ''' <summary>
    ''' Sets a late-bound member on the sender to True, then turns another member's -1 into 0, so
    ''' that member never stays at -1 after load.
    ''' </summary>
    Private Sub OnLoadApplyDefaults(ByVal sender As Object, ByVal e As EventArgs)
        LateSetMember(sender, Nothing, "", New Object() {True}, Nothing, Nothing)
        If IsEqualObject(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), -1, False) Then
            LateSetMember(sender, Nothing, "", New Object() {0}, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' F1 opens SearchForm. F2 sets AppSettings.OpenedFromLookup and LookupSource, gives EntryForm
    ''' its owner through SetOwnerForm and shows it. Other keys are ignored. OnPrintFunctionKey and
    ''' OnTypeGridFunctionKey repeat this pattern.
    ''' </summary>
    Private Sub OnItemGridFunctionKey(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F1
                AppSettings.SearchMode = ""
                OpenForm(My.Forms.SearchForm)
            Case Keys.F2
                AppSettings.OpenedFromLookup = True
                AppSettings.LookupSource = ""
                SetOwnerForm(My.Forms.EntryForm, My.Forms.SessionInfo)
                DisplayControl(My.Forms.EntryForm)
        End Select
    End Sub

    ''' <summary>
    ''' Sets only the search mode before opening SearchForm, like OnPrintClick.
    ''' </summary>
    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.SearchMode = ""
        OpenForm(My.Forms.SearchForm)
    End Sub

    ''' <summary>
    ''' Same as the item grid handler, except that F1 picks the search mode from the type combo
    ''' text.
    ''' </summary>
    Private Sub OnTypeGridFunctionKey(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim keyCode As Keys = GetKeyCode(e)
        Select Case keyCode
            Case Keys.F1
                Dim typeText As String = ControlText(TypeComboBox)
                If CompareText(typeText, "", False) <> 0 Then
                    If CompareText(typeText, "", False) = 0 Then
                        AppSettings.SearchMode = ""
                    End If
                Else
                    AppSettings.SearchMode = ""
                End If
                OpenForm(My.Forms.SearchForm)
            Case Keys.F2
                AppSettings.OpenedFromLookup = True
                AppSettings.LookupSource = ""
                SetOwnerForm(My.Forms.EntryForm, My.Forms.SessionInfo)
                DisplayControl(My.Forms.EntryForm)
        End Select
    End Sub

    ''' <summary>
    ''' Every selection change opens SearchForm, after a search mode chosen from the type combo
    ''' text.
    ''' </summary>
    Private Sub OnTypeSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim typeText As String = ControlText(TypeComboBox)
        If CompareText(typeText, "", False) <> 0 Then
            If CompareText(typeText, "", False) = 0 Then
                AppSettings.SearchMode = ""
            End If
        Else
            AppSettings.SearchMode = ""
        End If
        OpenForm(My.Forms.SearchForm)
    End Sub

    ''' <summary>
    ''' F1 and F2 here do exactly what they do in OnItemGridFunctionKey.
    ''' </summary>
    Private Sub OnPrintFunctionKey(ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F1
                AppSettings.SearchMode = ""
                OpenForm(My.Forms.SearchForm)
            Case Keys.F2
                AppSettings.OpenedFromLookup = True
                AppSettings.LookupSource = ""
                SetOwnerForm(My.Forms.EntryForm, My.Forms.SessionInfo)
                DisplayControl(My.Forms.EntryForm)
        End Select
    End Sub

    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.SearchMode = ""
        OpenForm(My.Forms.SearchForm)
    End Sub

    ''' <summary>
    ''' F1 runs the same checks and save sequence as OnSaveClick, so the two must change together.
    ''' </summary>
    Private Sub OnSaveOnF1(ByVal sender As Object, ByVal e As KeyEventArgs)
        If GetKeyCode(e) = Keys.F1 Then
            If CompareText(TrimText(ControlText(CodeTextBox2)), "", False) = 0 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(CodeTextBox2)
                Exit Sub
            End If
            ' The type check fails when nothing is selected or its text matches a fixed value. The
            ' match result goes through BooleanToString, TrimText and StringToBoolean and comes
            ' back as the same Boolean. Or evaluates both sides.
            If GetSelectedIndex(TypeComboBox) = -1 Or StringToBoolean(TrimText(BooleanToString(CompareText(ControlText(TypeComboBox), "", False) = 0))) Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(TypeComboBox)
                Exit Sub
            End If
            If CompareText(TrimText(ControlText(CodeTextBox3)), "", False) = 0 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(CodeTextBox3)
                Exit Sub
            End If
            ' After SaveEntries, ItemGrid is shown and focused again, undoing the hide done by the
            ' Escape handler.
            SaveEntries()
            DisplayControl(ItemGrid)
            FocusControl(ItemGrid)
        End If
    End Sub

    ''' <summary>
    ''' The CodeLabel number 12 enables five controls and 13 disables them; any other value leaves
    ''' them as they are.
    ''' </summary>
    Private Sub OnCategoryChanged(ByVal sender As Object, ByVal e As EventArgs)
        Select Case ParseValue(ControlText(CodeLabel))
            Case 12
                SetControlEnabled(RemarkLabel, True)
                SetControlEnabled(PhoneTextBox, True)
                SetControlEnabled(UnitLabel, True)
                SetControlEnabled(CityTextBox, True)
                SetControlEnabled(DetailLabel, True)
            Case 13
                SetControlEnabled(RemarkLabel, False)
                SetControlEnabled(PhoneTextBox, False)
                SetControlEnabled(UnitLabel, False)
                SetControlEnabled(CityTextBox, False)
                SetControlEnabled(DetailLabel, False)
        End Select
    End Sub

    ''' <summary>
    ''' Both outcomes make ReportComboBox visible, so every change shows it.
    ''' </summary>
    Private Sub OnTypeComboChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CompareText(ControlText(TypeComboBox), "", False) = 0 Then
            SetControlVisible(ReportComboBox, True)
            Exit Sub
        End If
        SetControlVisible(ReportComboBox, True)
    End Sub

    ''' <summary>
    ''' Four fixed subtype values hide three DetailGrid and three ItemGrid columns. Nothing in this
    ''' handler shows them again.
    ''' </summary>
    Private Sub OnSubtypeChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim subtypeText As String = ControlText(ReportComboBox)
        If StringsEqual(subtypeText, "") OrElse StringsEqual(subtypeText, "") OrElse StringsEqual(subtypeText, "") OrElse StringsEqual(subtypeText, "") Then
            SetColumnVisible(ColumnNamed(GridColumns(DetailGrid), ""), False)
            SetColumnVisible(ColumnNamed(GridColumns(DetailGrid), ""), False)
            SetColumnVisible(ColumnNamed(GridColumns(DetailGrid), ""), False)
            SetColumnVisible(ColumnNamed(GridColumns(ItemGrid), ""), False)
            SetColumnVisible(ColumnNamed(GridColumns(ItemGrid), ""), False)
            SetColumnVisible(ColumnNamed(GridColumns(ItemGrid), ""), False)
        End If
        ' One of two header sets is then applied, each renaming two columns in each grid.
        If CompareText(ControlText(ReportComboBox), "", False) = 0 Then
            SetColumnHeader(ColumnNamed(GridColumns(DetailGrid), ""), "")
            SetColumnHeader(ColumnNamed(GridColumns(DetailGrid), ""), "")
            SetColumnHeader(ColumnNamed(GridColumns(ItemGrid), ""), "")
            SetColumnHeader(ColumnNamed(GridColumns(ItemGrid), ""), "")
            Exit Sub
        End If
        SetColumnHeader(ColumnNamed(GridColumns(DetailGrid), ""), "")
        SetColumnHeader(ColumnNamed(GridColumns(DetailGrid), ""), "")
        SetColumnHeader(ColumnNamed(GridColumns(ItemGrid), ""), "")
        SetColumnHeader(ColumnNamed(GridColumns(ItemGrid), ""), "")
    End Sub

    ''' <summary>
    ''' The keys from GetModifierKeys must equal Keys.Control exactly, so Ctrl+Shift+S does not
    ''' match.
    ''' </summary>
    Private Sub OnCtrlSaveKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If GetModifierKeys() = Keys.Control AndAlso GetKeyCode(e) = Keys.S Then
            SaveWithShortcut(sender)
        End If
    End Sub

    ''' <summary>
    ''' Passes the QuantityLabel and StatusLabel numbers as Integers, with the user and session ids,
    ''' to SaveFormSettings, then shows AppSettings.LastSavedValue and LastSavedText in NoteLabel.
    ''' </summary>
    Private Sub OnFormClosingSaveSettings(ByVal sender As Object, ByVal e As CancelEventArgs)
        AppSettings.SaveFormSettings(CInt(RoundValue(ParseValue(ControlText(QuantityLabel)))), "", CInt(RoundValue(ParseValue(ControlText(StatusLabel)))), AppSettings.UserId, AppSettings.SessionId)
        SetControlText(NoteLabel, ConcatThree(DoubleToString(AppSettings.LastSavedValue), "", AppSettings.LastSavedText))
    End Sub

    ''' <summary>
    ''' Refills ReportComboBox using a filter text built around AppSettings.CompanyId, chosen by the
    ''' type combo text.
    ''' </summary>
    Private Sub OnSubtypeValidating(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim typeText As String = ControlText(TypeComboBox)
        If CompareText(typeText, "", False) <> 0 Then
            If CompareText(typeText, "", False) = 0 Then
                FillFilterComboBox(ReportComboBox, ConcatThree("", IntToString(AppSettings.CompanyId), ""))
            End If
        Else
            FillFilterComboBox(ReportComboBox, ConcatThree("", IntToString(AppSettings.CompanyId), ""))
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the current row's difference cell, then sums one named column over all rows.
    ''' AddressTextBox gets the unformatted total, while the balance is formatted, e.g. 300 − 40 −
    ''' 10 = 250.
    ''' </summary>
    Private Sub OnDetailCellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        SetCellValue(CellNamed(CellsOf(CurrentRowOf(DetailGrid)), ""), FormatValue(ObjectToDouble(CellValue(CellNamed(CellsOf(CurrentRowOf(DetailGrid)), ""))) - ObjectToDouble(CellValue(CellNamed(CellsOf(CurrentRowOf(DetailGrid)), ""))), ""))
        Dim total As Double = 0
        For i As Integer = 0 To CountRows(GridRows(DetailGrid)) - 1
            total += ObjectToDouble(CellValue(CellNamed(CellsOf(RowAt(GridRows(DetailGrid), i)), "")))
        Next
        SetControlText(AddressTextBox, DoubleToString(total))
        SetControlText(BalanceTextBox, FormatValue(ParseValue(ControlText(AddressTextBox)) - ParseValue(ControlText(CountryTextBox)) - ParseValue(ControlText(DiscountTextBox)), ""))
    End Sub

    ''' <summary>
    ''' Add and remove both call ModifyRows with the AmountLabel number as an Integer; only the
    ''' second argument differs, True here and False in OnRemoveRowClick.
    ''' </summary>
    Private Sub OnAddRowClick(ByVal sender As Object, ByVal e As EventArgs)
        ModifyRows(CInt(RoundValue(ParseValue(ControlText(AmountLabel)))), True, True, "", "", False)
    End Sub

    Private Sub OnRemoveRowClick(ByVal sender As Object, ByVal e As EventArgs)
        ModifyRows(CInt(RoundValue(ParseValue(ControlText(AmountLabel)))), False, True, "", "", False)
    End Sub

    ''' <summary>
    ''' Renames three columns in each grid only when the report combo text matches a fixed value.
    ''' </summary>
    Private Sub OnTypeValidatingDefaults(ByVal sender As Object, ByVal e As CancelEventArgs)
        If CompareText(ControlText(ReportComboBox), "", False) = 0 Then
            SetColumnHeader(ColumnNamed(GridColumns(DetailGrid), ""), "")
            SetColumnHeader(ColumnNamed(GridColumns(DetailGrid), ""), "")
            SetColumnHeader(ColumnNamed(GridColumns(DetailGrid), ""), "")
            SetColumnHeader(ColumnNamed(GridColumns(ItemGrid), ""), "")
            SetColumnHeader(ColumnNamed(GridColumns(ItemGrid), ""), "")
            SetColumnHeader(ColumnNamed(GridColumns(ItemGrid), ""), "")
        End If
    End Sub

    ''' <summary>
    ''' Sets a late-bound member of the sender to Aquamarine; OnSetWhiteClick sets the same member
    ''' to White.
    ''' </summary>
    Private Sub OnSetAquamarineClick(ByVal sender As Object, ByVal e As EventArgs)
        LateSetMember(sender, Nothing, "", New Object() {Color.Aquamarine}, Nothing, Nothing)
    End Sub

    Private Sub OnSetWhiteClick(ByVal sender As Object, ByVal e As EventArgs)
        LateSetMember(sender, Nothing, "", New Object() {Color.White}, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Checks the code box, then the type selection, then the second code box, stopping at the
    ''' first failure with a message and focus on that control before SaveEntries runs.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        If CompareText(TrimText(ControlText(CodeTextBox2)), "", False) = 0 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(CodeTextBox2)
            Exit Sub
        End If
        If GetSelectedIndex(TypeComboBox) = -1 Or StringToBoolean(TrimText(BooleanToString(CompareText(ControlText(TypeComboBox), "", False) = 0))) Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(TypeComboBox)
            Exit Sub
        End If
        If CompareText(TrimText(ControlText(CodeTextBox3)), "", False) = 0 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(CodeTextBox3)
            Exit Sub
        End If
        SaveEntries()
        DisplayControl(ItemGrid)
        FocusControl(ItemGrid)
    End Sub

    ''' <summary>
    ''' Each shared helper below wraps one framework call and adds no checks, so a Nothing argument
    ''' fails just as the wrapped call would.
    ''' </summary>
    Friend Shared Sub AddLoadHandler(ByVal form As Form, ByVal handler As EventHandler)
        AddHandler form.Load, handler
    End Sub

    Friend Shared Function CreateDataSet() As DataSet
        Return New DataSet()
    End Function

    ''' <summary>
    ''' Calling Dispose on Nothing throws NullReferenceException.
    ''' </summary>
    Friend Shared Sub DisposeObject(ByVal target As IDisposable)
        target.Dispose()
    End Sub

    Friend Shared Function CreateContainer() As Container
        Return New Container()
    End Function

    Friend Shared Function CreateCellStyle() As DataGridViewCellStyle
        Return New DataGridViewCellStyle()
    End Function

    Friend Shared Function CreateButton() As Button
        Return New Button()
    End Function

    Friend Shared Function CreateLabel() As Label
        Return New Label()
    End Function

    Friend Shared Function CreateGroupBox() As GroupBox
        Return New GroupBox()
    End Function

    Friend Shared Function CreateTextBox() As TextBox
        Return New TextBox()
    End Function

    Friend Shared Function CreateComboBox() As ComboBox
        Return New ComboBox()
    End Function

    Friend Shared Function CreateDateTimePicker() As DateTimePicker
        Return New DateTimePicker()
    End Function

    Friend Shared Function CreateDataGridView() As DataGridView
        Return New DataGridView()
    End Function

    ''' <summary>
    ''' The menu is created on the given container, so disposing that container also disposes the
    ''' menu.
    ''' </summary>
    Friend Shared Function CreateContextMenu(ByVal container As IContainer) As ContextMenuStrip
        Return New ContextMenuStrip(container)
    End Function

    Friend Shared Function CreateMenuItem() As ToolStripMenuItem
        Return New ToolStripMenuItem()
    End Function

    Friend Shared Function CreateTextColumn() As DataGridViewTextBoxColumn
        Return New DataGridViewTextBoxColumn()
    End Function

    Friend Shared Function CreateCheckColumn() As DataGridViewCheckBoxColumn
        Return New DataGridViewCheckBoxColumn()
    End Function

    Friend Shared Function CreateGridView() As DevExpress.XtraGrid.Views.Grid.GridView
        Return New DevExpress.XtraGrid.Views.Grid.GridView()
    End Function

    ''' <summary>
    ''' Same call as SuspendParentLayout; both only suspend layout on the given control.
    ''' </summary>
    Friend Shared Sub SuspendControlLayout(ByVal target As Control)
        target.SuspendLayout()
    End Sub

    Friend Shared Sub BeginInitialize(ByVal target As ISupportInitialize)
        target.BeginInit()
    End Sub

    Friend Shared Sub SuspendParentLayout(ByVal target As Control)
        target.SuspendLayout()
    End Sub

    Friend Shared Sub SetAnchor(ByVal target As Control, ByVal anchor As AnchorStyles)
        target.Anchor = anchor
    End Sub

    Friend Shared Function GetControlColor() As Color
        Return SystemColors.Control
    End Function

    Friend Shared Sub SetBackColor(ByVal target As Control, ByVal color As Color)
        target.BackColor = color
    End Sub

    ''' <summary>
    ''' Arguments go straight to the Font constructor, which throws on an invalid size.
    ''' </summary>
    Friend Shared Function CreateFont(ByVal familyName As String, ByVal emSize As Single, ByVal style As FontStyle, ByVal unit As GraphicsUnit, ByVal gdiCharSet As Byte) As Font
        Return New Font(familyName, emSize, style, unit, gdiCharSet)
    End Function

    Friend Shared Sub SetFont(ByVal target As Control, ByVal font As Font)
        target.Font = font
    End Sub

    Friend Shared Sub SetImage(ByVal target As ButtonBase, ByVal image As Image)
        target.Image = image
    End Sub

    Friend Shared Function IntToString(ByVal value As Integer) As String
        Return CStr(value)
    End Function

    Friend Shared Function ConcatThree(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return first & second & third
    End Function

    ''' <summary>
    ''' CInt rounds halves to even, e.g. 2.5 gives 2 and 3.5 gives 4, and throws on text that is not
    ''' numeric.
    ''' </summary>
    Friend Shared Function ToInt(ByVal value As Object) As Integer
        Return CInt(value)
    End Function

    Friend Shared Sub ClearDataSet(ByVal data As DataSet)
        data.Clear()
    End Sub

    Friend Shared Function ConcatFour(ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String) As String
        Return first & second & third & fourth
    End Function

    Friend Shared Function GetTables(ByVal data As DataSet) As DataTableCollection
        Return data.Tables
    End Function

    ''' <summary>
    ''' An index outside the collection throws instead of returning Nothing.
    ''' </summary>
    Friend Shared Function GetTable(ByVal tables As DataTableCollection, ByVal index As Integer) As DataTable
        Return tables(index)
    End Function

    Friend Shared Function GetRows(ByVal table As DataTable) As DataRowCollection
        Return table.Rows
    End Function

    ''' <summary>
    ''' Takes the shared base type, so both table and row collections can be counted.
    ''' </summary>
    Friend Shared Function GetCount(ByVal collection As InternalDataCollectionBase) As Integer
        Return collection.Count
    End Function

    Friend Shared Function GetRow(ByVal rows As DataRowCollection, ByVal index As Integer) As DataRow
        Return rows(index)
    End Function

    ''' <summary>
    ''' A database null comes back as DBNull.Value, not Nothing.
    ''' </summary>
    Friend Shared Function GetCellValue(ByVal row As DataRow, ByVal columnName As String) As Object
        Return row(columnName)
    End Function

    ''' <summary>
    ''' With textCompare False, strings are compared by binary value, which is how the Escape
    ''' handler tests its flag cell against True.
    ''' </summary>
    Friend Shared Function IsEqualObject(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
        Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function

    ''' <summary>
    ''' &amp; on two Objects is resolved at run time and joins both values as strings.
    ''' </summary>
    Friend Shared Function ConcatObjects(ByVal left As Object, ByVal right As Object) As Object
        Return left & right
    End Function
End Class
