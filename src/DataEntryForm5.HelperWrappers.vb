' Shared one-line members that each perform a single operation on WinForms, ADO.NET, System.IO,
' Stimulsoft, Crystal Reports or DevExpress objects: a call, a property read or write, a
' constructor, an operator or a conversion. Each takes its target object as an argument. The outer
' class holds no state of its own, and each result comes straight from the wrapped member,
' including its exceptions and Nothing returns. Several members chain by type. A Crystal
' ReportDocument yields DataDefinition, then ParameterFields, then one field by name, whose values
' are rebuilt from a ParameterValues collection of discrete values and applied back. A DevExpress
' composite link gathers component links under one printing system before being exported to xlsx.
' The nested GridViewContext keeps one GridView in a field and opens the popup of that view's
' active cell editor.
Imports System.Data.OleDb
Imports System.IO
Imports Newtonsoft.Json

Partial Public Class DataEntryForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False once the enumerator has moved past the last element, and Current must not be
    ''' read after that; a collection changed during enumeration makes the next call throw
    ''' InvalidOperationException.
    ''' </summary>
    Friend Shared Function AdvanceEnumerator(ByVal enumerator As System.Collections.IEnumerator) As Boolean
        Return enumerator.MoveNext()
    End Function
    ''' <summary>
    ''' Assigns through the report's string indexer, so name must match an entry the report knows;
    ''' value is passed on as Object.
    ''' </summary>
    Friend Shared Sub SetReportValue(ByVal report As Stimulsoft.Report.StiReport, ByVal name As String, ByVal value As Object)
        report(name) = value
    End Sub
    Friend Shared Sub RenderReport(ByVal report As Stimulsoft.Report.StiReport, ByVal showProgress As Boolean)
        report.Render(showProgress)
    End Sub
    Friend Shared Sub SynchronizeDictionary(ByVal dictionary As Stimulsoft.Report.Dictionary.StiDictionary)
        dictionary.Synchronize()
    End Sub
    Friend Shared Sub AssignViewerReport(ByVal viewer As Stimulsoft.Report.Viewer.StiViewerControl, ByVal report As Stimulsoft.Report.StiReport)
        viewer.Report = report
    End Sub
    Friend Shared Sub RefreshControl(ByVal control As System.Windows.Forms.Control)
        control.Refresh()
    End Sub
    Friend Shared Sub SetMdiParent(ByVal child As System.Windows.Forms.Form, ByVal parent As System.Windows.Forms.Form)
        child.MdiParent = parent
    End Sub
    Friend Shared Sub ShowControl(ByVal control As System.Windows.Forms.Control)
        control.Show()
    End Sub
    ''' <summary>
    ''' Returns Nothing when no table has that name, so callers must check the result before using
    ''' it.
    ''' </summary>
    Friend Shared Function GetDataTableByName(ByVal tables As System.Data.DataTableCollection, ByVal name As String) As Data.DataTable
        Return tables(name)
    End Function
    ''' <summary>
    ''' columnIndex is zero-based and must be below the table's column count; a database null is
    ''' written as DBNull.Value.
    ''' </summary>
    Friend Shared Sub SetRowValue(ByVal row As System.Data.DataRow, ByVal columnIndex As Integer, ByVal value As Object)
        row(columnIndex) = value
    End Sub
    Friend Shared Function CreateReportDocument() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Return New CrystalDecisions.CrystalReports.Engine.ReportDocument
    End Function
    Friend Shared Sub LoadReportDocument(ByVal document As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal fileName As String)
        document.Load(fileName)
    End Sub
    Friend Shared Sub AssignReportDataSource(ByVal document As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal dataSet As Data.DataSet)
        document.SetDataSource(dataSet)
    End Sub
    Friend Shared Function CreateParameterValues() As CrystalDecisions.Shared.ParameterValues
        Return New CrystalDecisions.Shared.ParameterValues
    End Function
    Friend Shared Function CreateDiscreteParameterValue() As CrystalDecisions.Shared.ParameterDiscreteValue
        Return New CrystalDecisions.Shared.ParameterDiscreteValue
    End Function
    Friend Shared Sub SetDiscreteValue(ByVal discreteValue As CrystalDecisions.Shared.ParameterDiscreteValue, ByVal value As Object)
        discreteValue.Value = value
    End Sub
    Friend Shared Function GetDataDefinition(ByVal document As CrystalDecisions.CrystalReports.Engine.ReportDocument) As CrystalDecisions.CrystalReports.Engine.DataDefinition
        Return document.DataDefinition
    End Function
    Friend Shared Function GetParameterFields(ByVal definition As CrystalDecisions.CrystalReports.Engine.DataDefinition) As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
        Return definition.ParameterFields
    End Function
    ''' <summary>
    ''' Looks the field up by its parameter name in the loaded report, so LoadReportDocument must
    ''' run before this.
    ''' </summary>
    Friend Shared Function GetParameterFieldByName(ByVal fields As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions, ByVal name As String) As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
        Return fields(name)
    End Function
    Friend Shared Function GetCurrentParameterValues(ByVal field As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition) As CrystalDecisions.Shared.ParameterValues
        Return field.CurrentValues
    End Function
    Friend Shared Sub ClearArrayList(ByVal list As Collections.ArrayList)
        list.Clear()
    End Sub
    ''' <summary>
    ''' Returns the zero-based index at which the value was added.
    ''' </summary>
    Friend Shared Function AddParameterValue(ByVal values As CrystalDecisions.Shared.ParameterValues, ByVal value As CrystalDecisions.Shared.ParameterValue) As Integer
        Return values.Add(value)
    End Function
    Friend Shared Sub ApplyParameterValues(ByVal field As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition, ByVal values As CrystalDecisions.Shared.ParameterValues)
        field.ApplyCurrentValues(values)
    End Sub
    ''' <summary>
    ''' ReportSource is typed Object and accepts a loaded ReportDocument or a report file path.
    ''' </summary>
    Friend Shared Sub SetViewerReportSource(ByVal viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer, ByVal source As Object)
        viewer.ReportSource = source
    End Sub
    ''' <summary>
    ''' Returns the ValueMember value of the selected item, or Nothing when nothing is selected.
    ''' </summary>
    Friend Shared Function GetSelectedValue(ByVal list As System.Windows.Forms.ListControl) As Object
        Return list.SelectedValue
    End Function
    ''' <summary>
    ''' Uses late-bound &amp; on two Objects, so both operands become strings and Nothing counts as
    ''' an empty string: "A" &amp; 5 gives "A5".
    ''' </summary>
    Friend Shared Function ConcatenateValues(ByVal left As Object, ByVal right As Object) As Object
        Return left & right
    End Function
    ''' <summary>
    ''' Returns -1 when search is absent and 0 when search is empty; the comparison follows the
    ''' current culture, and Nothing for either argument throws.
    ''' </summary>
    Friend Shared Function IndexOfText(ByVal text As String, ByVal search As String) As Integer
        Return text.IndexOf(search)
    End Function
    ''' <summary>
    ''' startIndex plus length must not exceed the text length, or ArgumentOutOfRangeException is
    ''' thrown; for "ABCDEF", 2, 3 the result is "CDE".
    ''' </summary>
    Friend Shared Function GetSubstring(ByVal text As String, ByVal startIndex As Integer, ByVal length As Integer) As String
        Return text.Substring(startIndex, length)
    End Function
    ''' <summary>
    ''' Every occurrence is replaced; an empty oldValue throws ArgumentException, and a newValue of
    ''' Nothing removes the matches.
    ''' </summary>
    Friend Shared Function ReplaceText(ByVal text As String, ByVal oldValue As String, ByVal newValue As String) As String
        Return text.Replace(oldValue, newValue)
    End Function
    ''' <summary>
    ''' Returns False rather than throwing for Nothing, empty or malformed paths and for paths the
    ''' process may not read, so False does not prove the directory is absent.
    ''' </summary>
    Friend Shared Function DirectoryExists(ByVal path As String) As Boolean
        Return Directory.Exists(path)
    End Function
    ''' <summary>
    ''' Also creates every missing parent folder, and simply returns the existing directory when it
    ''' is already there.
    ''' </summary>
    Friend Shared Function CreateDirectoryInfo(ByVal path As String) As DirectoryInfo
        Return Directory.CreateDirectory(path)
    End Function
    Friend Shared Sub ExportReportDocument(ByVal report As Stimulsoft.Report.StiReport, ByVal format As Stimulsoft.Report.StiExportFormat, ByVal fileName As String)
        report.ExportDocument(format, fileName)
    End Sub
    ''' <summary>
    ''' Sets the row state to Unchanged, so a later data adapter update skips this row; any pending
    ''' edit is ended first.
    ''' </summary>
    Friend Shared Sub AcceptRowChanges(ByVal row As System.Data.DataRow)
        row.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Commits the values proposed since BeginEdit, and does nothing when the row is not being
    ''' edited.
    ''' </summary>
    Friend Shared Sub EndRowEdit(ByVal row As System.Data.DataRow)
        row.EndEdit()
    End Sub
    Friend Shared Function CreateSaveFileDialog() As System.Windows.Forms.SaveFileDialog
        Return New System.Windows.Forms.SaveFileDialog
    End Function
    ''' <summary>
    ''' The filter holds description|pattern pairs joined by |, for example "Excel|*.xlsx"; a
    ''' malformed string throws ArgumentException.
    ''' </summary>
    Friend Shared Sub SetFileFilter(ByVal dialog As System.Windows.Forms.FileDialog, ByVal filter As String)
        dialog.Filter = filter
    End Sub
    ''' <summary>
    ''' Blocks until the dialog closes; read GetFileName only after an OK result.
    ''' </summary>
    Friend Shared Function ShowCommonDialog(ByVal dialog As System.Windows.Forms.CommonDialog) As System.Windows.Forms.DialogResult
        Return dialog.ShowDialog()
    End Function
    Friend Shared Function CreatePrintingSystem() As DevExpress.XtraPrinting.PrintingSystemBase
        Return New DevExpress.XtraPrinting.PrintingSystemBase
    End Function
    Friend Shared Function CreateCompositeLink() As DevExpress.XtraPrintingLinks.CompositeLinkBase
        Return New DevExpress.XtraPrintingLinks.CompositeLinkBase
    End Function
    ''' <summary>
    ''' The link builds its pages into the printing system assigned here.
    ''' </summary>
    Friend Shared Sub AssignPrintingSystem(ByVal link As DevExpress.XtraPrinting.LinkBase, ByVal printingSystem As DevExpress.XtraPrinting.PrintingSystemBase)
        link.PrintingSystemBase = printingSystem
    End Sub
    Friend Shared Function CreatePrintableComponentLink() As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase
        Return New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase
    End Function
    ''' <summary>
    ''' The component supplies the printable content, such as a grid control that implements
    ''' IPrintable.
    ''' </summary>
    Friend Shared Sub AssignPrintableComponent(ByVal link As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase, ByVal component As DevExpress.XtraPrinting.IPrintable)
        link.Component = component
    End Sub
    Friend Shared Function GetLinks(ByVal link As DevExpress.XtraPrintingLinks.CompositeLinkBase) As DevExpress.XtraPrinting.LinkCollection
        Return link.Links
    End Function
    ''' <summary>
    ''' Returns the index of the added link in the composite's collection.
    ''' </summary>
    Friend Shared Function AddLink(ByVal links As DevExpress.XtraPrinting.LinkCollection, ByVal link As DevExpress.XtraPrinting.LinkBase) As Integer
        Return links.Add(link)
    End Function
    Friend Shared Function CreateXlsxExportOptions() As DevExpress.XtraPrinting.XlsxExportOptions
        Return New DevExpress.XtraPrinting.XlsxExportOptions()
    End Function
    ''' <summary>
    ''' The mode decides whether the xlsx output is one sheet, one sheet per page, or separate
    ''' files.
    ''' </summary>
    Friend Shared Sub SetXlsxExportMode(ByVal options As DevExpress.XtraPrinting.XlsxExportOptions, ByVal mode As DevExpress.XtraPrinting.XlsxExportMode)
        options.ExportMode = mode
    End Sub
    ''' <summary>
    ''' Places each contained link's output on its own pages instead of continuing on the previous
    ''' link's last page.
    ''' </summary>
    Friend Shared Sub CreatePagesForEachLink(ByVal link As DevExpress.XtraPrintingLinks.CompositeLinkBase)
        link.CreatePageForEachLink()
    End Sub
    Friend Shared Function GetFileName(ByVal dialog As System.Windows.Forms.FileDialog) As String
        Return dialog.FileName
    End Function
    ''' <summary>
    ''' Writes to fileName using options, including the mode set through SetXlsxExportMode.
    ''' </summary>
    Friend Shared Sub ExportLinkToXlsx(ByVal link As DevExpress.XtraPrinting.LinkBase, ByVal fileName As String, ByVal options As DevExpress.XtraPrinting.XlsxExportOptions)
        link.ExportToXlsx(fileName, options)
    End Sub
    Friend Shared Function GetKeyCode(ByVal args As System.Windows.Forms.KeyEventArgs) As System.Windows.Forms.Keys
        Return args.KeyCode
    End Function
    ''' <summary>
    ''' Reads the fieldName column from the data-source row that matches the editor's current value.
    ''' </summary>
    Friend Shared Function GetLookUpColumnValue(ByVal lookUp As DevExpress.XtraEditors.LookUpEdit, ByVal fieldName As String) As Object
        Return lookUp.GetColumnValue(fieldName)
    End Function
    ''' <summary>
    ''' Returns Nothing when the handle points to a group row or an invalid row, or when the source
    ''' rows are not DataRowView items.
    ''' </summary>
    Friend Shared Function GetGridDataRow(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal rowHandle As Integer) As System.Data.DataRow
        Return view.GetDataRow(rowHandle)
    End Function
    ''' <summary>
    ''' Modal call: it returns only after the form closes, with the DialogResult the form set.
    ''' </summary>
    Friend Shared Function ShowFormDialog(ByVal form As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
        Return form.ShowDialog()
    End Function
    Friend Shared Sub ShowPopupEdit(ByVal edit As DevExpress.XtraEditors.PopupBaseEdit)
        edit.ShowPopup()
    End Sub
    ''' <summary>
    ''' The return value is the button the user clicked, for example Yes or No when buttons is
    ''' YesNo.
    ''' </summary>
    Friend Shared Function ShowMessage(ByVal text As String, ByVal caption As String, ByVal buttons As System.Windows.Forms.MessageBoxButtons, ByVal icon As System.Windows.Forms.MessageBoxIcon, ByVal defaultButton As System.Windows.Forms.MessageBoxDefaultButton) As System.Windows.Forms.DialogResult
        Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
    End Function
    Friend Shared Sub PerformButtonClick(ByVal button As DevExpress.XtraEditors.BaseButton)
        button.PerformClick()
    End Sub
    ''' <summary>
    ''' Late-bound comparison: two numbers compare by value, while two strings compare as text, so 3
    ''' &lt;= 10 is True but "3" &lt;= "10" is False.
    ''' </summary>
    Friend Shared Function IsLessOrEqual(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
        Return left <= right
    End Function
    ''' <summary>
    ''' Writes to the cell for fieldName in the currently focused row.
    ''' </summary>
    Friend Shared Sub SetFocusedCellValue(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal fieldName As String, ByVal value As Object)
        view.SetFocusedRowCellValue(fieldName, value)
    End Sub
    ''' <summary>
    ''' Follows the same late-bound rules as IsLessOrEqual, but returns the Boolean boxed as Object:
    ''' 10 &gt; 9 gives True, while "10" &gt; "9" gives False.
    ''' </summary>
    Friend Shared Function IsGreater2(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Object
        Return left > right
    End Function
    Friend Shared Function GetControlCollection(ByVal control As System.Windows.Forms.Control) As System.Windows.Forms.Control.ControlCollection
        Return control.Controls
    End Function
    ''' <summary>
    ''' Control.ControlCollection derives from ArrangedElementCollection, so the result of
    ''' GetControlCollection can be passed here; call AdvanceEnumerator before each read of Current.
    ''' </summary>
    Friend Shared Function GetArrangedEnumerator(ByVal elements As System.Windows.Forms.Layout.ArrangedElementCollection) As IEnumerator
        Return elements.GetEnumerator
    End Function
    Friend Shared Function GetLayoutControlByName(ByVal layout As DevExpress.XtraLayout.LayoutControl, ByVal name As String) As System.Windows.Forms.Control
        Return layout.GetControlByName(name)
    End Function
    Friend Shared Function GetChangedColumn(ByVal args As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) As DevExpress.XtraGrid.Columns.GridColumn
        Return args.Column
    End Function
    Friend Shared Function GetColumnFieldName(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String
        Return column.FieldName
    End Function
    ''' <summary>
    ''' Counts the data rows left after filtering, not including group rows.
    ''' </summary>
    Friend Shared Function GetDataRowCount(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView) As Integer
        Return view.DataRowCount
    End Function

    Friend Shared Function GetColumnName(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String
        Return column.Name
    End Function
    Friend Shared Sub DeleteGridRow(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal rowHandle As Integer)
        view.DeleteRow(rowHandle)
    End Sub
    Friend Shared Function GetGridDataSource(ByVal grid As DevExpress.XtraGrid.GridControl) As Object
        Return grid.DataSource
    End Function
    Friend Shared Function GetFocusedColumn(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView) As DevExpress.XtraGrid.Columns.GridColumn
        Return view.FocusedColumn
    End Function
    Friend Shared Function GetViewGridControl(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView) As DevExpress.XtraGrid.GridControl
        Return view.GridControl
    End Function
    ''' <summary>
    ''' Queues method to run on the control's UI thread and returns at once; the delegate is invoked
    ''' with no arguments, and the control's handle must already exist.
    ''' </summary>
    Friend Shared Function BeginInvokeDelegate(ByVal control As System.Windows.Forms.Control, ByVal method As [Delegate]) As IAsyncResult
        Return control.BeginInvoke(method)
    End Function
    Friend Shared Sub CloseForm2(ByVal form As System.Windows.Forms.Form)
        form.Close()
    End Sub
    ''' <summary>
    ''' Returns Nothing when no row is focused or the focused row is a group row.
    ''' </summary>
    Friend Shared Function GetFocusedRow(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView) As Data.DataRow
        Return view.GetFocusedDataRow
    End Function
    ''' <summary>
    ''' Accepts "True" and "False" in any case, as well as numeric strings, where "0" is False and
    ''' any other number is True; any other text throws InvalidCastException.
    ''' </summary>
    Friend Shared Function ParseBoolean(ByVal text As String) As Boolean
        Return CBool(text)
    End Function
    Friend Shared Function GetBackColor(ByVal control As System.Windows.Forms.Control) As Color
        Return control.BackColor
    End Function
    Friend Shared Sub SetBackColor(ByVal control As System.Windows.Forms.Control, ByVal color As System.Drawing.Color)
        control.BackColor = color
    End Sub
    Friend Shared Sub SetDroppedDown(ByVal combo As System.Windows.Forms.ComboBox, ByVal droppedDown As Boolean)
        combo.DroppedDown = droppedDown
    End Sub
    Friend Shared Function GetStringLength(ByVal text As String) As Integer
        Return text.Length
    End Function
    ''' <summary>
    ''' Parses with the current culture, so the decimal separator depends on regional settings;
    ''' empty or non-numeric text throws InvalidCastException.
    ''' </summary>
    Friend Shared Function ParseDouble(ByVal text As String) As Double
        Return CDbl(text)
    End Function
    ''' <summary>
    ''' Returns False for Nothing and for empty strings; "12.5" returns True where the period is the
    ''' decimal separator.
    ''' </summary>
    Friend Shared Function IsNumericValue(ByVal value As Object) As Boolean
        Return IsNumeric(value)
    End Function
    Friend Shared Function GetTextLength(ByVal text As String) As Integer
        Return text.Length
    End Function
    ''' <summary>
    ''' index must lie from 0 to Length - 1, otherwise IndexOutOfRangeException is thrown.
    ''' </summary>
    Friend Shared Function GetCharAt(ByVal text As String, ByVal index As Integer) As Char
        Return text(index)
    End Function

    ''' <summary>
    ''' Holds one grid view so an instance method can act on it later; GridView must be assigned
    ''' before ShowActiveEditorPopup runs.
    ''' </summary>
    Private NotInheritable Class GridViewContext
        Public GridView As DevExpress.XtraGrid.Views.Grid.GridView

        Friend Sub ShowActiveEditorPopup()
            ' ActiveEditor is Nothing when no cell is being edited, and TryCast yields Nothing for
            ' editors without a popup, so in both cases nothing is shown.
            Dim editor As DevExpress.XtraEditors.PopupBaseEdit = TryCast(GetActiveEditor(GridView), DevExpress.XtraEditors.PopupBaseEdit)
            If editor IsNot Nothing Then
                ShowPopupEditor(editor)
            End If
        End Sub
        ''' <summary>
        ''' Takes the view as a parameter, so it works without a GridViewContext instance.
        ''' </summary>
        Friend Shared Function GetActiveEditor(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView) As DevExpress.XtraEditors.BaseEdit
            Return view.ActiveEditor
        End Function
        Friend Shared Sub ShowPopupEditor(ByVal edit As DevExpress.XtraEditors.PopupBaseEdit)
            edit.ShowPopup()
        End Sub
    End Class
End Class
