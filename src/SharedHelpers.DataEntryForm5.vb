' Forwarders to the helpers that DataEntryForm5 declares Friend Shared and other classes call unqualified.
' Part of the module Helpers, whose members every class reaches unqualified; a call from DataEntryForm5 itself
' still goes to its own member. This file enters the build with DataEntryForm5.
Partial Friend Module Helpers

    Public Sub AcceptRowChanges(row As System.Data.DataRow)
        DataEntryForm5.AcceptRowChanges(row)
    End Sub

    Public Function AddLink(links As DevExpress.XtraPrinting.LinkCollection, link As DevExpress.XtraPrinting.LinkBase) As Integer
        Return DataEntryForm5.AddLink(links, link)
    End Function

    Public Function CreateCompositeLink() As DevExpress.XtraPrintingLinks.CompositeLinkBase
        Return DataEntryForm5.CreateCompositeLink()
    End Function

    Public Function CreatePrintableComponentLink() As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase
        Return DataEntryForm5.CreatePrintableComponentLink()
    End Function

    Public Function CreatePrintingSystem() As DevExpress.XtraPrinting.PrintingSystemBase
        Return DataEntryForm5.CreatePrintingSystem()
    End Function

    Public Function CreateXlsxExportOptions() As DevExpress.XtraPrinting.XlsxExportOptions
        Return DataEntryForm5.CreateXlsxExportOptions()
    End Function

    Public Sub EndRowEdit(row As System.Data.DataRow)
        DataEntryForm5.EndRowEdit(row)
    End Sub

    Public Sub ExportLinkToXlsx(link As DevExpress.XtraPrinting.LinkBase, fileName As String, options As DevExpress.XtraPrinting.XlsxExportOptions)
        DataEntryForm5.ExportLinkToXlsx(link, fileName, options)
    End Sub

    Public Function GetFileName(dialog As System.Windows.Forms.FileDialog) As String
        Return DataEntryForm5.GetFileName(dialog)
    End Function

    Public Function GetFocusedRow(view As DevExpress.XtraGrid.Views.Base.ColumnView) As System.Data.DataRow
        Return DataEntryForm5.GetFocusedRow(view)
    End Function

    Public Function GetLinks(link As DevExpress.XtraPrintingLinks.CompositeLinkBase) As DevExpress.XtraPrinting.LinkCollection
        Return DataEntryForm5.GetLinks(link)
    End Function

    Public Function GetParameterFields(definition As CrystalDecisions.CrystalReports.Engine.DataDefinition) As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
        Return DataEntryForm5.GetParameterFields(definition)
    End Function

    Public Function GetSubstring(text As String, startIndex As Integer, length As Integer) As String
        Return DataEntryForm5.GetSubstring(text, startIndex, length)
    End Function

    Public Function ParseDouble(text As String) As Double
        Return DataEntryForm5.ParseDouble(text)
    End Function

    Public Sub SetDiscreteValue(discreteValue As CrystalDecisions.Shared.ParameterDiscreteValue, value As Object)
        DataEntryForm5.SetDiscreteValue(discreteValue, value)
    End Sub

    Public Sub SetFileFilter(dialog As System.Windows.Forms.FileDialog, filter As String)
        DataEntryForm5.SetFileFilter(dialog, filter)
    End Sub

    Public Sub SetReportValue(report As Stimulsoft.Report.StiReport, name As String, value As Object)
        DataEntryForm5.SetReportValue(report, name, value)
    End Sub

    Public Sub SetRowValue(row As System.Data.DataRow, columnIndex As Integer, value As Object)
        DataEntryForm5.SetRowValue(row, columnIndex, value)
    End Sub

    Public Sub SetXlsxExportMode(options As DevExpress.XtraPrinting.XlsxExportOptions, mode As DevExpress.XtraPrinting.XlsxExportMode)
        DataEntryForm5.SetXlsxExportMode(options, mode)
    End Sub

    Public Function ShowMessage(text As String, caption As String, buttons As System.Windows.Forms.MessageBoxButtons, icon As System.Windows.Forms.MessageBoxIcon, defaultButton As System.Windows.Forms.MessageBoxDefaultButton) As System.Windows.Forms.DialogResult
        Return DataEntryForm5.ShowMessage(text, caption, buttons, icon, defaultButton)
    End Function

End Module
