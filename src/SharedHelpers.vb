' Forwarders to the helpers that MainForm declares Friend Shared and other classes call unqualified.
' Part of the module Helpers, whose members every class reaches unqualified; a call from MainForm itself
' still goes to its own member. The helpers DataEntryForm5 holds as well are reached there (an Import in App.vbproj).
Partial Friend Module Helpers

    ''' <summary>
    ''' Each forwarder passes its arguments on unchanged and returns MainForm's result as it is.
    ''' Null, empty or out-of-range input therefore behaves exactly as in the MainForm member of the
    ''' same name. A signature changed here must still match one that MainForm declares, or the call
    ''' no longer compiles.
    ''' </summary>
    Public Function AddComboItem(items As System.Windows.Forms.ComboBox.ObjectCollection, item As Object) As Integer
        Return MainForm.AddComboItem(items, item)
    End Function

    ''' <summary>
    ''' The handler delegate is handed on as the caller's own instance, not wrapped, so the caller's
    ''' delegate object is what MainForm receives.
    ''' </summary>
    Public Sub AddKeyDownHandler(ctl As System.Windows.Forms.Control, handler As System.Windows.Forms.KeyEventHandler)
        MainForm.AddKeyDownHandler(ctl, handler)
    End Sub

    ''' <summary>
    ''' AddLoadHandler and AddShownHandler take the same form and handler types but go to separate
    ''' MainForm members. The name the caller picks decides which one runs.
    ''' </summary>
    Public Sub AddLoadHandler(form As System.Windows.Forms.Form, handler As EventHandler)
        MainForm.AddLoadHandler(form, handler)
    End Sub

    ''' <summary>
    ''' AddObjects, AndObjects, MultiplyObjects, SubtractObjects and ConcatenateObjects take and
    ''' return Object. The result's runtime type is decided inside MainForm, so callers convert it
    ''' before using it as a number, flag or text.
    ''' </summary>
    Public Function AddObjects(first As Object, second As Object) As Object
        Return MainForm.AddObjects(first, second)
    End Function

    Public Sub AddShownHandler(form As System.Windows.Forms.Form, handler As EventHandler)
        MainForm.AddShownHandler(form, handler)
    End Sub

    Public Function AndObjects(first As Object, second As Object) As Object
        Return MainForm.AndObjects(first, second)
    End Function

    Public Sub BeginInitialize(component As System.ComponentModel.ISupportInitialize)
        MainForm.BeginInitialize(component)
    End Sub

    Public Sub BestFitGridColumns(view As DevExpress.XtraGrid.Views.Grid.GridView)
        MainForm.BestFitGridColumns(view)
    End Sub

    Public Sub ClearComboItems(items As System.Windows.Forms.ComboBox.ObjectCollection)
        MainForm.ClearComboItems(items)
    End Sub

    Public Sub ClearDataSet(dataSet As DataSet)
        MainForm.ClearDataSet(dataSet)
    End Sub

    ''' <summary>
    ''' ClearProjectError takes no argument, so it can only act on state that MainForm reaches by
    ''' itself, never on anything the caller hands over.
    ''' </summary>
    Public Sub ClearProjectError()
        MainForm.ClearProjectError()
    End Sub

    Public Sub ClearTextBox(box As System.Windows.Forms.TextBoxBase)
        MainForm.ClearTextBox(box)
    End Sub

    ''' <summary>
    ''' CloseForm and CloseFormWindow accept the same Form argument but are distinct MainForm
    ''' members. The caller's choice between them reaches MainForm unchanged.
    ''' </summary>
    Public Sub CloseForm(frm As System.Windows.Forms.Form)
        MainForm.CloseForm(frm)
    End Sub

    Public Sub CloseFormWindow(frm As System.Windows.Forms.Form)
        MainForm.CloseFormWindow(frm)
    End Sub

    ''' <summary>
    ''' The comparison helpers hand their textCompare flag on as given. CompareObjectsEqual and
    ''' CompareObjectsGreater return Object, so their results need converting before use as a
    ''' Boolean. IsObjectGreaterOrEqual already returns Boolean, and CompareStrings returns an
    ''' Integer.
    ''' </summary>
    Public Function CompareObjectsEqual(first As Object, second As Object, textCompare As Boolean) As Object
        Return MainForm.CompareObjectsEqual(first, second, textCompare)
    End Function

    Public Function CompareObjectsGreater(first As Object, second As Object, textCompare As Boolean) As Object
        Return MainForm.CompareObjectsGreater(first, second, textCompare)
    End Function

    Public Function CompareStrings(first As String, second As String, textCompare As Boolean) As Integer
        Return MainForm.CompareStrings(first, second, textCompare)
    End Function

    Public Sub CompileStiReport(report As Stimulsoft.Report.StiReport)
        MainForm.CompileStiReport(report)
    End Sub

    Public Function ConcatenateObjects(first As Object, second As Object) As Object
        Return MainForm.ConcatenateObjects(first, second)
    End Function

    ''' <summary>
    ''' ConcatTwo, ConcatThree and ConcatFour take fixed counts of strings, while ConcatStrings
    ''' takes any number. All four go to separate MainForm members.
    ''' </summary>
    Public Function ConcatFour(first As String, second As String, third As String, fourth As String) As String
        Return MainForm.ConcatFour(first, second, third, fourth)
    End Function

    Public Function ConcatStrings(ParamArray parts As String()) As String
        ' An array passed to a ParamArray parameter is passed as-is, not wrapped in another array,
        ' so MainForm sees the caller's strings one by one. A call with no arguments hands on a
        ' zero-length array, not Nothing.
        Return MainForm.ConcatStrings(parts)
    End Function

    Public Function ConcatThree(first As String, second As String, third As String) As String
        Return MainForm.ConcatThree(first, second, third)
    End Function

    Public Function ConcatTwo(first As String, second As String) As String
        Return MainForm.ConcatTwo(first, second)
    End Function

    Public Function CreateButton() As System.Windows.Forms.Button
        ' The Create* factories take no arguments, so any default such as size, text or position
        ' comes from MainForm, not from here.
        Return MainForm.CreateButton()
    End Function

    Public Function CreateCheckBox() As System.Windows.Forms.CheckBox
        Return MainForm.CreateCheckBox()
    End Function

    Public Function CreateComboBox() As System.Windows.Forms.ComboBox
        Return MainForm.CreateComboBox()
    End Function

    Public Function CreateCrystalReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' This and CreateStiReport go through MainForm. NewReportDocument and CreateReport near
        ' the end of the module build the same types directly with their parameterless
        ' constructors, so the two routes can differ if MainForm sets anything on the object.
        Return MainForm.CreateCrystalReport()
    End Function

    Public Function CreateDataSet() As DataSet
        Return MainForm.CreateDataSet()
    End Function

    Public Function CreateDataTable() As DataTable
        Return MainForm.CreateDataTable()
    End Function

    Public Function CreateFont(familyName As String, emSize As Single, style As FontStyle, unit As GraphicsUnit, charSet As Byte) As System.Drawing.Font
        ' The five arguments keep the order of the Font constructor that takes family name, size,
        ' style, unit and character set.
        Return MainForm.CreateFont(familyName, emSize, style, unit, charSet)
    End Function

    Public Function CreateLabel() As System.Windows.Forms.Label
        Return MainForm.CreateLabel()
    End Function

    Public Function CreatePanel() As System.Windows.Forms.Panel
        Return MainForm.CreatePanel()
    End Function

    Public Function CreateStiReport() As Stimulsoft.Report.StiReport
        Return MainForm.CreateStiReport()
    End Function

    Public Function CreateTextBox() As System.Windows.Forms.TextBox
        Return MainForm.CreateTextBox()
    End Function

    Public Sub DisposeComponent(component As IDisposable)
        ' DisposeComponent accepts any IDisposable, and DisposeComponentBase accepts a
        ' MarshalByValueComponent, the base of DataSet and DataTable. A DataSet fits both, so the
        ' name the caller uses picks the MainForm member.
        MainForm.DisposeComponent(component)
    End Sub

    Public Sub DisposeComponentBase(component As System.ComponentModel.MarshalByValueComponent)
        MainForm.DisposeComponentBase(component)
    End Sub

    Public Function DoubleToText(value As Double) As String
        Return MainForm.DoubleToText(value)
    End Function

    Public Sub ExportGridToXls(view As DevExpress.XtraGrid.Views.Base.BaseView, fileName As String)
        MainForm.ExportGridToXls(view, fileName)
    End Sub

    Public Function FocusControl(ctl As System.Windows.Forms.Control) As Boolean
        Return MainForm.FocusControl(ctl)
    End Function

    Public Function FormatValue(value As Object, pattern As String) As String
        Return MainForm.FormatValue(value, pattern)
    End Function

    Public Function GetButtonIndex(button As DevExpress.XtraEditors.Controls.EditorButton) As Integer
        Return MainForm.GetButtonIndex(button)
    End Function

    Public Function GetCellAppearance(column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.Utils.AppearanceObjectEx
        Return MainForm.GetCellAppearance(column)
    End Function

    Public Function GetCollectionEnumerator(collection As System.Collections.CollectionBase) As System.Collections.IEnumerator
        Return MainForm.GetCollectionEnumerator(collection)
    End Function

    Public Function GetColumnOptions(column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.XtraGrid.Columns.OptionsColumn
        Return MainForm.GetColumnOptions(column)
    End Function

    Public Function GetColumns(table As DataTable) As DataColumnCollection
        Return MainForm.GetColumns(table)
    End Function

    Public Function GetColumnSummaryItem(column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.XtraGrid.GridSummaryItem
        Return MainForm.GetColumnSummaryItem(column)
    End Function

    Public Function GetComboItems(comboBox As System.Windows.Forms.ComboBox) As System.Windows.Forms.ComboBox.ObjectCollection
        Return MainForm.GetComboItems(comboBox)
    End Function

    Public Function GetCompiledReport(report As Stimulsoft.Report.StiReport) As Stimulsoft.Report.StiReport
        Return MainForm.GetCompiledReport(report)
    End Function

    Public Function GetControls(control As System.Windows.Forms.Control) As System.Windows.Forms.Control.ControlCollection
        Return MainForm.GetControls(control)
    End Function

    Public Function GetControlText(ctl As System.Windows.Forms.Control) As String
        Return MainForm.GetControlText(ctl)
    End Function

    Public Function GetCount(collection As InternalDataCollectionBase) As Integer
        ' InternalDataCollectionBase is the base of DataRowCollection, DataColumnCollection and
        ' DataTableCollection, so any of the three fits here. GetRowCount further down takes the
        ' same collections through ICollection.
        Return MainForm.GetCount(collection)
    End Function

    Public Function GetDefaultView(table As DataTable) As DataView
        Return MainForm.GetDefaultView(table)
    End Function

    Public Function GetEditValue(edit As DevExpress.XtraEditors.BaseEdit) As Object
        Return MainForm.GetEditValue(edit)
    End Function

    Public Function GetFocusedCellValue(view As DevExpress.XtraGrid.Views.Base.ColumnView, fieldName As String) As Object
        Return MainForm.GetFocusedCellValue(view, fieldName)
    End Function

    Public Function GetFocusedDataRow(view As DevExpress.XtraGrid.Views.Base.ColumnView) As System.Data.DataRow
        Return MainForm.GetFocusedDataRow(view)
    End Function

    Public Function GetFocusedRowHandle(view As DevExpress.XtraGrid.Views.Base.ColumnView) As Integer
        Return MainForm.GetFocusedRowHandle(view)
    End Function

    Public Function GetGridColumnByName(columns As DevExpress.XtraGrid.Columns.GridColumnCollection, fieldName As String) As DevExpress.XtraGrid.Columns.GridColumn
        Return MainForm.GetGridColumnByName(columns, fieldName)
    End Function

    Public Function GetGridColumns(view As DevExpress.XtraGrid.Views.Base.ColumnView) As DevExpress.XtraGrid.Columns.GridColumnCollection
        Return MainForm.GetGridColumns(view)
    End Function

    Public Function GetGridControl(view As DevExpress.XtraGrid.Views.Base.BaseView) As DevExpress.XtraGrid.GridControl
        Return MainForm.GetGridControl(view)
    End Function

    Public Function GetGridLookUpView(item As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEditBase) As DevExpress.XtraGrid.Views.Grid.GridView
        Return MainForm.GetGridLookUpView(item)
    End Function

    Public Function GetLeftText(text As String, length As Integer) As String
        Return MainForm.GetLeftText(text, length)
    End Function

    Public Function GetLookUpColumns(item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit) As DevExpress.XtraEditors.Controls.LookUpColumnInfoCollection
        Return MainForm.GetLookUpColumns(item)
    End Function

    Public Function GetLookUpProperties(editor As DevExpress.XtraEditors.LookUpEdit) As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Return MainForm.GetLookUpProperties(editor)
    End Function

    Public Function GetObjectValue(value As Object) As Object
        Return MainForm.GetObjectValue(value)
    End Function

    Public Function GetOptionsView(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Views.Grid.GridOptionsView
        Return MainForm.GetOptionsView(view)
    End Function

    Public Function GetPickerDate(picker As System.Windows.Forms.DateTimePicker) As System.DateTime
        Return MainForm.GetPickerDate(picker)
    End Function

    Public Function GetPopupWindow(popup As DevExpress.Utils.Win.IPopupControl) As System.Windows.Forms.Control
        Return MainForm.GetPopupWindow(popup)
    End Function

    Public Function GetPressedButton(args As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) As DevExpress.XtraEditors.Controls.EditorButton
        Return MainForm.GetPressedButton(args)
    End Function

    Public Function GetReportDictionary(report As Stimulsoft.Report.StiReport) As Stimulsoft.Report.Dictionary.StiDictionary
        Return MainForm.GetReportDictionary(report)
    End Function

    Public Function GetRowAt(rows As DataRowCollection, index As Integer) As DataRow
        ' This GetRowAt takes a DataRowCollection. The overload further down takes a
        ' DataGridViewRowCollection, and the argument's declared type chooses between them when
        ' the call is compiled.
        Return MainForm.GetRowAt(rows, index)
    End Function

    Public Function GetRowCount(view As DevExpress.XtraGrid.Views.Base.BaseView) As Integer
        ' This GetRowCount takes a BaseView. The ICollection overload near the end of the module
        ' takes row collections instead.
        Return MainForm.GetRowCount(view)
    End Function

    Public Function GetRowItem(row As DataRow, index As Integer) As Object
        ' GetRowItem reads a row by column index and GetRowValue by column name. Both go to
        ' separate MainForm members, and neither converts the Object it returns.
        Return MainForm.GetRowItem(row, index)
    End Function

    Public Function GetRows(table As DataTable) As DataRowCollection
        Return MainForm.GetRows(table)
    End Function

    Public Function GetRowValue(row As DataRow, columnName As String) As Object
        Return MainForm.GetRowValue(row, columnName)
    End Function

    Public Function GetSearchLookUpProperties(edit As DevExpress.XtraEditors.SearchLookUpEdit) As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
        Return MainForm.GetSearchLookUpProperties(edit)
    End Function

    Public Function GetSelectedIndex(list As System.Windows.Forms.ListControl) As Integer
        Return MainForm.GetSelectedIndex(list)
    End Function

    Public Function GetSelectedRowsCount(view As DevExpress.XtraGrid.Views.Base.ColumnView) As Integer
        Return MainForm.GetSelectedRowsCount(view)
    End Function

    Public Function GetServerName(computer As Microsoft.VisualBasic.Devices.ServerComputer) As String
        Return MainForm.GetServerName(computer)
    End Function

    Public Function GetStartupPath() As String
        Return MainForm.GetStartupPath()
    End Function

    Public Function GetTableAt(tables As DataTableCollection, index As Integer) As DataTable
        Return MainForm.GetTableAt(tables, index)
    End Function

    Public Function GetTables(dataSet As DataSet) As DataTableCollection
        Return MainForm.GetTables(dataSet)
    End Function

    Public Function GetTextLength(text As String) As Integer
        Return MainForm.GetTextLength(text)
    End Function

    Public Function GetTextOptions(appearance As DevExpress.Utils.AppearanceObject) As DevExpress.Utils.TextOptions
        Return MainForm.GetTextOptions(appearance)
    End Function

    Public Function IsObjectGreaterOrEqual(first As Object, second As Object, textCompare As Boolean) As Boolean
        Return MainForm.IsObjectGreaterOrEqual(first, second, textCompare)
    End Function

    Public Function IsPickerChecked(picker As System.Windows.Forms.DateTimePicker) As Boolean
        Return MainForm.IsPickerChecked(picker)
    End Function

    Public Sub LoadCrystalReport(report As CrystalDecisions.CrystalReports.Engine.ReportDocument, path As String)
        ' LoadCrystalReport and LoadStiReport take the report ByVal and return nothing. MainForm
        ' can change that object but cannot hand back a different one, so the caller creates the
        ' report first, for example with CreateCrystalReport or CreateStiReport.
        MainForm.LoadCrystalReport(report, path)
    End Sub

    Public Sub LoadStiReport(report As Stimulsoft.Report.StiReport, path As String)
        MainForm.LoadStiReport(report, path)
    End Sub

    Public Function MultiplyObjects(first As Object, second As Object) As Object
        Return MainForm.MultiplyObjects(first, second)
    End Function

    Public Function ObjectToBoolean(value As Object) As Boolean
        ' ObjectToText here and ToText further down both turn an Object into a String but go to
        ' different MainForm members. Switching a caller from one to the other can change its
        ' output.
        Return MainForm.ObjectToBoolean(value)
    End Function

    Public Function ObjectToDate(value As Object) As Date
        Return MainForm.ObjectToDate(value)
    End Function

    Public Function ObjectToInteger(value As Object) As Integer
        Return MainForm.ObjectToInteger(value)
    End Function

    Public Function ObjectToText(value As Object) As String
        Return MainForm.ObjectToText(value)
    End Function

    Public Function ParseDoubleText(text As String) As Double
        Return MainForm.ParseDoubleText(text)
    End Function

    Public Sub PopulateLookUpColumns(item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
        MainForm.PopulateLookUpColumns(item)
    End Sub

    Public Function RoundDouble(value As Double) As Double
        Return MainForm.RoundDouble(value)
    End Function

    Public Sub SendKeystrokes(keys As String)
        MainForm.SendKeystrokes(keys)
    End Sub

    Public Sub SetColumnAllowEdit(options As DevExpress.XtraGrid.Columns.OptionsColumn, allowEdit As Boolean)
        ' SetColumnAllowEdit takes the column's OptionsColumn, not the column itself, so it pairs
        ' with GetColumnOptions. SetColumnAutoWidth likewise takes the GridOptionsView from
        ' GetOptionsView, and SetHorizontalAlignment takes the TextOptions from GetTextOptions.
        MainForm.SetColumnAllowEdit(options, allowEdit)
    End Sub

    Public Sub SetColumnAutoWidth(options As DevExpress.XtraGrid.Views.Grid.GridOptionsView, autoWidth As Boolean)
        MainForm.SetColumnAutoWidth(options, autoWidth)
    End Sub

    Public Sub SetColumnCaption(column As DevExpress.XtraGrid.Columns.GridColumn, caption As String)
        MainForm.SetColumnCaption(column, caption)
    End Sub

    Public Sub SetColumnVisible(column As DevExpress.XtraGrid.Columns.GridColumn, visible As Boolean)
        MainForm.SetColumnVisible(column, visible)
    End Sub

    Public Sub SetComboDataSource(combo As System.Windows.Forms.ComboBox, source As Object)
        ' SetComboDataSource, SetDisplayMember and SetValueMember are separate calls. The order in
        ' which a caller makes them reaches MainForm unchanged.
        MainForm.SetComboDataSource(combo, source)
    End Sub

    Public Sub SetConnectionString(database As Stimulsoft.Report.Dictionary.StiSqlDatabase, connectionString As String)
        ' The StiSqlDatabase is a database entry of a Stimulsoft report dictionary, such as one in
        ' the Databases of the dictionary that GetReportDictionary returns.
        MainForm.SetConnectionString(database, connectionString)
    End Sub

    Public Sub SetControlEnabled(ctl As System.Windows.Forms.Control, enabled As Boolean)
        MainForm.SetControlEnabled(ctl, enabled)
    End Sub

    Public Sub SetControlTabStop(ctl As System.Windows.Forms.Control, tabStop As Boolean)
        MainForm.SetControlTabStop(ctl, tabStop)
    End Sub

    Public Sub SetControlText(ctl As System.Windows.Forms.Control, text As String)
        MainForm.SetControlText(ctl, text)
    End Sub

    Public Sub SetControlVisible(ctl As System.Windows.Forms.Control, visible As Boolean)
        MainForm.SetControlVisible(ctl, visible)
    End Sub

    Public Sub SetCrystalDataSource(report As CrystalDecisions.CrystalReports.Engine.ReportDocument, data As System.Data.DataSet)
        MainForm.SetCrystalDataSource(report, data)
    End Sub

    Public Sub SetDataSource(grid As DevExpress.XtraGrid.GridControl, source As Object)
        MainForm.SetDataSource(grid, source)
    End Sub

    Public Sub SetDisplayMember(list As System.Windows.Forms.ListControl, member As String)
        MainForm.SetDisplayMember(list, member)
    End Sub

    Public Sub SetEditTabStop(edit As DevExpress.XtraEditors.BaseEdit, tabStop As Boolean)
        ' BaseEdit derives from Control, so a DevExpress editor fits both SetEditTabStop and
        ' SetControlTabStop. The name used decides which MainForm member runs.
        MainForm.SetEditTabStop(edit, tabStop)
    End Sub

    Public Sub SetEditValue(edit As DevExpress.XtraEditors.BaseEdit, value As Object)
        MainForm.SetEditValue(edit, value)
    End Sub

    Public Sub SetFocusedColumn(view As DevExpress.XtraGrid.Views.Base.ColumnView, column As DevExpress.XtraGrid.Columns.GridColumn)
        MainForm.SetFocusedColumn(view, column)
    End Sub

    Public Sub SetFocusedRow(view As DevExpress.XtraGrid.Views.Base.ColumnView, rowHandle As Integer)
        ' The row handle is the Integer kind that GetFocusedRowHandle returns, not a data-source
        ' index.
        MainForm.SetFocusedRow(view, rowHandle)
    End Sub

    Public Sub SetHorizontalAlignment(options As DevExpress.Utils.TextOptions, alignment As DevExpress.Utils.HorzAlignment)
        MainForm.SetHorizontalAlignment(options, alignment)
    End Sub

    Public Sub SetLookUpColumnCaption(column As DevExpress.XtraEditors.Controls.LookUpColumnInfo, caption As String)
        MainForm.SetLookUpColumnCaption(column, caption)
    End Sub

    Public Sub SetLookUpColumnVisible(column As DevExpress.XtraEditors.Controls.LookUpColumnInfo, visible As Boolean)
        MainForm.SetLookUpColumnVisible(column, visible)
    End Sub

    Public Sub SetLookUpDataSource(item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase, source As Object)
        MainForm.SetLookUpDataSource(item, source)
    End Sub

    Public Sub SetLookUpDisplayMember(item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase, member As String)
        MainForm.SetLookUpDisplayMember(item, member)
    End Sub

    Public Sub SetLookUpItemIndex(edit As DevExpress.XtraEditors.LookUpEdit, index As Integer)
        ' Unlike the other lookup setters, which take the repository item, SetLookUpItemIndex
        ' takes the LookUpEdit itself.
        MainForm.SetLookUpItemIndex(edit, index)
    End Sub

    Public Sub SetLookUpPopupWidth(item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit, width As Integer)
        ' SetLookUpPopupWidth accepts only a RepositoryItemLookUpEdit. SetLookUpDataSource,
        ' SetLookUpDisplayMember and SetLookUpValueMember also accept other lookup items through
        ' their shared base RepositoryItemLookUpEditBase.
        MainForm.SetLookUpPopupWidth(item, width)
    End Sub

    Public Sub SetLookUpValueMember(item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase, member As String)
        MainForm.SetLookUpValueMember(item, member)
    End Sub

    Public Sub SetPickerChecked(picker As System.Windows.Forms.DateTimePicker, isChecked As Boolean)
        MainForm.SetPickerChecked(picker, isChecked)
    End Sub

    Public Sub SetPickerDate(picker As System.Windows.Forms.DateTimePicker, value As Date)
        MainForm.SetPickerDate(picker, value)
    End Sub

    Public Sub SetPickerMaxDate(picker As System.Windows.Forms.DateTimePicker, value As Date)
        MainForm.SetPickerMaxDate(picker, value)
    End Sub

    Public Sub SetPickerMinDate(picker As System.Windows.Forms.DateTimePicker, value As Date)
        MainForm.SetPickerMinDate(picker, value)
    End Sub

    Public Sub SetRowCellValue(view As DevExpress.XtraGrid.Views.Base.ColumnView, rowHandle As Integer, fieldName As String, value As Object)
        MainForm.SetRowCellValue(view, rowHandle, fieldName, value)
    End Sub

    Public Sub SetRowValue(row As System.Data.DataRow, columnName As String, value As Object)
        MainForm.SetRowValue(row, columnName, value)
    End Sub

    Public Sub SetSelectedIndex(list As System.Windows.Forms.ListControl, index As Integer)
        MainForm.SetSelectedIndex(list, index)
    End Sub

    Public Sub SetSummaryDisplayFormat(item As DevExpress.XtraGrid.GridSummaryItem, displayFormat As String)
        ' The GridSummaryItem is the kind GetColumnSummaryItem returns for a column. The display
        ' format and the summary type are set by two independent calls.
        MainForm.SetSummaryDisplayFormat(item, displayFormat)
    End Sub

    Public Sub SetSummaryType(item As DevExpress.XtraGrid.GridSummaryItem, summaryType As DevExpress.Data.SummaryItemType)
        MainForm.SetSummaryType(item, summaryType)
    End Sub

    Public Sub SetValueMember(list As System.Windows.Forms.ListControl, member As String)
        MainForm.SetValueMember(list, member)
    End Sub

    Public Sub SetViewerReport(viewer As Stimulsoft.Report.Viewer.StiViewerControl, report As Stimulsoft.Report.StiReport)
        MainForm.SetViewerReport(viewer, report)
    End Sub

    Public Sub ShowEditPopup(edit As DevExpress.XtraEditors.PopupBaseEdit)
        MainForm.ShowEditPopup(edit)
    End Sub

    Public Function ShowInputBox(prompt As String, title As String, defaultResponse As String, xPos As Integer, yPos As Integer) As String
        ' The five arguments follow the order of Interaction.InputBox: prompt, title, default
        ' response, then the x and y position.
        Return MainForm.ShowInputBox(prompt, title, defaultResponse, xPos, yPos)
    End Function

    Public Function ShowMessage(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As System.Windows.Forms.DialogResult
        ' This overload goes to DataEntryForm5, not MainForm. It has five arguments and a
        ' MessageBoxButtons value and returns a DialogResult. The three-argument ShowMessage at
        ' the end returns a MsgBoxResult, so the argument list alone picks the target.
        Return DataEntryForm5.ShowMessage(text, caption, buttons, icon, defaultButton)
    End Function

    Public Function ShowMessageBox(prompt As Object, style As MsgBoxStyle, title As Object) As MsgBoxResult
        ' ShowMessageBox takes its prompt as Object and goes to MainForm. The three-argument
        ' ShowMessage at the end takes a String prompt and calls MsgBox itself.
        Return MainForm.ShowMessageBox(prompt, style, title)
    End Function

    Public Function StringContains(text As String, part As String) As Boolean
        Return MainForm.StringContains(text, part)
    End Function

    Public Function SubtractObjects(first As Object, second As Object) As Object
        Return MainForm.SubtractObjects(first, second)
    End Function

    Public Sub SuspendControlLayout(control As System.Windows.Forms.Control)
        MainForm.SuspendControlLayout(control)
    End Sub

    Public Function ToDouble(value As Object) As Double
        Return MainForm.ToDouble(value)
    End Function

    Public Function ToText(value As Object) As String
        Return MainForm.ToText(value)
    End Function

    Public Function ToUpperText(text As String) As String
        Return MainForm.ToUpperText(text)
    End Function

    Public Function TrimText(text As String) As String
        Return MainForm.TrimText(text)
    End Function

    ' The callers also pass a DataGridView, or a grid view, where MainForm's helpers take a DataTable.
    Public Function GetRows(grid As DataGridView) As DataGridViewRowCollection
        ' DataGridView.Rows is the grid's live collection, not a copy, so rows added or removed
        ' through it change the grid at once.
        Return grid.Rows
    End Function

    Public Function GetRowAt(rows As DataGridViewRowCollection, index As Integer) As DataGridViewRow
        ' The indexer throws ArgumentOutOfRangeException for an index below zero or at or past
        ' Count. When AllowUserToAddRows is on, Count includes the new-row placeholder. With three
        ' data rows, for example, index 3 is that placeholder, not an error.
        Return rows(index)
    End Function

    Public Function GetColumns(grid As DataGridView) As DataGridViewColumnCollection
        ' Like GetRows, this returns the grid's live column collection, so columns added through
        ' it appear in the grid.
        Return grid.Columns
    End Function

    Public Function GetColumns(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Columns.GridColumnCollection
        ' GridView derives from ColumnView, so it would also fit MainForm's GetGridColumns. Calls
        ' named GetColumns resolve here and read the view's Columns directly.
        Return view.Columns
    End Function

    Public Function GetGridColumns(grid As DataGridView) As DataGridViewColumnCollection
        ' This is the same name as MainForm's ColumnView helper, told apart by argument type. For
        ' a DataGridView it returns the same collection as GetColumns.
        Return grid.Columns
    End Function

    Public Function GetRowCount(rows As ICollection) As Integer
        ' Any ICollection fits, including DataRowCollection, DataGridViewRowCollection and arrays.
        ' Count is read at call time, so a DataGridView with three data rows and
        ' AllowUserToAddRows on gives 4.
        Return rows.Count
    End Function

    Public Function AddRow(rows As DataGridViewRowCollection) As Integer
        ' Add with no arguments appends a row built from the grid's RowTemplate and returns its
        ' index. A grid holding two rows and no placeholder returns 2. It throws
        ' InvalidOperationException when the grid has a DataSource or no columns.
        Return rows.Add()
    End Function

    Public Function AddColumn(columns As DataColumnCollection, columnName As String) As DataColumn
        ' Add with only a name creates a column of type String. A name already in the table throws
        ' DuplicateNameException.
        Return columns.Add(columnName)
    End Function

    ' New objects of the report and printing libraries.
    Public Function CreateReport() As Stimulsoft.Report.StiReport
        ' Each call builds a new, empty report without going through MainForm.CreateStiReport. It
        ' holds no template until one is loaded into it.
        Return New Stimulsoft.Report.StiReport()
    End Function

    Public Function NewReportDocument() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' A new ReportDocument holds no report file until one is loaded into it, for instance
        ' through LoadCrystalReport.
        Return New CrystalDecisions.CrystalReports.Engine.ReportDocument()
    End Function

    Public Function NewParameterValues() As CrystalDecisions.Shared.ParameterValues
        ' The collection starts empty. Discrete values from the two factories below are what get
        ' added to it.
        Return New CrystalDecisions.Shared.ParameterValues()
    End Function

    Public Function NewDiscreteValue() As CrystalDecisions.Shared.ParameterDiscreteValue
        ' NewDiscreteValue and CreateParameterDiscreteValue build the same type the same way. Each
        ' call gives a new instance whose Value is still unset.
        Return New CrystalDecisions.Shared.ParameterDiscreteValue()
    End Function

    Public Function CreateParameterDiscreteValue() As CrystalDecisions.Shared.ParameterDiscreteValue
        Return New CrystalDecisions.Shared.ParameterDiscreteValue()
    End Function

    Public Function CreateDataSource() As Microsoft.Reporting.WinForms.ReportDataSource
        ' The data source starts with neither Name nor Value. The report uses it only once Name
        ' matches a dataset of the report definition and Value holds the data.
        Return New Microsoft.Reporting.WinForms.ReportDataSource()
    End Function

    Public Function CreateParameter(name As String, value As String) As Microsoft.Reporting.WinForms.ReportParameter
        ' The constructor with a name and one string builds a single-valued parameter.
        Return New Microsoft.Reporting.WinForms.ReportParameter(name, value)
    End Function

    Public Function CreateComponentLink() As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase
        ' The link starts with no Component assigned, so it has nothing to print until one is set.
        Return New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase()
    End Function

    Public Function CreateXlsxOptions() As DevExpress.XtraPrinting.XlsxExportOptions
        ' The options keep the library's defaults. Nothing here sets a sheet name or an export
        ' mode.
        Return New DevExpress.XtraPrinting.XlsxExportOptions()
    End Function

    Public Function ShowMessage(prompt As String, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
        ' MsgBox shows a modal box and blocks until the user closes it, then returns the button
        ' pressed, such as MsgBoxResult.Yes for a YesNo style. This path uses neither MainForm nor
        ' DataEntryForm5.
        Return Interaction.MsgBox(prompt, buttons, title)
    End Function

End Module
