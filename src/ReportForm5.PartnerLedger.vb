Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class ReportForm5
    Inherits Form

    ''' <summary>
    ''' Shared data-access object; every handler below sends its SQL through ExecuteScalar or
    ''' ExecuteNonQuery on this one instance.
    ''' </summary>
    Dim conn As New DataAccess3
    ''' <summary>
    ''' One reusable buffer for SQL text that each handler overwrites before every call, so its
    ''' value is only good until the next query is built.
    ''' </summary>
    Dim query As String
    ''' <summary>
    ''' These four captions are written into the quick-add dialogs' TitleLabel before each dialog is
    ''' shown.
    ''' </summary>
    Dim ownerTitle As String
    Dim partnerTitle As String
    Dim branchTitle As String
    Dim storeTitle As String

    Friend docNoLabel As Label
    Friend masterGridView As GridView
    Friend accountLookUp As LookUpEdit
    Friend balanceTextBox As TextBox
    Friend ledgerLookUp As LookUpEdit

    ''' <summary>
    ''' Only button index 2 starts a partner quick-add. Closing the My.Forms default instance first
    ''' makes the next access create a fresh form. After the modal dialog returns, the lookup is
    ''' rebound and given the value of a branch-scoped scalar query, so a record added in the dialog
    ''' can show as selected.
    ''' </summary>
    Private Sub HandlePartnerButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If e.Button.Index = 2 Then
            My.Forms.PartyMaster.Close()
            ' The dialog reads these shared AppSettings flags, so they are set before ShowDialog,
            ' not after.
            AppSettings.IsQuickAdd = True
            AppSettings.QuickAddTable = ""
            My.Forms.PartyMaster.TitleLabel.Text = partnerTitle
            My.Forms.PartyMaster.ShowDialog()
            My.Forms.PartyMaster.NameTextBox.Focus()
            BindLookUpWithFilter(CategoryLookUp, "" & AppSettings.BranchCode & "", "")
            query = "" & AppSettings.BranchCode
            CategoryLookUp.EditValue = conn.ExecuteScalar(query)
        End If
    End Sub

    ''' <summary>
    ''' Branch quick-add uses button index 1 and the same close, flag, show, rebind and select
    ''' order, but rebinds through BindLookUpBasic instead of the filtered binder.
    ''' </summary>
    Private Sub HandleBranchButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetD.Close()
            AppSettings.IsQuickAdd = True
            AppSettings.QuickAddTable = ""
            My.Forms.LabelSetD.TitleLabel.Text = branchTitle
            My.Forms.LabelSetD.ShowDialog()
            My.Forms.LabelSetD.NameTextBox.Focus()
            BindLookUpBasic(BranchLookup, "" & AppSettings.BranchCode & "", "")
            query = "" & AppSettings.BranchCode
            BranchLookup.EditValue = conn.ExecuteScalar(query)
        End If
    End Sub

    ''' <summary>
    ''' Owner quick-add follows the partner flow on button index 1. It opens the same PartyMaster
    ''' form with a different caption and refills CustomerLookup.
    ''' </summary>
    Private Sub HandleOwnerButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.PartyMaster.Close()
            AppSettings.IsQuickAdd = True
            AppSettings.QuickAddTable = ""
            My.Forms.PartyMaster.TitleLabel.Text = ownerTitle
            My.Forms.PartyMaster.ShowDialog()
            My.Forms.PartyMaster.NameTextBox.Focus()
            BindLookUpWithFilter(CustomerLookup, "" & AppSettings.BranchCode & "", "")
            query = "" & AppSettings.BranchCode
            CustomerLookup.EditValue = conn.ExecuteScalar(query)
        End If
    End Sub

    ''' <summary>
    ''' The store lookup is rebound without the branch code being passed to the binder, but the
    ''' value chosen afterwards still comes from a query that ends with the branch code.
    ''' </summary>
    Private Sub HandleStoreButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            My.Forms.LabelSetC.Close()
            AppSettings.IsQuickAdd = True
            AppSettings.QuickAddTable = ""
            My.Forms.LabelSetC.TitleLabel.Text = storeTitle
            My.Forms.LabelSetC.ShowDialog()
            My.Forms.LabelSetC.NameTextBox.Focus()
            BindLookUpWithFilter(_lookupCategory, "", "")
            query = "" & AppSettings.BranchCode
            _lookupCategory.EditValue = conn.ExecuteScalar(query)
        End If
    End Sub

    ''' <summary>
    ''' Delete only runs when exactly one row is selected and the focused row's key cell equals the
    ''' numeric value of docNoLabel, so the grid and the label must point at the same document.
    ''' </summary>
    Private Sub HandleDeleteClick(sender As Object, e As EventArgs)
        If masterGridView.SelectedRowsCount = 1 AndAlso masterGridView.GetFocusedRowCellValue("") = Val(docNoLabel.Text) Then
            query = "" & Val(docNoLabel.Text)
            ' The late-bound result picks the branch: 0 asks for confirmation and opens
            ' RecordEditor in delete mode, 1 or more only shows a message, and any other value
            ' does nothing.
            Dim result As Object = conn.ExecuteScalar(query)
            If result = 0 Then
                If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    AppSettings.IsDeleteMode = True
                    AppSettings.TableName = ""
                    My.Forms.RecordEditor.ShowDialog()
                End If
            ElseIf result >= 1 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub HandleSaveClick(sender As Object, e As EventArgs)
        ' Save has no grid-selection guard and reads the document number only from docNoLabel.
        query = "" & Val(docNoLabel.Text)
        Dim result As Object = conn.ExecuteScalar(query)
        If result = 0 Then
            query = "" & accountLookUp.EditValue & ""
            ' The second lookup runs only when the account query returns exactly 1. After the user
            ' confirms, the non-query combines the fetched docNo with the label's number.
            If conn.ExecuteScalar(query) = 1 Then
                query = "" & accountLookUp.EditValue & ""
                Dim docNo As Integer = CInt(conn.ExecuteScalar(query))
                If MsgBox("" & docNo & "", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    query = "" & docNo & "" & Val(docNoLabel.Text)
                    conn.ExecuteNonQuery(query)
                End If
            End If
        ElseIf result > 0 Then
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Update uses the same single-selection and key-match guard as delete. A result of 0 only
    ''' shows a message. A positive result opens RecordEditor with IsDeleteMode False, after an
    ''' extra message and confirmation when the focused cell holds a value, or at once when that
    ''' cell is DBNull.
    ''' </summary>
    Private Sub HandleUpdateClick(sender As Object, e As EventArgs)
        If masterGridView.SelectedRowsCount = 1 AndAlso masterGridView.GetFocusedRowCellValue("") = Val(docNoLabel.Text) Then
            query = "" & Val(docNoLabel.Text)
            Dim result As Object = conn.ExecuteScalar(query)
            If result = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            ElseIf result > 0 Then
                If Not IsDBNull(masterGridView.GetFocusedRowCellValue("")) Then
                    MsgBox("", MsgBoxStyle.Information)
                    If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        AppSettings.IsDeleteMode = False
                        AppSettings.TableName = ""
                        My.Forms.RecordEditor.ShowDialog()
                    End If
                Else
                    AppSettings.IsDeleteMode = False
                    AppSettings.TableName = ""
                    My.Forms.RecordEditor.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val reads only the leading number, so quantity 3 and price 2.5 give 7.5 before formatting,
    ''' and text with no leading number counts as 0.
    ''' </summary>
    Private Sub HandleQuantityValidating(sender As Object, e As CancelEventArgs)
        FourthTextBox.Text = Format(Val(quantityTextBox.Text) * Val(priceTextBox.Text), "")
    End Sub

    ''' <summary>
    ''' Same as the quantity handler, so the total stays current whichever of the two fields is left
    ''' last.
    ''' </summary>
    Private Sub HandlePriceValidating(sender As Object, e As CancelEventArgs)
        FourthTextBox.Text = Format(Val(quantityTextBox.Text) * Val(priceTextBox.Text), "")
    End Sub

    Private Sub HandleEnterKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Enter is turned into a sent keystroke. Any other key except Backspace is dropped by
    ''' replacing it with NullChar unless AppSettings.IsDigitKey accepts its character code.
    ''' </summary>
    Private Sub HandleNumericKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("")
        End If
        If e.KeyChar <> ControlChars.Back AndAlso Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    Private Sub HandleLoad(sender As Object, e As EventArgs)
        CallByName(sender, "", CallType.Let, True)
        ' The plain And evaluates both late-bound reads. The property is reset to 0 only when the
        ' first read gives -1 and the nested read is above 0.
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

    Private Sub HandleGridViewShown(sender As Object, e As EventArgs)
        ' The prompt starts with the column's FieldName. Cancelling returns an empty string, which
        ' leaves the caption unchanged.
        Dim newCaption As String = InputBox("", "", detailGridView.FocusedColumn.FieldName, -1, -1)
        If newCaption <> "" Then detailGridView.FocusedColumn.Caption = newCaption
    End Sub

    Private Sub HandleAsyncGridRefresh(sender As Object, e As EventArgs)
        Dim context As New GridViewContext()
        context.FocusedGridView = TryCast(sender, GridView)
        ' BeginInvoke queues the popup call on the grid control's thread so it runs after the
        ' current event finishes, when the active editor is in place.
        context.FocusedGridView.GridControl.BeginInvoke(New MethodInvoker(AddressOf context.ShowActiveEditorPopup))
    End Sub

    Private Sub HandleGridColumnReset(sender As Object, e As EventArgs)
        detailGridView.FocusedColumn = DetailAmountColumn
        SendKeys.Send("")
    End Sub

    Private Sub HandleRowIndicatorDraw(sender As Object, e As RowIndicatorCustomDrawEventArgs)
        If e.Info.IsRowIndicator Then
            ' Row handles start at 0, so handle 0 shows 1. Cells that are not row indicators keep
            ' their own text.
            e.Info.DisplayText = CStr(e.RowHandle + 1)
        End If
    End Sub

    Private Sub HandleSummaryRefresh(sender As Object, e As CancelEventArgs)
        ' Single quotes in the trimmed ledger text are doubled, so A'B becomes A''B inside the SQL
        ' literal. Both dates are formatted with AppSettings.DateFormat, and the branch code is
        ' appended last.
        query = "" & Replace(Trim(ledgerLookUp.Text), "'", "''") & "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & "" & AppSettings.BranchCode
        balanceTextBox.Text = CStr(conn.ExecuteScalar(query))
    End Sub

    ''' <summary>
    ''' The grid view whose active editor opens its popup once the grid has finished handling the
    ''' event that asked for it.
    ''' </summary>
    Private NotInheritable Class GridViewContext
        ''' <summary>
        ''' This must be set before the queued call runs, because ShowActiveEditorPopup reads it.
        ''' </summary>
        Public FocusedGridView As GridView

        Public Sub ShowActiveEditorPopup()
            ' TryCast yields Nothing when there is no active editor or it has no popup, and the
            ' call then does nothing.
            Dim edit As DevExpress.XtraEditors.PopupBaseEdit = TryCast(FocusedGridView.ActiveEditor, DevExpress.XtraEditors.PopupBaseEdit)
            If edit IsNot Nothing Then edit.ShowPopup()
        End Sub
    End Class

End Class
