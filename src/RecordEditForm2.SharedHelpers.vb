' Stateless shared one-line wrappers that pass grid cell and row access, DataRow edit commits,
' popup display and modal dialogs straight to the DevExpress and Windows Forms calls they name.
Imports System.Data.SqlClient
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid

Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    Friend Shared Sub SetCellValue(ByVal view As ColumnView, ByVal rowHandle As Integer, ByVal fieldName As String, ByVal value As Object)
        view.SetRowCellValue(rowHandle, fieldName, value)
    End Sub

    ''' <summary>
    ''' Gives Nothing when the focused row is not backed by a DataRow, so callers must check the
    ''' result.
    ''' </summary>
    Friend Shared Function GetFocusedRow(ByVal view As ColumnView) As DataRow
        Return view.GetFocusedDataRow()
    End Function

    Friend Shared Function GetGridDataSource(ByVal grid As GridControl) As Object
        Return grid.DataSource
    End Function

    Friend Shared Sub EndRowEdit(ByVal row As DataRow)
        row.EndEdit()
    End Sub

    ''' <summary>
    ''' AcceptChanges marks the row Unchanged, so later change tracking no longer sees this edit as
    ''' pending.
    ''' </summary>
    Friend Shared Sub AcceptRowChanges(ByVal row As DataRow)
        row.AcceptChanges()
    End Sub

    Friend Shared Sub ShowPopupEditor(ByVal edit As DevExpress.XtraEditors.PopupBaseEdit)
        edit.ShowPopup()
    End Sub

    ''' <summary>
    ''' Blocks until the form closes and returns the form's DialogResult.
    ''' </summary>
    Friend Shared Function DisplayModal(ByVal form As Form) As DialogResult
        Return form.ShowDialog()
    End Function

    ''' <summary>
    ''' Yields a one-character string, for example "A"c becomes "A".
    ''' </summary>
    Friend Shared Function CharToString(ByVal character As Char) As String
        Return CStr(character)
    End Function
End Class
