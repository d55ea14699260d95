' Opens the listing form for the grid's current row, from a cell click or the L key, by copying
' that row's ID and Tyre_code into the listing form's text boxes, setting
' AppSettings.OpenedFromReport and showing it inside SessionInfo.
Option Explicit On
Option Strict Off
Imports System.Math
Imports Newtonsoft

Partial Public Class ReportForm21
    Inherits System.Windows.Forms.Form

    Private Sub HandleCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Without a current row, the Cells lookups below would throw, so nothing is opened.
        If ResultGrid.CurrentRow Is Nothing Then Exit Sub
        AppSettings.OpenedFromReport = True
        ' The Object cell values go into Text by implicit conversion, which Option Strict Off
        ' allows.
        My.Forms.ListingForm.IdTextBox.Text = ResultGrid.CurrentRow.Cells("ID").Value
        My.Forms.ListingForm.TyreCodeTextBox.Text = ResultGrid.CurrentRow.Cells("Tyre_code").Value
        ' Setting MdiParent before Show opens the listing form inside SessionInfo instead of as a
        ' separate window.
        My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
        My.Forms.ListingForm.Show()
    End Sub

    Private Sub HandleKeyShortcut(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only the L key acts, and only when a row is selected; any other key does nothing here.
        If e.KeyCode = Keys.L AndAlso ResultGrid.CurrentRow IsNot Nothing Then
            AppSettings.OpenedFromReport = True
            My.Forms.ListingForm.IdTextBox.Text = ResultGrid.CurrentRow.Cells("ID").Value
            My.Forms.ListingForm.TyreCodeTextBox.Text = ResultGrid.CurrentRow.Cells("Tyre_code").Value
            My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
            My.Forms.ListingForm.Show()
        End If
    End Sub

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call New_Data()
    End Sub

End Class
