' Copies one column value of the lookup editor's selected row into a text box, through a handler
' with a cancelable-event signature.
Imports System.Math
Imports System
Imports System.Data.SqlClient
Imports PC30441_Classconn
Imports PC30441_Class
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft
Imports Newtonsoft.Json

Partial Public Class AccountsForm
    Inherits System.Windows.Forms.Form

    Friend adtt As New DevExpress.XtraEditors.LookUpEdit
    Friend aduf As New System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reads the column from the row adtt currently selects, converts it with CStr and writes it to
    ''' aduf; e.Cancel is never set, so the event always proceeds.
    ''' </summary>
    Private Sub ApplyLookUpValue(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        aduf.Text = CStr(adtt.GetColumnValue([Module].us(Of String)(1901390199UI)))
    End Sub
End Class
