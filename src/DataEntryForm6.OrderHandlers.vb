' Backs an order entry form. It checks the header fields and the first grid line, runs a scalar
' query to look for a clashing code, and saves through SaveRecord or SaveLines. LoadOrderState
' then reads AppSettings.FormAction to decide whether to copy the form's values into the order
' list's focused row and close, or to reload details and clear. Grid edits follow a chain:
' OnCellEdited raises _gridChanged, OnCellValueChanged reformats cells and calls ApplyLineTotals,
' and that calls RecalculateTotals, which derives the header total boxes. Several handlers share
' _editMode, _commandText, _command and _gridChanged, and key handlers move focus through
' SendKeys.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class DataEntryForm6
    Inherits Form

    ''' <summary>
    ''' Lookup whose Text is written back by SaveOrder and whose EditValue must be non-blank for
    ''' SubmitOrder to proceed; F5 in OnLookUpKeyDown rebuilds its list.
    ''' </summary>
    Friend _accountLookUp As LookUpEdit

    ''' <summary>
    ''' Every value goes into the OrdersTable row that the list's focused row handle shows. The
    ''' order list must still be focused on the order being edited when this
    ''' runs, or another order's row is overwritten.
    ''' </summary>
    Public Sub SaveOrder()
        ' Each assignment looks the row up again from FocusedRowHandle. Val turns box text into a
        ' Double and stops at the first character it can't read, so "12abc" stores 12 and an empty
        ' box stores 0.
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadE(Of String)(4185947868UI)) = Val(CodeBox.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(3127219152UI)) = Trim(FilterLookUp.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadC(Of String)(1327690115UI)) = DatePicker.Text
        ' From here on, header values are taken from grid row 0 only, so any later grid lines do
        ' not reach the order list row.
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadE(Of String)(167417966UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadA(Of String)(275206629UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(2682165728UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadE(Of String)(3525470112UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadC(Of String)(2678339182UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadE(Of String)(718430872UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadE(Of String)(1831610422UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadE(Of String)(1831610422UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadE(Of String)(2206376482UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadB(Of String)(1409542244UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadA(Of String)(595034885UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadA(Of String)(595034885UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(2464649211UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadC(Of String)(2372623543UI))
        ' CreatedBox holds the summed total produced by RecalculateTotals, so that method must
        ' have run for this value to be current.
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadC(Of String)(2334527132UI)) = Val(CreatedBox.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(2863890983UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadE(Of String)(902116469UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadA(Of String)(3120878179UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadC(Of String)(2944507338UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadE(Of String)(2792633491UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadB(Of String)(2832339761UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(395471513UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadC(Of String)(2921359277UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadA(Of String)(3438585369UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadE(Of String)(4193377842UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(3890128240UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadE(Of String)(273176606UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadC(Of String)(781349804UI)) = MainGridView.GetRowCellValue(0, ProtectedText.ReadA(Of String)(657056657UI))
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(3574028956UI)) = StatusCombo.Text
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(1057173024UI)) = TypeCombo.Text
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadA(Of String)(3179100786UI)) = _customerLookUp.EditValue
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadE(Of String)(3189663142UI)) = _accountLookUp.Text
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(2534048796UI)) = Val(AmountBox2.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadA(Of String)(3114233674UI)) = Val(FilterBox.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadE(Of String)(1367789998UI)) = Val(CategoryBox.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(4103385167UI)) = Val(ReferenceBox.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(237894847UI)) = Val(DiscountBox.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(1007240670UI)) = Val(AmountBox.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadC(Of String)(3727165112UI)) = Val(QuantityBox.Text)

        ' Exactly one of three columns receives the CreatedBox total, depending on TypeCombo, and
        ' the other two are zeroed. If the text matches none of the cases, all three keep whatever
        ' the row held before.
        Select Case TypeCombo.Text
            Case ProtectedText.ReadD(Of String)(2910854030UI)
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadC(Of String)(841189211UI)) = Val(CreatedBox.Text)
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadC(Of String)(2384715756UI)) = 0
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadC(Of String)(871085911UI)) = 0
            ' The column zeroed here is the same one the third case fills with the total, so
            ' switching type between these two cases moves the amount instead of leaving it in
            ' both.
            Case ProtectedText.ReadD(Of String)(511314253UI)
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(3055373007UI)) = 0
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(123555740UI)) = Val(CreatedBox.Text)
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(2780151771UI)) = 0
            Case ProtectedText.ReadD(Of String)(2826792108UI)
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(3612237263UI)) = 0
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadD(Of String)(2610845166UI)) = 0
                My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(2780151771UI)) = Val(CreatedBox.Text)
        End Select

        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadB(Of String)(108473812UI)) = Val(UpdatedBox.Text)
        My.Forms.OrderListForm.OrdersView.GetDataRow(My.Forms.OrderListForm.OrdersView.FocusedRowHandle)(ProtectedText.ReadE(Of String)(1429003902UI)) = Val(OwnerBox.Text)
        ' The list form commits and redraws only after every column is written, so it shows the
        ' complete set of new values at once.
        My.Forms.OrderListForm.AcceptEdits()
        My.Forms.OrderListForm.RefreshList()
        MsgBox(ProtectedText.ReadB(Of String)(4219519110UI), MsgBoxStyle.Information)
        ' Clearing FormAction stops a later LoadOrderState call from saving the list row a second
        ' time.
        AppSettings.FormAction = ""
    End Sub

    ''' <summary>
    ''' Called at the end of SubmitOrder after the record is stored. One FormAction value copies the
    ''' form into the order list and closes the form. Another reloads the details from
    ''' SearchCaptionLabel's number, clears the inputs and, in edit mode 1, runs SaveRecord2 again.
    ''' Any other value leaves the form open and unchanged.
    ''' </summary>
    Public Sub LoadOrderState()
        Select Case AppSettings.FormAction
            Case ProtectedText.ReadE(Of String)(2564640137UI)
                Call SaveOrder()
                Close()
            Case ProtectedText.ReadC(Of String)(299639746UI)
                ' The caption is parsed with Val and then CInt, so "7" gives 7 and a blank or
                ' non-numeric caption searches with 0.
                Call SearchDetails(AppSettings.DefaultFilter, CInt(Val(SearchCaptionLabel.Text)), 0)
                Call ClearInputs()
                If _editMode = 1 Then
                    Call SaveRecord2()
                End If
        End Select
    End Sub

    Public Sub ResetAndClose()
        ' FormAction is cleared before closing so no pending action survives the close;
        ' OnFormClosing clears it as well.
        AppSettings.FormAction = ""
        Close()
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs)
        ' The date picker is limited to the configured period before SaveRecord2 runs, and only
        ' after that are the two saved grid layouts restored.
        DatePicker.MinDate = AppSettings.PeriodStart
        DatePicker.MaxDate = AppSettings.PeriodEnd
        Call SaveRecord2()
        AppSettings.RestoreGridLayout(MainGridView, ProtectedText.ReadE(Of String)(3358787209UI))
        AppSettings.RestoreGridLayout(DetailView, ProtectedText.ReadD(Of String)(3842294763UI))
    End Sub

    Private Sub OnRefreshItems(sender As Object, e As EventArgs)
        Call ResetForm()
    End Sub

    ''' <summary>
    ''' Both checks read the focused detail row. A zero in either column shows a message and stops,
    ''' so SetNewRecordState runs only when both values are non-zero.
    ''' </summary>
    Private Sub CheckLineItems(sender As Object, e As EventArgs)
        If DetailView.GetFocusedRowCellValue(ProtectedText.ReadE(Of String)(2644209551UI)) = 0 Then
            MsgBox(ProtectedText.ReadE(Of String)(1761455742UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        If DetailView.GetFocusedRowCellValue(ProtectedText.ReadB(Of String)(1013440878UI)) = 0 Then
            MsgBox(ProtectedText.ReadE(Of String)(3995209708UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        Call SetNewRecordState()
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order, and the first failure shows a message, focuses the
    ''' offending control and stops. The duplicate query therefore runs only once every required
    ''' field is filled.
    ''' </summary>
    Private Sub SubmitOrder(sender As Object, e As EventArgs)
        If FilterLookUp.EditValue = "" Then
            MsgBox(ProtectedText.ReadE(Of String)(883769736UI), MsgBoxStyle.Information)
            FilterLookUp.Focus()
            Exit Sub
        End If
        If CodeBox.Text = "" Then
            MsgBox(ProtectedText.ReadA(Of String)(1869113135UI), MsgBoxStyle.Information)
            CodeBox.Focus()
            Exit Sub
        End If
        If Trim(TypeCombo.Text) = "" Then
            MsgBox(ProtectedText.ReadB(Of String)(537963454UI), MsgBoxStyle.Information)
            TypeCombo.Focus()
            Exit Sub
        End If
        ' Because of AndAlso, the Yes/No prompt appears only when the amount is zero. Any answer
        ' other than Yes returns the user to the amount box, and Yes lets a zero amount through.
        If Val(AmountBox2.Text) = 0 AndAlso MsgBox(ProtectedText.ReadA(Of String)(1314367154UI), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            AmountBox2.Focus()
            Exit Sub
        End If
        If Trim(_customerLookUp.EditValue) = "" Then
            MsgBox(ProtectedText.ReadC(Of String)(3990362033UI), MsgBoxStyle.Information)
            _customerLookUp.Focus()
            Exit Sub
        End If
        If Trim(_accountLookUp.EditValue) = "" Then
            MsgBox(ProtectedText.ReadB(Of String)(3386952868UI), MsgBoxStyle.Information)
            _accountLookUp.Focus()
            Exit Sub
        End If
        If IsDuplicateOrder() Then
            MsgBox(ProtectedText.ReadE(Of String)(2518409059UI), MsgBoxStyle.Critical)
            CodeBox.Focus()
            Exit Sub
        End If
        ' Grid row 0 must have this column filled; OnCodeLeave enforces the same cell while the
        ' user is typing.
        If Trim(MainGridView.GetRowCellValue(0, ProtectedText.ReadC(Of String)(4216568160UI))) = "" Then
            MsgBox(ProtectedText.ReadD(Of String)(3668461011UI), MsgBoxStyle.Information)
            MainGrid.Focus()
            Exit Sub
        End If

        ' An edit mode of 1 takes the SaveRecord path and every other mode saves through
        ' SaveLines. Both paths then hand over to LoadOrderState.
        If _editMode = 1 Then
            Call SaveRecord()
        Else
            Call SaveLines()
        End If
        Call LoadOrderState()
    End Sub

    Private Sub ConfirmAndPost(sender As Object, e As EventArgs)
        ' Posting is refused when the first column holds a value and the second is above zero.
        ' CDbl runs only after the DBNull test has passed, because AndAlso short-circuits.
        If Not IsDBNull(DetailView.GetFocusedRowCellValue(ProtectedText.ReadD(Of String)(3284813957UI))) AndAlso CDbl(DetailView.GetFocusedRowCellValue(ProtectedText.ReadE(Of String)(2644209551UI))) > 0 Then
            MsgBox(ProtectedText.ReadC(Of String)(1318361703UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A second refusal applies when the first column is present but its companion value equals
        ' zero.
        If Not IsDBNull(DetailView.GetFocusedRowCellValue(ProtectedText.ReadE(Of String)(3620443648UI))) AndAlso DetailView.GetFocusedRowCellValue(ProtectedText.ReadC(Of String)(1562832870UI)) = 0 Then
            MsgBox(ProtectedText.ReadE(Of String)(217864320UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        ' RunCleanupCommands and RefreshAndClear run only after the user confirms, and in that
        ' order.
        If MsgBox(ProtectedText.ReadC(Of String)(3662603950UI), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call RunCleanupCommands()
            Call RefreshAndClear()
        End If
    End Sub

    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        Call ResetInputs()
    End Sub

    ''' <summary>
    ''' Builds a query from the trimmed code, the period bounds, the filter text and the company id,
    ''' and returns True when the query's scalar result equals the trimmed code. Single quotes are
    ''' doubled, so O'Neil is sent as O''Neil. Edit mode 1 uses one query form; every other mode
    ''' adds Val(GroupLabel.Text) and different text fragments.
    ''' </summary>
    Public Function IsDuplicateOrder() As Boolean
        If _editMode = 1 Then
            _commandText = ProtectedText.ReadD(Of String)(428314601UI) & Replace(Trim(CodeBox.Text), "'", "''") & ProtectedText.ReadA(Of String)(1493894673UI) & Format(AppSettings.PeriodStart, ProtectedText.ReadA(Of String)(3114851240UI)) & ProtectedText.ReadD(Of String)(1398953575UI) & Format(AppSettings.PeriodEnd, ProtectedText.ReadB(Of String)(1992396207UI)) & ProtectedText.ReadC(Of String)(2008381226UI) & Replace(FilterLookUp.Text, "'", "''") & ProtectedText.ReadC(Of String)(106462820UI) & AppSettings.CompanyId
            ' The scalar result is kept in the _expectedCode field rather than a local, so it
            ' stays readable after this call returns.
            _expectedCode = _command.ExecuteScalar(_commandText)
            If Trim(CodeBox.Text) = _expectedCode Then
                Return True
            End If
            Return False
        End If

        ' The non-edit branch puts the group number into the query. A blank GroupLabel becomes 0
        ' through Val.
        _commandText = ProtectedText.ReadD(Of String)(4044381020UI) & Val(GroupLabel.Text) & ProtectedText.ReadE(Of String)(4175171541UI) & Replace(Trim(CodeBox.Text), "'", "''") & ProtectedText.ReadA(Of String)(1493894673UI) & Format(AppSettings.PeriodStart, ProtectedText.ReadC(Of String)(3951897083UI)) & ProtectedText.ReadA(Of String)(1949969072UI) & Format(AppSettings.PeriodEnd, ProtectedText.ReadD(Of String)(635389999UI)) & ProtectedText.ReadE(Of String)(3421941988UI) & Replace(FilterLookUp.Text, "'", "''") & ProtectedText.ReadE(Of String)(945071410UI) & AppSettings.CompanyId
        _expectedCode = _command.ExecuteScalar(_commandText)
        If Trim(CodeBox.Text) = _expectedCode Then
            Return True
        End If
        Return False
    End Function

    Private Sub OnCancel(sender As Object, e As EventArgs)
        ' FormAction is cleared here before ResetAndClose clears it again, so cancelling never
        ' leaves an action set.
        AppSettings.FormAction = ""
        Call ResetAndClose()
    End Sub

    Private Sub OnCodeKeyPress(sender As Object, e As KeyPressEventArgs)
        ' ChrW(13) is the Enter key, and the key sequence sent in its place moves input onward.
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send(ProtectedText.ReadA(Of String)(971045512UI))
        End If
    End Sub

    Private Sub OnAmountKeyPress(sender As Object, e As KeyPressEventArgs)
        ' This uses And, not AndAlso, and Val(CodeBox.Text) is converted to Boolean, so Enter is
        ' forwarded only when the code's numeric value is non-zero. "0", "" and "abc" all block
        ' it.
        If e.KeyChar = ChrW(13) And Val(CodeBox.Text) Then
            SendKeys.Send(ProtectedText.ReadA(Of String)(971045512UI))
        End If

        ' Only Backspace and characters accepted by IsDigitChar are kept, and any other key is
        ' replaced by ChrW(0), which suppresses it. Enter is not a digit, so it is swallowed here
        ' after being forwarded above.
        If e.KeyChar <> ChrW(Keys.Back) AndAlso Not AppSettings.IsDigitChar(e.KeyChar) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Shared by every decimal box and driven by late-bound CallByName, so any sender exposing the
    ''' named members works. On Enter, a blank box first gets a value written into it, and then the
    ''' key sequence is sent.
    ''' </summary>
    Private Sub OnDecimalKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            If Trim(CallByName(sender, ProtectedText.ReadD(Of String)(2798786290UI), CallType.Get)) = "" Then
                CallByName(sender, ProtectedText.ReadB(Of String)(1145949912UI), CallType.Let, ProtectedText.ReadC(Of String)(3843872852UI))
            End If
            SendKeys.Send(ProtectedText.ReadB(Of String)(1427840335UI))
        End If

        ' Backspace exits before any filtering, so deleting characters is never blocked.
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub

        ' _decimalEntered is one field shared by every box wired to this handler. It is set
        ' from the sender's own state on each key, so one box's decimal point is not carried into
        ' another box.
        If Not CallByName(CallByName(sender, ProtectedText.ReadE(Of String)(4141490902UI), CallType.Get), ProtectedText.ReadB(Of String)(1236159820UI), CallType.Get, ProtectedText.ReadB(Of String)(4130494563UI)) Then
            _decimalEntered = False
        Else
            _decimalEntered = True
        End If

        ' The first "." in a box is let through and sets the flag. A second "." then reaches the
        ' digit filter below and is suppressed: with "12.5" already typed, another "." is dropped.
        If e.KeyChar = "."c And Not _decimalEntered Then
            _decimalEntered = True
            Exit Sub
        End If

        ' Every remaining key that is not a digit is replaced by ChrW(0), so letters and signs
        ' never reach the box.
        If Not AppSettings.IsDigitChar(e.KeyChar) Then
            e.KeyChar = ChrW(0)
        End If
        If Not AppSettings.IsDigitChar(e.KeyChar) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Adds seven boxes into CreatedBox using TotalFormat, then sets OwnerBox to CreatedBox minus
    ''' UpdatedBox. For example, AmountBox2 100, DiscountBox 5 and the rest empty give 105; with
    ''' UpdatedBox 30, OwnerBox becomes 75. OwnerBox reads the formatted CreatedBox text back
    ''' through Val, so TotalFormat must produce text that Val can parse.
    ''' </summary>
    Public Sub RecalculateTotals()
        CreatedBox.Text = Format(Val(AmountBox2.Text) + Val(CategoryBox.Text) + Val(FilterBox.Text) + Val(ReferenceBox.Text) + Val(DiscountBox.Text) + Val(AmountBox.Text) + Val(QuantityBox.Text), AppSettings.TotalFormat)
        OwnerBox.Text = Val(CreatedBox.Text) - Val(UpdatedBox.Text)
    End Sub

    ''' <summary>
    ''' Quotes in the value are doubled before it is placed in the query, and the scalar result is
    ''' converted to Integer on return.
    ''' </summary>
    Public Function CountMatches(value As String) As Integer
        _commandText = ProtectedText.ReadA(Of String)(1827590688UI) & Replace(value, "'", "''") & ProtectedText.ReadC(Of String)(1982146832UI)
        Return _command.ExecuteScalar(_commandText)
    End Function

    ''' <summary>
    ''' Recomputes one line by its type column. Two types store the product of two columns, and a
    ''' third stores 1 times a single column, formatted with LineFormat; any other type leaves the
    ''' line alone. The row is then committed, AmountBox2 is rebuilt as the sum of one column over
    ''' all data rows, and RecalculateTotals updates the header.
    ''' </summary>
    Public Sub ApplyLineTotals(row As DataRow)
        Select Case row(ProtectedText.ReadC(Of String)(847362038UI))
            Case ProtectedText.ReadC(Of String)(1171941613UI)
                row(ProtectedText.ReadA(Of String)(3928221748UI)) = Format(CDbl(row(ProtectedText.ReadD(Of String)(2682165728UI))) * CDbl(row(ProtectedText.ReadD(Of String)(3794977626UI))), AppSettings.LineFormat)
            Case ProtectedText.ReadB(Of String)(3172510580UI)
                row(ProtectedText.ReadC(Of String)(2372623543UI)) = Format(CDbl(row(ProtectedText.ReadB(Of String)(1409542244UI))) * CDbl(row(ProtectedText.ReadE(Of String)(2581142542UI))), AppSettings.LineFormat)
            Case ProtectedText.ReadB(Of String)(2815902512UI)
                row(ProtectedText.ReadC(Of String)(2372623543UI)) = Format(1 * CDbl(row(ProtectedText.ReadC(Of String)(1110213504UI))), AppSettings.LineFormat)
        End Select

        ' EndEdit and AcceptChanges mark the row unchanged, so the edit no longer counts as a
        ' pending change in the table.
        row.EndEdit()
        row.AcceptChanges()

        ' AmountBox2 is cleared first and then accumulated through its own text. With lines of 10
        ' and 20.5 it reads "10" and then "30.5".
        AmountBox2.Clear()
        For i As Integer = 0 To MainGridView.DataRowCount - 1
            AmountBox2.Text = Val(AmountBox2.Text) + CDbl(MainGridView.GetRowCellValue(i, ProtectedText.ReadE(Of String)(3146989065UI)))
        Next
        Call RecalculateTotals()
    End Sub

    Private Sub OnTotalsChanged(sender As Object, e As EventArgs)
        Call RecalculateTotals()
    End Sub

    Private Sub MarkPending(sender As Object, e As EventArgs)
        ' The colour is set through a property named at runtime, so any control that raised the
        ' event can share this handler.
        CallByName(sender, ProtectedText.ReadB(Of String)(1308970979UI), CallType.Let, Color.Aquamarine)
    End Sub

    Private Sub ClearMark(sender As Object, e As EventArgs)
        ' This restores a white colour through a late-bound property, paired with MarkPending.
        CallByName(sender, ProtectedText.ReadE(Of String)(455000321UI), CallType.Let, Color.White)
    End Sub

    ''' <summary>
    ''' Checks only when GroupLabel's numeric value is 0. e.Cancel is never set, so the close goes
    ''' ahead even after a message. A duplicate code exits before the customer copy below, while an
    ''' empty code shows its message and still reaches the copy.
    ''' </summary>
    Private Sub ValidateOnClose(sender As Object, e As CancelEventArgs)
        If Val(GroupLabel.Text) = 0 Then
            If Trim(CodeBox.Text) <> "" Then
                If IsDuplicateOrder() Then
                    MsgBox(ProtectedText.ReadD(Of String)(2910499940UI), MsgBoxStyle.Information)
                    Exit Sub
                End If
            Else
                MsgBox(ProtectedText.ReadC(Of String)(1398930825UI), MsgBoxStyle.Information)
            End If
        End If
        ' The customer lookup takes a column of the row selected in FilterLookUp; OnAccountClosing
        ' copies from a column with a different key.
        _customerLookUp.EditValue = FilterLookUp.GetColumnValue(ProtectedText.ReadB(Of String)(2543001611UI))
    End Sub

    Private Sub ShowGridFormat(sender As Object, e As EventArgs)
        AppSettings.ShowGridLayout(MainGridView, ProtectedText.ReadA(Of String)(403291828UI), Me)
    End Sub

    Private Sub OnLookUpKeyDown(sender As Object, e As KeyEventArgs)
        ' F5 rebuilds the data source of whichever lookup raised the key, then opens its popup.
        ' Both calls share the first argument and differ in the second, and events from any other
        ' sender are ignored.
        If e.KeyCode = Keys.F5 Then
            Select Case True
                ' Select Case True with Is compares references, so the first case whose control is
                ' the sender wins.
                Case sender Is _customerLookUp
                    Call SetupLookUp(_customerLookUp, ProtectedText.ReadC(Of String)(384815364UI), ProtectedText.ReadA(Of String)(3179100786UI))
                    _customerLookUp.ShowPopup()
                Case sender Is _accountLookUp
                    Call SetupLookUp(_accountLookUp, ProtectedText.ReadC(Of String)(384815364UI), ProtectedText.ReadA(Of String)(515077821UI))
                    _accountLookUp.ShowPopup()
            End Select
        End If
    End Sub

    Private Sub OnActivated(sender As Object, e As EventArgs)
        ' A property on the sender is switched on. If a second property reads -1 while a count on
        ' a nested object is above zero, that second property is set to 0.
        CallByName(sender, ProtectedText.ReadA(Of String)(3346076508UI), CallType.Let, True)
        If CallByName(sender, ProtectedText.ReadB(Of String)(4061139942UI), CallType.Get) = -1 And CallByName(CallByName(sender, ProtectedText.ReadC(Of String)(3245938852UI), CallType.Get), ProtectedText.ReadD(Of String)(1448357491UI), CallType.Get) > 0 Then
            CallByName(sender, ProtectedText.ReadE(Of String)(3352964584UI), CallType.Let, 0)
        End If
    End Sub

    Private Sub RefreshSearchLookUp(sender As Object, e As EventArgs)
        ' Invokes a method by name on the sender, so the handler works for any control exposing
        ' that method.
        CallByName(sender, ProtectedText.ReadA(Of String)(1419321104UI), CallType.Method)
    End Sub

    ''' <summary>
    ''' Searches the popup's controls for the first search-lookup popup and, inside it, the first
    ''' LayoutControl, then returns that layout's named child as a TextEdit. It returns Nothing when
    ''' no such popup or layout exists or when the named child is not a TextEdit.
    ''' </summary>
    Private Function FindPopupTextEdit(popupForm As PopupBaseForm) As TextEdit
        Dim popup As DevExpress.XtraGrid.Editors.SearchEditLookUpPopup
        Dim layout As DevExpress.XtraLayout.LayoutControl
        For Each item As Object In popupForm.Controls
            popup = TryCast(item, DevExpress.XtraGrid.Editors.SearchEditLookUpPopup)
            If popup IsNot Nothing Then
                For Each child As Object In popup.Controls
                    layout = TryCast(child, DevExpress.XtraLayout.LayoutControl)
                    If layout IsNot Nothing Then
                        Return TryCast(layout.Controls(ProtectedText.ReadB(Of String)(2967306446UI)), TextEdit)
                    End If
                Next
            End If
        Next
        Return Nothing
    End Function

    Private Sub OnSearchLookUpOpened(sender As Object, e As EventArgs)
        ' If the sender is not a SearchLookUpEdit, _searchLookUp becomes Nothing. The sender must
        ' implement IPopupControl for the popup lookup below to work.
        _searchLookUp = TryCast(sender, SearchLookUpEdit)
        ' This remembers the focused row's value in the column that SubmitOrder requires on row 0,
        ' taken as the popup opens.
        _currentValue = MainGridView.GetRowCellValue(MainGridView.FocusedRowHandle, ProtectedText.ReadC(Of String)(4216568160UI))
        Dim popupForm As PopupBaseForm = TryCast(TryCast(sender, DevExpress.Utils.Win.IPopupControl).PopupWindow, PopupBaseForm)
        ' The TextEdit found here is not stored, so the call has no lasting effect on the form's
        ' fields.
        Call FindPopupTextEdit(popupForm)
    End Sub

    ''' <summary>
    ''' Work is done only after OnCellEdited has set _gridChanged and while the edit mode is not -1.
    ''' The flag is cleared at the end even when the Try block fails, so each user edit is processed
    ''' once.
    ''' </summary>
    Private Sub OnCellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        If _editMode = -1 OrElse Not _gridChanged Then Exit Sub
        Try
            ' Negative row handles have no data row here, so nothing is recalculated for them.
            If MainGridView.FocusedRowHandle < 0 Then Exit Sub
            Dim row As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
            Select Case e.Column.FieldName
                ' Editing this column refreshes two other cells from their source columns,
                ' formatted with LineFormat.
                Case ProtectedText.ReadC(Of String)(3555938616UI)
                    row(ProtectedText.ReadC(Of String)(483833876UI)) = Format(CDbl(row(ProtectedText.ReadA(Of String)(3376563597UI))), AppSettings.LineFormat)
                    row(ProtectedText.ReadC(Of String)(1073568165UI)) = Format(CDbl(row(ProtectedText.ReadB(Of String)(1290672888UI))), AppSettings.LineFormat)
                ' For any of these five columns, one cell is refilled from another only while a
                ' focused value equals 0. A non-zero value keeps the user's cell as it is.
                Case ProtectedText.ReadC(Of String)(483833876UI), ProtectedText.ReadC(Of String)(1073568165UI), ProtectedText.ReadE(Of String)(2581142542UI), ProtectedText.ReadD(Of String)(1158434312UI), ProtectedText.ReadB(Of String)(832772430UI)
                    If CDbl(MainGridView.GetFocusedRowCellValue(ProtectedText.ReadE(Of String)(2792633491UI))) = 0 Then
                        row(ProtectedText.ReadD(Of String)(3514185265UI)) = Format(CDbl(row(ProtectedText.ReadA(Of String)(4133282889UI))), AppSettings.LineFormat)
                    End If
            End Select

            ' The row is committed before the loop so the summed column includes this edit.
            row.EndEdit()
            row.AcceptChanges()
            ' The running total is reset and summed over RowCount, while ApplyLineTotals sums over
            ' DataRowCount.
            _orderTotal = 0
            For i As Integer = 0 To MainGridView.RowCount - 1
                _orderTotal += CDbl(MainGridView.GetRowCellValue(i, ProtectedText.ReadC(Of String)(2978757254UI)))
            Next

            Call ApplyLineTotals(row)
            ' Shows row 0's trimmed value, a separator and the summed total. Any exception in this
            ' block, for example CDbl on an empty cell, skips the remaining steps without a
            ' message.
            RemarkBox.Text = Trim(MainGridView.GetRowCellValue(0, ProtectedText.ReadC(Of String)(2944507338UI))) & ProtectedText.ReadE(Of String)(686919310UI) & _orderTotal
        Catch ex As Exception
        End Try

        _gridChanged = False
    End Sub

    Private Sub OnGridKeyDown(sender As Object, e As KeyEventArgs)
        ' Keys are ignored unless a real data row has focus.
        If MainGridView.FocusedRowHandle < 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Back
                ' For each of the three columns, Backspace clears its paired cell only when the
                ' column's Name matches. The first clears to an empty string, the other two to
                ' DBNull.
                If MainGridView.Columns(ProtectedText.ReadD(Of String)(819992442UI)).Name = ProtectedText.ReadE(Of String)(3141666729UI) Then
                    MainGridView.SetFocusedRowCellValue(ProtectedText.ReadE(Of String)(167417966UI), "")
                End If
                If MainGridView.Columns(ProtectedText.ReadE(Of String)(1577436619UI)).Name = ProtectedText.ReadB(Of String)(4248054242UI) Then
                    MainGridView.SetFocusedRowCellValue(ProtectedText.ReadA(Of String)(3566428078UI), DBNull.Value)
                End If
                If MainGridView.Columns(ProtectedText.ReadB(Of String)(3890128240UI)).Name = ProtectedText.ReadD(Of String)(3920210458UI) Then
                    MainGridView.SetFocusedRowCellValue(ProtectedText.ReadD(Of String)(437502474UI), DBNull.Value)
                End If
            Case Keys.Delete
                ' Delete removes the row only when this value is 0 and the user answers Yes. The
                ' check runs first, so rows with a non-zero value are never offered for deletion.
                If CDbl(MainGridView.GetFocusedRowCellValue(ProtectedText.ReadB(Of String)(794526651UI))) = 0 AndAlso MsgBox(ProtectedText.ReadE(Of String)(2868716120UI), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    MainGridView.DeleteRow(MainGridView.FocusedRowHandle)
                End If
            Case Keys.Escape
                ' Escape takes focus out of the grid and into the header amount box.
                AmountBox2.Focus()
        End Select
    End Sub

    Private Sub OnFocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs)
    End Sub

    Private Sub OnCellEdited(sender As Object, e As CellValueChangedEventArgs)
        ' Sets the flag that lets the next OnCellValueChanged run its recalculation.
        _gridChanged = True
    End Sub

    Private Sub OnBlankEvent(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnClosingRecalc(sender As Object, e As CancelEventArgs)
        ' Recalculates totals without setting e.Cancel, so the pending action is never blocked.
        Call RecalculateTotals()
    End Sub

    Private Sub OnGridEnter(sender As Object, e As EventArgs)
        ' Entering the grid always puts the cursor in ColumnDate.
        MainGridView.FocusedColumn = ColumnDate
    End Sub

    Private Sub OnPriceLeave(sender As Object, e As EventArgs)
        Try
            ' If the focused line has this cell filled, a price of zero or less is rejected. For
            ' example, "-3", "0" and "abc" all read as 0 or below, so the cell is set to 0 and
            ' focus returns to ColumnPrice; a positive price moves on to OkButton.
            If MainGridView.GetRowCellValue(MainGridView.FocusedRowHandle, ProtectedText.ReadE(Of String)(167417966UI)) <> "" Then
                If Val(TryCast(sender, TextEdit).Text) <= 0 Then
                    MsgBox(ProtectedText.ReadA(Of String)(2356104651UI), MsgBoxStyle.Information)
                    MainGridView.SetFocusedRowCellValue(ProtectedText.ReadC(Of String)(1110213504UI), 0)
                    MainGridView.FocusedColumn = ColumnPrice
                Else
                    SendKeys.Send(ProtectedText.ReadC(Of String)(484248422UI))
                    OkButton.Focus()
                End If
            Else
                ' A line with this cell empty sends a key sequence and moves focus to the header
                ' amount box.
                SendKeys.Send(ProtectedText.ReadA(Of String)(3358172399UI))
                AmountBox2.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnLineRefresh(sender As Object, e As EventArgs)
        Try
            ' GetFocusedDataRow gives Nothing when no data row has focus. ApplyLineTotals then
            ' throws, the Catch absorbs it, and the key sequence is not sent.
            Call ApplyLineTotals(MainGridView.GetFocusedDataRow())
            SendKeys.Send(ProtectedText.ReadD(Of String)(1811725772UI))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnIdle(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnAccountEnter(sender As Object, e As EventArgs)
        ' Entering this control opens the FilterLookUp popup, not the sender's own.
        FilterLookUp.ShowPopup()
    End Sub

    Private Sub OnAccountClosing(sender As Object, e As CancelEventArgs)
        ' Fills the customer lookup from a column of FilterLookUp's current row as its popup
        ' closes.
        _customerLookUp.EditValue = FilterLookUp.GetColumnValue(ProtectedText.ReadE(Of String)(1480952281UI))
    End Sub

    Private Sub OnReferenceEnter(sender As Object, e As EventArgs)
        ' CType throws if the sender is not a TextEdit, and there is no Try here to absorb it.
        Dim box As TextEdit = CType(sender, TextEdit)
        ' The autocomplete source key is fixed per handler, so each box gets its own suggestion
        ' list.
        Call SetupAutoComplete(ProtectedText.ReadE(Of String)(1462570440UI), box)
    End Sub

    Private Sub OnNotesEnter(sender As Object, e As EventArgs)
        Dim box As TextEdit = CType(sender, TextEdit)
        Call SetupAutoComplete(ProtectedText.ReadA(Of String)(3141083258UI), box)
    End Sub

    Private Sub OnAccountKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            ' F5 rebuilds FilterLookUp's list through SetupSecondaryLookUp before reopening its
            ' popup.
            Call SetupSecondaryLookUp(FilterLookUp, ProtectedText.ReadE(Of String)(3746463565UI), ProtectedText.ReadE(Of String)(985664180UI))
            FilterLookUp.ShowPopup()
        End If
    End Sub

    Private Sub OnQuantityLeave(sender As Object, e As EventArgs)
        Try
            ' A quantity of zero or less, including unparseable text, shows a message, zeroes the
            ' cell and returns focus to ColumnDate. That cell is one of the factors
            ' ApplyLineTotals multiplies for one line type.
            If Val(TryCast(sender, TextEdit).Text) <= 0 Then
                MsgBox(ProtectedText.ReadC(Of String)(2567136282UI), MsgBoxStyle.Information)
                MainGridView.SetFocusedRowCellValue(ProtectedText.ReadD(Of String)(2682165728UI), 0)
                MainGridView.FocusedColumn = ColumnDate
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnCodeLeave(sender As Object, e As EventArgs)
        Try
            ' Only grid row 0 requires this cell. If it is empty, a second cell is zeroed and
            ' focus goes to ColumnSelection. On any other row, an empty required cell means the
            ' user has left the lines and moves on to the header amount box.
            If MainGridView.FocusedRowHandle = 0 Then
                If MainGridView.GetRowCellValue(MainGridView.FocusedRowHandle, ProtectedText.ReadD(Of String)(819992442UI)) = "" Then
                    MsgBox(ProtectedText.ReadE(Of String)(1499799303UI), MsgBoxStyle.Information)
                    MainGridView.SetFocusedRowCellValue(ProtectedText.ReadA(Of String)(275206629UI), 0)
                    MainGridView.FocusedColumn = ColumnSelection
                End If
            ElseIf MainGridView.GetRowCellValue(MainGridView.FocusedRowHandle, ProtectedText.ReadC(Of String)(4216568160UI)) = "" Then
                SendKeys.Send(ProtectedText.ReadA(Of String)(3358172399UI))
                AmountBox2.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnFormClosing(sender As Object, e As FormClosingEventArgs)
        ' Clears any pending action on every close path, then forces a garbage collection.
        AppSettings.FormAction = ""
        GC.Collect()
    End Sub

    Private Sub OnDiscountLeave(sender As Object, e As EventArgs)
        Try
            ' Moves to the amount box only when the focused line has this cell filled; otherwise
            ' focus stays where the Leave left it.
            If MainGridView.GetRowCellValue(MainGridView.FocusedRowHandle, ProtectedText.ReadD(Of String)(819992442UI)) <> "" Then
                SendKeys.Send(ProtectedText.ReadB(Of String)(4241978350UI))
                AmountBox2.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnCodeChanged(sender As Object, e As CancelEventArgs)
        Try
            Dim box As TextEdit = TryCast(sender, TextEdit)
            ' Empty text does nothing, and e.Cancel is never set, so validation always passes.
            If box.Text <> "" Then
                _currentKey = box.Text
                ' The lookup runs only while this cell is empty, so a line already filled is not
                ' overwritten when its code is edited again.
                If MainGridView.GetFocusedRowCellValue(ProtectedText.ReadD(Of String)(53431688UI)) = "" Then
                    _commandText = ProtectedText.ReadE(Of String)(1252923819UI) & Replace(CStr(_currentKey), "'", "''") & ProtectedText.ReadA(Of String)(644330261UI)
                    Dim result As Object = _command.ExecuteScalar(_commandText)
                    ' The typed key and the scalar result go into two cells of the focused row. If
                    ' the query fails, the Catch leaves both cells unchanged.
                    MainGridView.SetRowCellValue(MainGridView.FocusedRowHandle, ProtectedText.ReadB(Of String)(2683082688UI), _currentKey)
                    MainGridView.SetRowCellValue(MainGridView.FocusedRowHandle, ProtectedText.ReadB(Of String)(1420624726UI), result)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnLoadDetails(sender As Object, e As EventArgs)
        ' With no detail rows selected, the buttons keep their current states. Otherwise the
        ' editors are refreshed and the edit, apply and clear actions are enabled while OK and
        ' Reset are disabled.
        If DetailView.GetSelectedRows().Length <> 0 Then
            Call RefreshEditors()
            _editButton.Enabled = True
            ApplyButton.Enabled = True
            ClearButton.Enabled = True
            OkButton.Enabled = False
            ResetButton.Enabled = False
        End If
    End Sub

End Class
