' Small types that the forms name and no file declares, each with only what its callers use.

' What RecordEntryForm4 keeps in its _sessionState field; nothing reads a member of it.
Friend Class SessionState
End Class

' Opens the popup of a grid view's active editor once the editor is shown. The forms create one,
' set the view and hand ShowActiveEditorPopup to the grid's BeginInvoke. GridView and TargetView
' are one view under the two names the forms use.
Friend Class ActiveEditorPopup

    Public GridView As Object

    Public Property TargetView As Object
        Get
            Return GridView
        End Get
        Set(value As Object)
            GridView = value
        End Set
    End Property

    Public Sub ShowActiveEditorPopup()
        Dim editor As Object = GridView.ActiveEditor
        If editor IsNot Nothing Then editor.ShowPopup()
    End Sub

    Public Sub ShowPopupForActiveEditor()
        ShowActiveEditorPopup()
    End Sub

End Class

Friend Class ActiveEditorPopupHelper

    Public FocusedGridView As Object

    Public Sub ShowActiveEditorPopup()
        Dim editor As Object = FocusedGridView.ActiveEditor
        If editor IsNot Nothing Then editor.ShowPopup()
    End Sub

End Class

' The row tests of EntryForm4.GridEditing's selection list: whether a row is ticked, and its key. The form's
' code blanks the names of the tick and key columns, so they stay blank here too (see the README).
Friend NotInheritable Class RowSelectors

    Public Shared ReadOnly Instance As New RowSelectors()

    Private Const CheckColumn As String = ""
    Private Const KeyColumn As String = ""

    Private Sub New()
    End Sub

    Public Function IsCheckedRow(row As DataRow) As Boolean
        Return row(CheckColumn).ToString() = "True"
    End Function

    Public Function IsCheckedRow2(row As DataRow) As Boolean
        Return row(CheckColumn).ToString() = "True"
    End Function

    Public Function GetRowKey(row As DataRow) As String
        Return row(KeyColumn).ToString()
    End Function

    Public Function GetRowKey2(row As DataRow) As String
        Return row(KeyColumn).ToString()
    End Function

End Class

' The spreadsheet objects of ReportForm and ReportForm21. There is no COM here: ReportForm21 looks its
' browser up by a class id the code does not hold, and only saves and closes its workbook, which
' nothing fills, so SaveAs writes an empty text file.
Friend Interface ComBrowserControl
End Interface

Friend Class DataCache
End Class

Friend Class ExportHelper
End Class

Friend Enum XlConstants
    xlNoChange = 1
End Enum

Friend Class ExcelWorkbook
    Inherits DataCache

    Public Sub SaveAs(fileName As Object, fileFormat As Object, password As Object, writeResPassword As Object, readOnlyRecommended As Object, createBackup As Object, accessMode As XlConstants, conflictResolution As Object, addToMru As Object, textCodepage As Object, textVisualLayout As Object)
        IO.File.WriteAllText(CStr(fileName), "")
    End Sub

    Public Sub Close(saveChanges As Object, fileName As Object, routeWorkbook As Object)
    End Sub

End Class

' PivotReportForm's data set: the table StockOut_Data with the fields its pivot grid shows, in the
' order of the grid's fields, which is the order in which the form copies the query's columns.
Friend Class ReportDataSet
    Inherits DataSet

    Public Sub New()
        Dim table As DataTable = Tables.Add("StockOut_Data")
        table.Columns.Add("oName", GetType(String))
        table.Columns.Add("TrackingCode", GetType(String))
        table.Columns.Add("WayName", GetType(String))
        table.Columns.Add("LastStateId", GetType(Integer))
        table.Columns.Add("WayId", GetType(Integer))
        table.Columns.Add("oId", GetType(Integer))
        table.Columns.Add("LastStateName", GetType(String))
        table.Columns.Add("Date", GetType(Date))
    End Sub

End Class
