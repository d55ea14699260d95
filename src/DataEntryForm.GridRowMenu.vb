Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>Adds a row to the grid whose context menu was opened.</summary>
    Private Sub OnInsertRowClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim grid As DataGridView = CType(GridContextMenu.SourceControl, DataGridView)
        grid.Rows.Add()
    End Sub

    ''' <summary>Removes the current row of the grid whose context menu was opened.</summary>
    Private Sub OnDeleteRowClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim grid As DataGridView = CType(GridContextMenu.SourceControl, DataGridView)
        If grid.CurrentRow IsNot Nothing AndAlso Not grid.CurrentRow.IsNewRow Then grid.Rows.Remove(grid.CurrentRow)
    End Sub

    ''' <summary>
    ''' The posting of a purchase order's movement; its statement is not in the repository, like
    ''' the rest of InsertOrderRecord's blanked SQL.
    ''' </summary>
    Public Sub DuplicateTransaction(ByVal balanceAcc As Integer, ByVal balanceAccParent As Integer, ByVal typeLevel As Integer, ByVal movementAcc As Integer, ByVal movementNum As Integer, ByVal disType As String)
    End Sub
End Class
