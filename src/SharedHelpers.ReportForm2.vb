' Forwarders to the helpers that ReportForm2 declares Friend Shared and other classes call unqualified.
' Part of the module Helpers, whose members every class reaches unqualified; a call from ReportForm2 itself
' still goes to its own member.
Partial Friend Module Helpers

    Public Function CreateCellStyle() As DataGridViewCellStyle
        Return ReportForm2.CreateCellStyle()
    End Function

    Public Function CreateCheckColumn() As DataGridViewCheckBoxColumn
        Return ReportForm2.CreateCheckColumn()
    End Function

    Public Function CreateDataGridView() As DataGridView
        Return ReportForm2.CreateDataGridView()
    End Function

    Public Function CreateTextColumn() As DataGridViewTextBoxColumn
        Return ReportForm2.CreateTextColumn()
    End Function

    Public Function GetControlColor() As Color
        Return ReportForm2.GetControlColor()
    End Function

    Public Function GetRow(rows As DataRowCollection, index As Integer) As DataRow
        Return ReportForm2.GetRow(rows, index)
    End Function

    Public Function GetTable(tables As DataTableCollection, index As Integer) As DataTable
        Return ReportForm2.GetTable(tables, index)
    End Function

    Public Function IsEqualObject(left As Object, right As Object, textCompare As Boolean) As Boolean
        Return ReportForm2.IsEqualObject(left, right, textCompare)
    End Function

    Public Sub SuspendParentLayout(target As Control)
        ReportForm2.SuspendParentLayout(target)
    End Sub

    Public Function ToInt(value As Object) As Integer
        Return ReportForm2.ToInt(value)
    End Function

    ' The callers also pass a DataGridView's rows.
    Public Function GetRow(rows As DataGridViewRowCollection, index As Integer) As DataGridViewRow
        Return rows(index)
    End Function

End Module
