' Forwarders to the helpers that ReportForm3 declares Friend Shared and other classes call unqualified.
' Part of the module Helpers, whose members every class reaches unqualified; a call from ReportForm3 itself
' still goes to its own member.
Partial Friend Module Helpers

    ''' <summary>
    ''' Passes on the caller's array itself, not a copy, so ReportForm3.ConcatAll sees the same
    ''' elements.
    ''' </summary>
    Public Function ConcatAll(args As String()) As String
        Return ReportForm3.ConcatAll(args)
    End Function

    Public Function ConcatObjects(left As Object, right As Object) As Object
        Return ReportForm3.ConcatObjects(left, right)
    End Function

    ''' <summary>
    ''' Any IDisposable can be passed, so a caller needs no cast first. What happens with Nothing is
    ''' left to ReportForm3.DisposeObject.
    ''' </summary>
    Public Sub DisposeObject(target As System.IDisposable)
        ReportForm3.DisposeObject(target)
    End Sub

    ''' <summary>
    ''' GetCellByName, GetCellValue, GetCurrentRow and GetRowCells each take one WinForms grid
    ''' object and return ReportForm3's result unchanged. Their handling of a missing cell or row is
    ''' therefore ReportForm3's.
    ''' </summary>
    Public Function GetCellByName(Sender As System.Windows.Forms.DataGridViewCellCollection, Value As String) As System.Windows.Forms.DataGridViewCell
        Return ReportForm3.GetCellByName(Sender, Value)
    End Function

    Public Function GetCellValue(Sender As System.Windows.Forms.DataGridViewCell) As Object
        Return ReportForm3.GetCellValue(Sender)
    End Function

    Public Function GetCurrentRow(Sender As System.Windows.Forms.DataGridView) As System.Windows.Forms.DataGridViewRow
        Return ReportForm3.GetCurrentRow(Sender)
    End Function

    Public Function GetDataTables(Sender As DataSet) As DataTableCollection
        Return ReportForm3.GetDataTables(Sender)
    End Function

    ''' <summary>
    ''' GetGridOptionsView and SetGridDataSource work on DevExpress grids, unlike the WinForms grid
    ''' helpers around them.
    ''' </summary>
    Public Function GetGridOptionsView(Sender As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Views.Grid.GridOptionsView
        Return ReportForm3.GetGridOptionsView(Sender)
    End Function

    Public Function GetRowCells(Sender As System.Windows.Forms.DataGridViewRow) As System.Windows.Forms.DataGridViewCellCollection
        Return ReportForm3.GetRowCells(Sender)
    End Function

    ''' <summary>
    ''' IntToString, ToIntegerValue and ToStringValue convert only through ReportForm3's members, so
    ''' a change to those members changes every unqualified caller as well.
    ''' </summary>
    Public Function IntToString(expression As Integer) As String
        Return ReportForm3.IntToString(expression)
    End Function

    Public Sub SetGridDataSource(Sender As DevExpress.XtraGrid.GridControl, Value As Object)
        ReportForm3.SetGridDataSource(Sender, Value)
    End Sub

    Public Function ToIntegerValue(value As String) As Integer
        Return ReportForm3.ToIntegerValue(value)
    End Function

    Public Function ToStringValue(value As Object) As String
        Return ReportForm3.ToStringValue(value)
    End Function

End Module
