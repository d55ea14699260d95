' Defines a DevExpress XtraReport subclass whose only behavior is building its components when
' constructed.
Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports SC = System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPivotGrid
Imports System.Drawing.Printing
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraPrinting

Partial Public Class SalesReport3
    Inherits DevExpress.XtraReports.UI.XtraReport
    ''' <summary>
    ''' Any setup added here should follow InitializeComponent, so that it runs after the report's
    ''' components are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

End Class
