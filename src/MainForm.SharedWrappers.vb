' Shared one-line wrappers on the main form forward calls to WinForms controls, DevExpress grids
' and lookup editors, Visual Basic runtime conversion, comparison and late-binding helpers,
' Crystal Reports and Stimulsoft report objects, file dialogs and the file system. None of the
' shared wrappers keeps state. Each one returns or assigns exactly what the wrapped member does,
' so its exceptions and its handling of Nothing or DBNull are those of the wrapped member. Crystal
' parameters are built in order: make a ParameterValues, add discrete values, then apply them to a
' field found through DataDefinition.ParameterFields. Stimulsoft reports are loaded, given
' connection strings by walking their dictionary databases, compiled, filled with named values and
' rendered, printed or exported. The nested GridViewContext keeps one target view and opens the
' dropdown of that view's active cell editor when the editor is a popup editor.
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.Utils.Menu
Imports DevExpress.Data
Imports System.Math
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigning DataSource rebinds the combo's items and can raise its selection-changed events
    ''' during this call. Handlers that read SelectedValue may therefore run before DisplayMember
    ''' and ValueMember are set by the wrappers below.
    ''' </summary>
    Friend Shared Sub SetComboDataSource(ByVal combo As System.Windows.Forms.ComboBox, ByVal source As Object)
        combo.DataSource = source
    End Sub

    ''' <summary>
    ''' Index is zero-based. An index outside 0 to Count-1 throws IndexOutOfRangeException.
    ''' </summary>
    Friend Shared Function GetColumnByIndex(ByVal columns As System.Data.DataColumnCollection, ByVal index As Integer) As System.Data.DataColumn
        Return columns.Item(index)
    End Function

    ''' <summary>
    ''' Calls ToString on the object itself, so Nothing throws NullReferenceException and
    ''' DBNull.Value gives an empty string. ObjectToText uses CStr instead, which returns Nothing
    ''' for Nothing and throws for DBNull.
    ''' </summary>
    Friend Shared Function ToText(ByVal value As Object) As String
        Return value.ToString
    End Function

    Friend Shared Sub SetValueMember(ByVal list As System.Windows.Forms.ListControl, ByVal member As String)
        list.ValueMember = member
    End Sub

    Friend Shared Sub SetDisplayMember(ByVal list As System.Windows.Forms.ListControl, ByVal member As String)
        list.DisplayMember = member
    End Sub

    Friend Shared Function ConcatThree(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return first & second & third
    End Function

    ''' <summary>
    ''' StrComp returns -1, 0 or 1 and treats Nothing as an empty string. With textCompare True the
    ''' comparison ignores case under the current culture, so "abc" against "ABC" gives 0. With
    ''' False it compares character codes, and the same pair gives 1 because 'a' (97) is greater
    ''' than 'A' (65).
    ''' </summary>
    Friend Shared Function CompareStrings(ByVal first As String, ByVal second As String, ByVal textCompare As Boolean) As Integer
        Return StrComp(first, second, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
    End Function

    Friend Shared Function GetControlText(ByVal ctl As System.Windows.Forms.Control) As String
        Return ctl.Text
    End Function

    ''' <summary>
    ''' Shared String.Equals is ordinal and case-sensitive. Two Nothing values are equal, but
    ''' Nothing and "" are not, unlike the Visual Basic = operator, which treats them as equal.
    ''' </summary>
    Friend Shared Function AreStringsEqual(ByVal first As String, ByVal second As String) As Boolean
        Return String.Equals(first, second)
    End Function

    Friend Shared Function GetPickerDate(ByVal picker As System.Windows.Forms.DateTimePicker) As System.DateTime
        Return picker.Value
    End Function

    ''' <summary>
    ''' Visual Basic Format applies a named or custom pattern using the current culture. For
    ''' example, 1234.5 with "#,##0.00" gives "1,234.50" under a culture whose group separator is a
    ''' comma and whose decimal separator is a period.
    ''' </summary>
    Friend Shared Function FormatValue(ByVal value As Object, ByVal pattern As String) As String
        Return Format(value, pattern)
    End Function

    Friend Shared Function GetFocusedCellValue(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal fieldName As String) As Object
        Return view.GetFocusedRowCellValue(fieldName)
    End Function

    ''' <summary>
    ''' Val reads leading numeric characters, skips spaces, always uses a period as the decimal
    ''' point and stops at the first character it cannot use. Val("12.5kg") is 12.5, Val("1,234") is
    ''' 1 because the comma stops parsing, and Val("abc") is 0 rather than an error.
    ''' </summary>
    Friend Shared Function ObjectValToDouble(ByVal value As Object) As Double
        Return Val(value)
    End Function

    ''' <summary>
    ''' CStr formats with the current culture, so 0.5 becomes "0.5" or "0,5" depending on the
    ''' decimal separator. Text produced here may not read back the same way through Val, which
    ''' accepts only a period.
    ''' </summary>
    Friend Shared Function DoubleToText(ByVal value As Double) As String
        Return CStr(value)
    End Function

    Friend Shared Sub BestFitGridColumns(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView)
        view.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Returns the column's footer summary object. Set its kind with SetSummaryType, for example
    ''' Sum, then its text with SetSummaryDisplayFormat, whose composite format such as "{0:n2}"
    ''' receives the computed value as argument 0.
    ''' </summary>
    Friend Shared Function GetColumnSummaryItem(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.XtraGrid.GridSummaryItem
        Return column.SummaryItem
    End Function

    Friend Shared Sub SetSummaryType(ByVal item As DevExpress.XtraGrid.GridSummaryItem, ByVal summaryType As SummaryItemType)
        item.SummaryType = summaryType
    End Sub

    Friend Shared Sub SetSummaryDisplayFormat(ByVal item As DevExpress.XtraGrid.GridSummaryItem, ByVal displayFormat As String)
        item.DisplayFormat = displayFormat
    End Sub

    ''' <summary>
    ''' RowCount counts the rows the view shows, including group rows when the grid is grouped.
    ''' GetDataRowCount counts only data rows that pass the filter, so the two differ as soon as
    ''' grouping is on.
    ''' </summary>
    Friend Shared Function GetRowCount(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView) As Integer
        Return view.RowCount
    End Function

    Friend Shared Sub SetControlEnabled(ByVal ctl As System.Windows.Forms.Control, ByVal enabled As Boolean)
        ctl.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Same Val rules as ObjectValToDouble: invalid text gives 0 instead of an exception, and a
    ''' comma never acts as a decimal separator. For example, Val("3,5") is 3.
    ''' </summary>
    Friend Shared Function StringValToDouble(ByVal text As String) As Double
        Return Val(text)
    End Function

    ''' <summary>
    ''' Visual Basic Trim strips only leading and trailing spaces, not tabs or line breaks, and
    ''' returns an empty string for Nothing.
    ''' </summary>
    Friend Shared Function TrimText(ByVal text As String) As String
        Return Trim(text)
    End Function

    Friend Shared Function GetEditValue(ByVal edit As DevExpress.XtraEditors.BaseEdit) As Object
        Return edit.EditValue
    End Function

    ''' <summary>
    ''' rowHandle is a view row handle, not a data source index. Group rows have negative handles,
    ''' and handles follow the view's current sort and filter, so the same handle can point at
    ''' another record after re-sorting.
    ''' </summary>
    Friend Shared Function GetRowCellValue5(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal rowHandle As Integer, ByVal fieldName As String) As Object
        Return view.GetRowCellValue(rowHandle, fieldName)
    End Function

    ''' <summary>
    ''' CStr on Nothing returns Nothing, and on DBNull.Value it throws InvalidCastException, so
    ''' callers reading database cells should test IsNullValue first.
    ''' </summary>
    Friend Shared Function ObjectToText(ByVal value As Object) As String
        Return CStr(value)
    End Function

    Friend Shared Sub SetControlText(ByVal ctl As System.Windows.Forms.Control, ByVal text As String)
        ctl.Text = text
    End Sub

    Friend Shared Function GetLookUpColumnValue(ByVal edit As DevExpress.XtraEditors.LookUpEdit, ByVal fieldName As String) As Object
        Return edit.GetColumnValue(fieldName)
    End Function

    ''' <summary>
    ''' Applies the Visual Basic = operator to values whose types are known only at run time. A
    ''' numeric string against a number compares numerically, so "5" against 5 is True. Nothing
    ''' compares as empty or zero, and textCompare True makes string comparison case-insensitive.
    ''' </summary>
    Friend Shared Function AreObjectsEqual(ByVal first As Object, ByVal second As Object, ByVal textCompare As Boolean) As Boolean
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(first, second, textCompare)
    End Function

    ''' <summary>
    ''' CInt rounds fractional text to the nearest even integer: "2.5" gives 2 and "3.5" gives 4.
    ''' Empty or non-numeric text throws InvalidCastException, and values outside the Int32 range
    ''' throw OverflowException.
    ''' </summary>
    Friend Shared Function StringToInteger(ByVal text As String) As Integer
        Return CInt(text)
    End Function

    ''' <summary>
    ''' Math.Round with one argument uses banker's rounding: 2.5 rounds to 2 and 3.5 to 4, so halves
    ''' do not always round up.
    ''' </summary>
    Friend Shared Function RoundDouble(ByVal value As Double) As Double
        Return Round(value)
    End Function

    Friend Shared Function ConcatTwo(ByVal first As String, ByVal second As String) As String
        Return first & second
    End Function

    ''' <summary>
    ''' IIf is an ordinary function, so both truePart and falsePart are evaluated by the caller
    ''' before the call, whichever is returned. An expression that fails on the unused branch still
    ''' fails, and the result comes back as Object.
    ''' </summary>
    Friend Shared Function ChooseByCondition(ByVal condition As Boolean, ByVal truePart As Object, ByVal falsePart As Object) As Object
        Return IIf(condition, truePart, falsePart)
    End Function

    Friend Shared Function IsPickerChecked(ByVal picker As System.Windows.Forms.DateTimePicker) As Boolean
        Return picker.Checked
    End Function

    ''' <summary>
    ''' ServerComputer.Name reports this machine's name as seen by the operating system.
    ''' </summary>
    Friend Shared Function GetServerName(ByVal computer As Microsoft.VisualBasic.Devices.ServerComputer) As String
        Return computer.Name
    End Function

    Friend Shared Function IntegerToText(ByVal value As Integer) As String
        Return CStr(value)
    End Function

    ''' <summary>
    ''' Conversions to Integer give 0 for Nothing but throw InvalidCastException for DBNull.Value.
    ''' Fractional values use the same round-half-to-even rule as StringToInteger.
    ''' </summary>
    Friend Shared Function ObjectToInteger(ByVal value As Object) As Integer
        Return CInt(value)
    End Function

    ''' <summary>
    ''' Uses the same late-bound comparison rules as AreObjectsEqual and returns the opposite result
    ''' for the same operands and textCompare flag.
    ''' </summary>
    Friend Shared Function AreObjectsNotEqual(ByVal first As Object, ByVal second As Object, ByVal textCompare As Boolean) As Boolean
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectNotEqual(first, second, textCompare)
    End Function

    ''' <summary>
    ''' The &amp; operator converts both operands to strings, with Nothing treated as empty. The
    ''' result is always text returned as Object, even when both inputs are numbers: 1 and 2 give
    ''' "12".
    ''' </summary>
    Friend Shared Function ConcatenateObjects(ByVal first As Object, ByVal second As Object) As Object
        Return first & second
    End Function

    Friend Shared Function ConcatFour(ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String) As String
        Return first & second & third & fourth
    End Function

    ''' <summary>
    ''' MsgBox is modal, and it returns which button closed it, such as MsgBoxResult.Yes. Style
    ''' combines buttons, icon and default-button flags with Or.
    ''' </summary>
    Friend Shared Function ShowMessageBox(ByVal prompt As Object, ByVal style As MsgBoxStyle, ByVal title As Object) As MsgBoxResult
        Return MsgBox(prompt, style, title)
    End Function

    ''' <summary>
    ''' NewRow gives a detached row with the table's columns and default values. The row stays
    ''' outside the table until AddDataRow adds it to the table's Rows, so values set with
    ''' SetRowValue before that are not yet visible to bound views.
    ''' </summary>
    Friend Shared Function CreateDataRow(ByVal table As System.Data.DataTable) As System.Data.DataRow
        Return table.NewRow
    End Function

    ''' <summary>
    ''' Looks up the column by name. A name the table does not have throws ArgumentException, and a
    ''' value of the wrong type for the column throws when assigned.
    ''' </summary>
    Friend Shared Sub SetRowValue(ByVal row As System.Data.DataRow, ByVal columnName As String, ByVal value As Object)
        row.Item(columnName) = value
    End Sub

    Friend Shared Sub AddDataRow(ByVal rows As System.Data.DataRowCollection, ByVal row As System.Data.DataRow)
        rows.Add(row)
    End Sub

    Friend Shared Function GetColumnOptions(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.XtraGrid.Columns.OptionsColumn
        Return column.OptionsColumn
    End Function

    ''' <summary>
    ''' ReadOnly still lets the cell editor open for selecting and copying, but it blocks changes.
    ''' SetColumnAllowEdit False stops the editor from opening at all.
    ''' </summary>
    Friend Shared Sub SetColumnReadOnly(ByVal options As DevExpress.XtraGrid.Columns.OptionsColumn, ByVal isReadOnly As Boolean)
        options.ReadOnly = isReadOnly
    End Sub

    Friend Shared Sub SetColumnAllowEdit(ByVal options As DevExpress.XtraGrid.Columns.OptionsColumn, ByVal allowEdit As Boolean)
        options.AllowEdit = allowEdit
    End Sub

    Friend Shared Sub SetColumnWidth(ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal width As Integer)
        column.Width = width
    End Sub

    ''' <summary>
    ''' The three lookup setters work together: DataSource gives the rows, ValueMember names the
    ''' field stored as the editor's EditValue, and DisplayMember names the field shown as text. A
    ''' member name missing from the source leaves the editor unable to match or display values.
    ''' </summary>
    Friend Shared Sub SetLookUpDataSource(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase, ByVal source As Object)
        item.DataSource = source
    End Sub

    Friend Shared Sub SetLookUpValueMember(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase, ByVal member As String)
        item.ValueMember = member
    End Sub

    Friend Shared Sub SetLookUpDisplayMember(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEditBase, ByVal member As String)
        item.DisplayMember = member
    End Sub

    ''' <summary>
    ''' Builds the dropdown grid's columns from the current data source fields, so it belongs after
    ''' SetLookUpDataSource. Columns can then be adjusted through GetGridLookUpView.
    ''' </summary>
    Friend Shared Sub PopulateGridLookUpColumns(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEditBase)
        item.PopulateViewColumns()
    End Sub

    Friend Shared Function GetGridLookUpView(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEditBase) As DevExpress.XtraGrid.Views.Grid.GridView
        Return item.View
    End Function

    ''' <summary>
    ''' Generates lookup columns from the bound source fields. GetLookUpColumns and
    ''' GetLookUpColumnInfo can then hide or retitle individual columns by field name, and they find
    ''' nothing to change if this step has not run.
    ''' </summary>
    Friend Shared Sub PopulateLookUpColumns(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
        item.PopulateColumns()
    End Sub

    Friend Shared Function GetLookUpColumns(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit) As DevExpress.XtraEditors.Controls.LookUpColumnInfoCollection
        Return item.Columns
    End Function

    Friend Shared Function GetLookUpColumnInfo(ByVal columns As DevExpress.XtraEditors.Controls.LookUpColumnInfoCollection, ByVal fieldName As String) As DevExpress.XtraEditors.Controls.LookUpColumnInfo
        Return columns.Item(fieldName)
    End Function

    Friend Shared Sub SetLookUpColumnVisible(ByVal column As DevExpress.XtraEditors.Controls.LookUpColumnInfo, ByVal visible As Boolean)
        column.Visible = visible
    End Sub

    Friend Shared Sub SetLookUpColumnCaption(ByVal column As DevExpress.XtraEditors.Controls.LookUpColumnInfo, ByVal caption As String)
        column.Caption = caption
    End Sub

    Friend Shared Sub SetLookUpPopupWidth(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit, ByVal width As Integer)
        item.PopupWidth = width
    End Sub

    ''' <summary>
    ''' UCase converts with the current culture's casing rules.
    ''' </summary>
    Friend Shared Function ToUpperText(ByVal text As String) As String
        Return UCase(text)
    End Function

    ''' <summary>
    ''' The picker rejects a value outside its MinDate to MaxDate range with
    ''' ArgumentOutOfRangeException, so narrow or widen the range with SetPickerMinDate and
    ''' SetPickerMaxDate first.
    ''' </summary>
    Friend Shared Sub SetPickerDate(ByVal picker As System.Windows.Forms.DateTimePicker, ByVal value As Date)
        picker.Value = value
    End Sub

    ''' <summary>
    ''' Copies the exception into the Visual Basic Err object, so Err.Number and Err.Description
    ''' describe it for code that checks Err afterwards.
    ''' </summary>
    Friend Shared Sub RecordProjectError(ByVal ex As System.Exception)
        Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex)
    End Sub

    ''' <summary>
    ''' Err.Clear resets Err.Number to 0 and empties Err.Description, ending the error state set by
    ''' RecordProjectError.
    ''' </summary>
    Friend Shared Sub ClearProjectError()
        Err.Clear()
    End Sub

    Friend Shared Sub SetEditValue(ByVal edit As DevExpress.XtraEditors.BaseEdit, ByVal value As Object)
        edit.EditValue = value
    End Sub

    Friend Shared Sub SetEditTabStop(ByVal edit As DevExpress.XtraEditors.BaseEdit, ByVal tabStop As Boolean)
        edit.TabStop = tabStop
    End Sub

    ''' <summary>
    ''' An index of -1 clears the selection, and other indexes outside the item range throw
    ''' ArgumentOutOfRangeException. A change raises SelectedIndexChanged.
    ''' </summary>
    Friend Shared Sub SetSelectedIndex(ByVal list As System.Windows.Forms.ListControl, ByVal index As Integer)
        list.SelectedIndex = index
    End Sub

    ''' <summary>
    ''' ItemIndex picks a row of the lookup's data source, and the editor's EditValue becomes that
    ''' row's ValueMember field. -1 clears the selection.
    ''' </summary>
    Friend Shared Sub SetLookUpItemIndex(ByVal edit As DevExpress.XtraEditors.LookUpEdit, ByVal index As Integer)
        edit.ItemIndex = index
    End Sub

    ''' <summary>
    ''' Returns False when focus could not be given, for example when the control is hidden,
    ''' disabled or not yet created.
    ''' </summary>
    Friend Shared Function FocusControl(ByVal ctl As System.Windows.Forms.Control) As Boolean
        Return ctl.Focus
    End Function

    ''' <summary>
    ''' The handle can be negative for a group row or the new-item row, so check it before using it
    ''' to read cell values.
    ''' </summary>
    Friend Shared Function GetFocusedRowHandle(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView) As Integer
        Return view.FocusedRowHandle
    End Function

    ''' <summary>
    ''' Writes through the view into the bound data and raises the view's CellValueChanged event.
    ''' Handlers on that event can run again, within this same call, when they themselves write
    ''' cells.
    ''' </summary>
    Friend Shared Sub SetRowCellValue(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal rowHandle As Integer, ByVal fieldName As String, ByVal value As Object)
        view.SetRowCellValue(rowHandle, fieldName, value)
    End Sub

    Friend Shared Sub ClearTextBox(ByVal box As System.Windows.Forms.TextBoxBase)
        box.Clear()
    End Sub

    Friend Shared Sub SetPickerChecked(ByVal picker As System.Windows.Forms.DateTimePicker, ByVal isChecked As Boolean)
        picker.Checked = isChecked
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, where a handler can cancel. A non-modal form is disposed once it
    ''' closes.
    ''' </summary>
    Friend Shared Sub CloseForm(ByVal frm As System.Windows.Forms.Form)
        frm.Close()
    End Sub

    Friend Shared Function GetSelectedRowsCount(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView) As Integer
        Return view.SelectedRowsCount
    End Function

    ''' <summary>
    ''' CDate parses text using the current culture's date order, so the same string can give
    ''' different dates on differently configured machines. DBNull.Value throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Shared Function ObjectToDate(ByVal value As Object) As Date
        Return CDate(value)
    End Function

    ''' <summary>
    ''' Only DBNull.Value gives True. Nothing gives False, so an unbound or empty editor value can
    ''' pass this check and still fail later conversions.
    ''' </summary>
    Friend Shared Function IsNullValue(ByVal value As Object) As Boolean
        Return IsDBNull(value)
    End Function

    ''' <summary>
    ''' Visual Basic &gt; and &lt; semantics on runtime-typed values: numbers and numeric strings
    ''' compare numerically, while two strings compare as text, case-insensitive when textCompare is
    ''' True.
    ''' </summary>
    Friend Shared Function IsObjectGreater(ByVal first As Object, ByVal second As Object, ByVal textCompare As Boolean) As Boolean
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectGreater(first, second, textCompare)
    End Function

    Friend Shared Function IsObjectLess(ByVal first As Object, ByVal second As Object, ByVal textCompare As Boolean) As Boolean
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectLess(first, second, textCompare)
    End Function

    ''' <summary>
    ''' Visual Basic + on Object operands concatenates when both are strings but adds when one is
    ''' numeric, so "1" and "2" give "12", while "1" and 2 give 3.
    ''' </summary>
    Friend Shared Function AddObjects(ByVal first As Object, ByVal second As Object) As Object
        Return first + second
    End Function

    ''' <summary>
    ''' CBool accepts "True" or "False" and numeric text, where "0" gives False and any other number
    ''' gives True. Other text throws InvalidCastException.
    ''' </summary>
    Friend Shared Function ObjectToBoolean(ByVal value As Object) As Boolean
        Return CBool(value)
    End Function

    Friend Shared Sub SetControlVisible(ByVal ctl As System.Windows.Forms.Control, ByVal visible As Boolean)
        ctl.Visible = visible
    End Sub

    Friend Shared Sub SetControlTabStop(ByVal ctl As System.Windows.Forms.Control, ByVal tabStop As Boolean)
        ctl.TabStop = tabStop
    End Sub

    ''' <summary>
    ''' This overload of the grid's GetRowCellValue takes a completion callback alongside the row
    ''' handle and field name.
    ''' </summary>
    Friend Shared Function GetRowCellValueAsync(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal rowHandle As Integer, ByVal fieldName As String, ByVal completed As OperationCompleted) As Object
        Return view.GetRowCellValue(rowHandle, fieldName, completed)
    End Function

    ''' <summary>
    ''' MinDate may not exceed MaxDate, so when moving the whole range upward set the maximum first,
    ''' and when moving it downward set the minimum first, or the setter throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend Shared Sub SetPickerMinDate(ByVal picker As System.Windows.Forms.DateTimePicker, ByVal value As Date)
        picker.MinDate = value
    End Sub

    Friend Shared Sub SetPickerMaxDate(ByVal picker As System.Windows.Forms.DateTimePicker, ByVal value As Date)
        picker.MaxDate = value
    End Sub

    ''' <summary>
    ''' Returns -1 when nothing is selected.
    ''' </summary>
    Friend Shared Function GetSelectedIndex(ByVal list As System.Windows.Forms.ListControl) As Integer
        Return list.SelectedIndex
    End Function

    ''' <summary>
    ''' CDbl follows the current culture, unlike Val: with a comma decimal separator "1,5" gives 1.5
    ''' where Val gives 1. Empty or non-numeric text throws InvalidCastException.
    ''' </summary>
    Friend Shared Function ParseDoubleText(ByVal text As String) As Double
        Return CDbl(text)
    End Function

    ''' <summary>
    ''' Returns the handles of selected rows, which can include negative group-row handles, so check
    ''' each handle before reading cell values.
    ''' </summary>
    Friend Shared Function GetSelectedRowHandles(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView) As Integer()
        Return view.GetSelectedRows
    End Function

    Friend Shared Function GetPressedKeyChar(ByVal args As System.Windows.Forms.KeyPressEventArgs) As Char
        Return args.KeyChar
    End Function

    ''' <summary>
    ''' SendKeys.Send delivers keystrokes to the active window through its message queue. Characters
    ''' such as + ^ % ~ and braces are control codes, so special keys are written like "{TAB}".
    ''' </summary>
    Friend Shared Sub SendKeystrokes(ByVal keys As String)
        System.Windows.Forms.SendKeys.Send(keys)
    End Sub

    ''' <summary>
    ''' Asc returns the code of the character in the current ANSI code page, so characters outside
    ''' that page do not match their Unicode values. Asc("A") is 65.
    ''' </summary>
    Friend Shared Function GetCharCode(ByVal character As Char) As Integer
        Return Asc(character)
    End Function

    ''' <summary>
    ''' Setting KeyChar inside a KeyPress handler changes which character the control receives, so a
    ''' handler can replace one character with another before it is inserted.
    ''' </summary>
    Friend Shared Sub SetPressedKeyChar(ByVal args As System.Windows.Forms.KeyPressEventArgs, ByVal character As Char)
        args.KeyChar = character
    End Sub

    ''' <summary>
    ''' Resolves a property or field by name at run time. With targetType Nothing the instance's own
    ''' type is searched. copyBack marks which ByRef arguments should be copied back into the array
    ''' after the call, and an unknown member throws MissingMemberException.
    ''' </summary>
    Friend Shared Function LateGetProperty(ByVal instance As Object, ByVal targetType As System.Type, ByVal memberName As String, ByVal arguments() As Object, ByVal argumentNames() As String, ByVal typeArguments() As System.Type, ByVal copyBack() As Boolean) As Object
        Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(instance, targetType, memberName, arguments, argumentNames, typeArguments, copyBack)
    End Function

    Friend Shared Sub LateSetProperty(ByVal instance As Object, ByVal targetType As System.Type, ByVal memberName As String, ByVal arguments() As Object, ByVal argumentNames() As String, ByVal typeArguments() As System.Type)
        Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateSet(instance, targetType, memberName, arguments, argumentNames, typeArguments)
    End Sub

    ''' <summary>
    ''' Not on a Boolean negates it, while on an integer it flips every bit, so Not 5 gives -6
    ''' rather than False.
    ''' </summary>
    Friend Shared Function NegateObject(ByVal value As Object) As Object
        Return Not value
    End Function

    ''' <summary>
    ''' Unlike AreObjectsEqual, this returns the comparison result as Object, so it can be passed on
    ''' to AndObjects or NegateObject without a conversion.
    ''' </summary>
    Friend Shared Function CompareObjectsEqual(ByVal first As Object, ByVal second As Object, ByVal textCompare As Boolean) As Object
        Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectEqual(first, second, textCompare)
    End Function

    Friend Shared Function CompareObjectsGreater(ByVal first As Object, ByVal second As Object, ByVal textCompare As Boolean) As Object
        Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectGreater(first, second, textCompare)
    End Function

    ''' <summary>
    ''' And on Booleans evaluates both sides and gives the logical result without short-circuiting.
    ''' On integers it is bitwise, so 6 And 3 gives 2.
    ''' </summary>
    Friend Shared Function AndObjects(ByVal first As Object, ByVal second As Object) As Object
        Return first And second
    End Function

    ''' <summary>
    ''' String.Contains is ordinal and case-sensitive. A Nothing part throws ArgumentNullException,
    ''' and a Nothing text throws NullReferenceException.
    ''' </summary>
    Friend Shared Function StringContains(ByVal text As String, ByVal part As String) As Boolean
        Return text.Contains(part)
    End Function

    Friend Shared Function CreateStiReport() As Stimulsoft.Report.StiReport
        Return New Stimulsoft.Report.StiReport
    End Function

    Friend Shared Function GetStartupPath() As String
        Return System.Windows.Forms.Application.StartupPath
    End Function

    ''' <summary>
    ''' Len returns 0 for Nothing, whereas GetStringLength reads text.Length and throws
    ''' NullReferenceException on Nothing.
    ''' </summary>
    Friend Shared Function GetTextLength(ByVal text As String) As Integer
        Return Len(text)
    End Function

    ''' <summary>
    ''' Left returns the whole string when length exceeds it and an empty string for length 0. A
    ''' negative length throws ArgumentException. For example, ("ABCDE", 3) gives "ABC" and ("AB",
    ''' 5) gives "AB".
    ''' </summary>
    Friend Shared Function GetLeftText(ByVal text As String, ByVal length As Integer) As String
        Return Microsoft.VisualBasic.Left(text, length)
    End Function

    Friend Shared Sub LoadStiReport(ByVal report As Stimulsoft.Report.StiReport, ByVal path As String)
        report.Load(path)
    End Sub

    ''' <summary>
    ''' Compile builds an executable form of the loaded template, and GetCompiledReport returns that
    ''' form. Values set through SetReportItem go into the compiled report, so loading and compiling
    ''' have to come first.
    ''' </summary>
    Friend Shared Sub CompileStiReport(ByVal report As Stimulsoft.Report.StiReport)
        report.Compile()
    End Sub

    Friend Shared Function GetCompiledReport(ByVal report As Stimulsoft.Report.StiReport) As Stimulsoft.Report.StiReport
        Return report.CompiledReport
    End Function

    Friend Shared Function GetReportDictionary(ByVal report As Stimulsoft.Report.StiReport) As Stimulsoft.Report.Dictionary.StiDictionary
        Return report.Dictionary
    End Function

    Friend Shared Function GetDictionaryDatabases(ByVal dictionary As Stimulsoft.Report.Dictionary.StiDictionary) As Stimulsoft.Report.Dictionary.StiDatabaseCollection
        Return dictionary.Databases
    End Function

    ''' <summary>
    ''' The enumerator starts before the first item. MoveEnumeratorNext must return True before
    ''' GetEnumeratorCurrent is read, and Current is invalid once MoveNext returns False. This
    ''' pattern walks the report dictionary's databases.
    ''' </summary>
    Friend Shared Function GetCollectionEnumerator(ByVal collection As System.Collections.CollectionBase) As System.Collections.IEnumerator
        Return collection.GetEnumerator
    End Function

    Friend Shared Function GetEnumeratorCurrent(ByVal enumerator As System.Collections.IEnumerator) As Object
        Return enumerator.Current
    End Function

    ''' <summary>
    ''' Only SQL database entries have a ConnectionString here, so items from the databases
    ''' enumeration must be cast to this type before calling.
    ''' </summary>
    Friend Shared Sub SetConnectionString(ByVal database As Stimulsoft.Report.Dictionary.StiSqlDatabase, ByVal connectionString As String)
        database.ConnectionString = connectionString
    End Sub

    Friend Shared Function MoveEnumeratorNext(ByVal enumerator As System.Collections.IEnumerator) As Boolean
        Return enumerator.MoveNext
    End Function

    Friend Shared Sub SetReportItem(ByVal report As Stimulsoft.Report.StiReport, ByVal name As String, ByVal value As Object)
        report.Item(name) = value
    End Sub

    ''' <summary>
    ''' Render builds the report pages from the current data and values. showProgress controls
    ''' whether a progress window appears while it runs.
    ''' </summary>
    Friend Shared Sub RenderReport(ByVal report As Stimulsoft.Report.StiReport, ByVal showProgress As Boolean)
        report.Render(showProgress)
    End Sub

    ''' <summary>
    ''' Synchronize updates the dictionary's data sources and columns to match the registered data,
    ''' so it belongs after data is registered and before rendering.
    ''' </summary>
    Friend Shared Sub SynchronizeDictionary(ByVal dictionary As Stimulsoft.Report.Dictionary.StiDictionary)
        dictionary.Synchronize()
    End Sub

    Friend Shared Sub SetViewerReport(ByVal viewer As Stimulsoft.Report.Viewer.StiViewerControl, ByVal report As Stimulsoft.Report.StiReport)
        viewer.Report = report
    End Sub

    Friend Shared Sub RefreshControl(ByVal ctl As System.Windows.Forms.Control)
        ctl.Refresh()
    End Sub

    Friend Shared Sub SetMdiParent(ByVal child As System.Windows.Forms.Form, ByVal parent As System.Windows.Forms.Form)
        child.MdiParent = parent
    End Sub

    Friend Shared Sub ShowControl(ByVal ctl As System.Windows.Forms.Control)
        ctl.Show()
    End Sub

    ''' <summary>
    ''' DataTableCollection returns Nothing, rather than throwing, when no table has that name.
    ''' </summary>
    Friend Shared Function GetDataTableByName(ByVal tables As System.Data.DataTableCollection, ByVal name As String) As System.Data.DataTable
        Return tables.Item(name)
    End Function

    ''' <summary>
    ''' Index is the zero-based column position in the row's table. An index outside the column
    ''' range throws IndexOutOfRangeException.
    ''' </summary>
    Friend Shared Sub SetRowValueByIndex(ByVal row As System.Data.DataRow, ByVal index As Integer, ByVal value As Object)
        row.Item(index) = value
    End Sub

    Friend Shared Function CreateCrystalReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Return New CrystalDecisions.CrystalReports.Engine.ReportDocument
    End Function

    Friend Shared Sub LoadCrystalReport(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal path As String)
        report.Load(path)
    End Sub

    ''' <summary>
    ''' SetDataSource binds the whole DataSet, whose table and column names must match those the
    ''' report template was designed against.
    ''' </summary>
    Friend Shared Sub SetCrystalDataSource(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal data As System.Data.DataSet)
        report.SetDataSource(data)
    End Sub

    Friend Shared Function CreateParameterValues() As CrystalDecisions.Shared.ParameterValues
        Return New CrystalDecisions.Shared.ParameterValues
    End Function

    Friend Shared Function CreateDiscreteParameterValue() As CrystalDecisions.Shared.ParameterDiscreteValue
        Return New CrystalDecisions.Shared.ParameterDiscreteValue
    End Function

    ''' <summary>
    ''' The value type has to suit the report parameter's declared type.
    ''' </summary>
    Friend Shared Sub SetDiscreteParameterValue(ByVal parameter As CrystalDecisions.Shared.ParameterDiscreteValue, ByVal value As Object)
        parameter.Value = value
    End Sub

    Friend Shared Function GetDataDefinition(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument) As CrystalDecisions.CrystalReports.Engine.DataDefinition
        Return report.DataDefinition
    End Function

    Friend Shared Function GetParameterFieldDefinitions(ByVal definition As CrystalDecisions.CrystalReports.Engine.DataDefinition) As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
        Return definition.ParameterFields
    End Function

    Friend Shared Function GetParameterFieldByName(ByVal fields As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions, ByVal name As String) As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
        Return fields.Item(name)
    End Function

    ''' <summary>
    ''' CurrentValues is the collection the report uses for this parameter. ApplyParameterValues
    ''' replaces it with a prepared collection, which is how new values take effect.
    ''' </summary>
    Friend Shared Function GetParameterCurrentValues(ByVal field As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition) As CrystalDecisions.Shared.ParameterValues
        Return field.CurrentValues
    End Function

    Friend Shared Sub ClearArrayList(ByVal list As System.Collections.ArrayList)
        list.Clear()
    End Sub

    ''' <summary>
    ''' Returns the zero-based position at which the value was added to the collection.
    ''' </summary>
    Friend Shared Function AddParameterValue(ByVal values As CrystalDecisions.Shared.ParameterValues, ByVal value As CrystalDecisions.Shared.ParameterValue) As Integer
        Return values.Add(value)
    End Function

    Friend Shared Sub ApplyParameterValues(ByVal field As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition, ByVal values As CrystalDecisions.Shared.ParameterValues)
        field.ApplyCurrentValues(values)
    End Sub

    Friend Shared Sub SetCrystalReportSource(ByVal viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer, ByVal source As Object)
        viewer.ReportSource = source
    End Sub

    Friend Shared Function FocusGridView(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView) As Boolean
        Return view.Focus
    End Function

    Friend Shared Function GetSelectedValue(ByVal list As System.Windows.Forms.ListControl) As Object
        Return list.SelectedValue
    End Function

    Friend Shared Sub SetCheckBoxChecked(ByVal box As System.Windows.Forms.CheckBox, ByVal isChecked As Boolean)
        box.Checked = isChecked
    End Sub

    Friend Shared Function IndexOfText(ByVal text As String, ByVal part As String) As Integer
        Return text.IndexOf(part)
    End Function

    Friend Shared Function SubstringOf(ByVal text As String, ByVal startIndex As Integer, ByVal length As Integer) As String
        Return text.Substring(startIndex, length)
    End Function

    Friend Shared Function ReplaceText(ByVal text As String, ByVal oldValue As String, ByVal newValue As String) As String
        Return text.Replace(oldValue, newValue)
    End Function

    Friend Shared Sub PrintStiReport(ByVal report As Stimulsoft.Report.StiReport, ByVal showPrintDialog As Boolean)
        report.Print(showPrintDialog)
    End Sub

    Friend Shared Function DirectoryExists(ByVal path As String) As Boolean
        Return IO.Directory.Exists(path)
    End Function

    Friend Shared Function CreateDirectoryPath(ByVal path As String) As IO.DirectoryInfo
        Return IO.Directory.CreateDirectory(path)
    End Function

    Friend Shared Sub ExportStiReport(ByVal report As Stimulsoft.Report.StiReport, ByVal exportFormat As Stimulsoft.Report.StiExportFormat, ByVal fileName As String)
        report.ExportDocument(exportFormat, fileName)
    End Sub

    Friend Shared Function CreateParameterFields() As CrystalDecisions.Shared.ParameterFields
        Return New CrystalDecisions.Shared.ParameterFields
    End Function

    Friend Shared Function CreateParameterField() As CrystalDecisions.Shared.ParameterField
        Return New CrystalDecisions.Shared.ParameterField
    End Function

    Friend Shared Function CreateParameterRangeValue() As CrystalDecisions.Shared.ParameterRangeValue
        Return New CrystalDecisions.Shared.ParameterRangeValue
    End Function

    Friend Shared Function GetDiscreteParameterValue(ByVal parameter As CrystalDecisions.Shared.ParameterDiscreteValue) As Object
        Return parameter.Value
    End Function

    ''' <summary>
    ''' startPage and endPage are page numbers, and passing 0 for both prints every page. copies and
    ''' collated control how many sets are sent and whether they are grouped.
    ''' </summary>
    Friend Shared Sub PrintCrystalReport(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal copies As Integer, ByVal collated As Boolean, ByVal startPage As Integer, ByVal endPage As Integer)
        report.PrintToPrinter(copies, collated, startPage, endPage)
    End Sub

    ''' <summary>
    ''' InputBox returns an empty string when the user cancels, which callers cannot tell apart from
    ''' an empty answer. xPos and yPos of -1 centre the box.
    ''' </summary>
    Friend Shared Function ShowInputBox(ByVal prompt As String, ByVal title As String, ByVal defaultResponse As String, ByVal xPos As Integer, ByVal yPos As Integer) As String
        Return InputBox(prompt, title, defaultResponse, xPos, yPos)
    End Function

    Friend Shared Sub ExportCrystalReport(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal exportFormat As CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
        report.ExportToDisk(exportFormat, fileName)
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the form closes and returns its DialogResult. A form shown this way
    ''' is hidden, not disposed, on close, so the caller owns its disposal.
    ''' </summary>
    Friend Shared Function ShowFormDialog(ByVal frm As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
        Return frm.ShowDialog
    End Function

    Friend Shared Function GetKeyCode(ByVal args As System.Windows.Forms.KeyEventArgs) As Keys
        Return args.KeyCode
    End Function

    Friend Shared Sub DeleteGridRow(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal rowHandle As Integer)
        view.DeleteRow(rowHandle)
    End Sub

    Friend Shared Function CreateSaveFileDialog() As System.Windows.Forms.SaveFileDialog
        Return New System.Windows.Forms.SaveFileDialog
    End Function

    ''' <summary>
    ''' Returns DialogResult.OK only when the user confirmed, and only then is the dialog's FileName
    ''' meaningful for export.
    ''' </summary>
    Friend Shared Function ShowCommonDialog(ByVal dialog As System.Windows.Forms.CommonDialog) As System.Windows.Forms.DialogResult
        Return dialog.ShowDialog
    End Function

    Friend Shared Function GetFileDialogFileName(ByVal dialog As System.Windows.Forms.FileDialog) As String
        Return dialog.FileName
    End Function

    Friend Shared Sub ExportGridToXls(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView, ByVal fileName As String)
        view.ExportToXls(fileName)
    End Sub

    ''' <summary>
    ''' The filter is pairs of description and pattern separated by "|", for example "Excel|*.xls".
    ''' An odd number of parts throws ArgumentException.
    ''' </summary>
    Friend Shared Sub SetFileDialogFilter(ByVal dialog As System.Windows.Forms.FileDialog, ByVal filter As String)
        dialog.Filter = filter
    End Sub

    Friend Shared Sub SetFileDialogFileName(ByVal dialog As System.Windows.Forms.FileDialog, ByVal fileName As String)
        dialog.FileName = fileName
    End Sub

    Friend Shared Sub ShowEditPopup(ByVal edit As DevExpress.XtraEditors.PopupBaseEdit)
        edit.ShowPopup()
    End Sub

    Friend Shared Sub SetFocusedCellValue(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal fieldName As String, ByVal value As Object)
        view.SetFocusedRowCellValue(fieldName, value)
    End Sub

    Friend Shared Function LateCallMethod(ByVal instance As Object, ByVal targetType As System.Type, ByVal memberName As String, ByVal arguments() As Object, ByVal argumentNames() As String, ByVal typeArguments() As System.Type, ByVal copyBack() As Boolean, ByVal ignoreReturn As Boolean) As Object
        Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateCall(instance, targetType, memberName, arguments, argumentNames, typeArguments, copyBack, ignoreReturn)
    End Function

    Friend Shared Function GetLayoutEnumerator(ByVal elements As System.Windows.Forms.Layout.ArrangedElementCollection) As System.Collections.IEnumerator
        Return elements.GetEnumerator()
    End Function

    Friend Shared Function GetLayoutControlByName(ByVal layout As DevExpress.XtraLayout.LayoutControl, ByVal name As String) As System.Windows.Forms.Control
        Return layout.GetControlByName(name)
    End Function

    Friend Shared Sub CloseEditPopup(ByVal edit As DevExpress.XtraEditors.PopupBaseEdit)
        edit.ClosePopup()
    End Sub

    Friend Shared Function GetSearchLookUpProperties(ByVal edit As DevExpress.XtraEditors.SearchLookUpEdit) As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
        Return edit.Properties
    End Function

    Friend Shared Function GetDataRowCount(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView) As Integer
        Return view.DataRowCount
    End Function

    Friend Shared Function ShowMessageDialog(ByVal text As String, ByVal caption As String, ByVal buttons As System.Windows.Forms.MessageBoxButtons, ByVal icon As System.Windows.Forms.MessageBoxIcon, ByVal defaultButton As System.Windows.Forms.MessageBoxDefaultButton) As System.Windows.Forms.DialogResult
        Return System.Windows.Forms.MessageBox.Show(text, caption, buttons, icon, defaultButton)
    End Function

    Friend Shared Function GetPopupWindow(ByVal popup As DevExpress.Utils.Win.IPopupControl) As System.Windows.Forms.Control
        Return popup.PopupWindow
    End Function

    ''' <summary>
    ''' AddHandler adds a subscription on every call, so calling this twice with the same handler
    ''' makes it run twice on each key press.
    ''' </summary>
    Friend Shared Sub AddKeyDownHandler(ByVal ctl As System.Windows.Forms.Control, ByVal handler As System.Windows.Forms.KeyEventHandler)
        AddHandler ctl.KeyDown, handler
    End Sub

    ''' <summary>
    ''' Returns Nothing when no data row is focused or when the grid is not bound to DataTable or
    ''' DataView rows.
    ''' </summary>
    Friend Shared Function GetFocusedDataRow(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView) As System.Data.DataRow
        Return view.GetFocusedDataRow
    End Function

    Friend Shared Function GetChangedColumn(ByVal args As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) As DevExpress.XtraGrid.Columns.GridColumn
        Return args.Column
    End Function

    Friend Shared Function GetColumnFieldName(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String
        Return column.FieldName
    End Function

    ''' <summary>
    ''' Subtraction on Object operands converts numeric strings, so "10" minus 3 gives 7, while
    ''' DBNull or non-numeric text throws InvalidCastException.
    ''' </summary>
    Friend Shared Function SubtractObjects(ByVal first As Object, ByVal second As Object) As Object
        Return first - second
    End Function

    Friend Shared Function GetStringLength(ByVal text As String) As Integer
        Return text.Length
    End Function

    ''' <summary>
    ''' Index is zero-based. An index at or beyond the string's Length throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Friend Shared Function GetCharAt(ByVal text As String, ByVal index As Integer) As Char
        Return text.Chars(index)
    End Function

    Friend Shared Function IsObjectGreaterOrEqual(ByVal first As Object, ByVal second As Object, ByVal textCompare As Boolean) As Boolean
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectGreaterEqual(first, second, textCompare)
    End Function

    ''' <summary>
    ''' Multiplication follows the same runtime conversions as SubtractObjects: "3" times 2 gives 6.
    ''' </summary>
    Friend Shared Function MultiplyObjects(ByVal first As Object, ByVal second As Object) As Object
        Return first * second
    End Function

    Friend Shared Function GetFocusedColumn(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView) As DevExpress.XtraGrid.Columns.GridColumn
        Return view.FocusedColumn
    End Function

    Friend Shared Function GetColumnName(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String
        Return column.Name
    End Function

    Friend Shared Function GetGridDataSource(ByVal grid As DevExpress.XtraGrid.GridControl) As Object
        Return grid.DataSource
    End Function

    Friend Shared Sub SetFocusedColumn(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal column As DevExpress.XtraGrid.Columns.GridColumn)
        view.FocusedColumn = column
    End Sub

    Friend Shared Function GetGridControl(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView) As DevExpress.XtraGrid.GridControl
        Return view.GridControl
    End Function

    ''' <summary>
    ''' BeginInvoke queues the delegate on the control's UI thread and returns at once. The delegate
    ''' runs after the current event handler finishes, which lets work such as refocusing happen
    ''' after the grid has finished its own processing. The control's handle must already exist.
    ''' </summary>
    Friend Shared Function BeginInvokeDelegate(ByVal ctl As System.Windows.Forms.Control, ByVal method As System.Delegate) As System.IAsyncResult
        Return ctl.BeginInvoke(method)
    End Function

    Friend Shared Function GetNewFocusedColumn(ByVal args As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) As DevExpress.XtraGrid.Columns.GridColumn
        Return args.FocusedColumn
    End Function

    Friend Shared Sub SelectControl(ByVal ctl As System.Windows.Forms.Control)
        ctl.Select()
    End Sub

    Friend Shared Sub SetColumnName(ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal name As String)
        column.Name = name
    End Sub

    Friend Shared Function GetIndicatorInfo(ByVal args As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) As DevExpress.Utils.Drawing.IndicatorObjectInfoArgs
        Return args.Info
    End Function

    ''' <summary>
    ''' True only for cells in the row indicator column, as opposed to the indicator header. Text
    ''' should be set on those cells only, and for data rows with non-negative handles.
    ''' </summary>
    Friend Shared Function IsRowIndicator(ByVal info As DevExpress.Utils.Drawing.IndicatorObjectInfoArgs) As Boolean
        Return info.IsRowIndicator
    End Function

    ''' <summary>
    ''' Handles of group rows are negative, so row numbering built from this handle needs to skip
    ''' them.
    ''' </summary>
    Friend Shared Function GetCustomDrawRowHandle(ByVal args As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs) As Integer
        Return args.RowHandle
    End Function

    Friend Shared Sub SetIndicatorDisplayText(ByVal info As DevExpress.Utils.Drawing.IndicatorObjectInfoArgs, ByVal text As String)
        info.DisplayText = text
    End Sub

    Friend Shared Function GetFormLocation(ByVal frm As System.Windows.Forms.Form) As System.Drawing.Point
        Return frm.Location
    End Function

    Friend Shared Function ShowMessage(ByVal text As String, ByVal caption As String) As System.Windows.Forms.DialogResult
        Return System.Windows.Forms.MessageBox.Show(text, caption)
    End Function

    Friend Shared Function GetPressedButton(ByVal args As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) As DevExpress.XtraEditors.Controls.EditorButton
        Return args.Button
    End Function

    ''' <summary>
    ''' The index is the button's position in the editor's Buttons collection, 0 for the first. It
    ''' tells which button raised ButtonPressed.
    ''' </summary>
    Friend Shared Function GetButtonIndex(ByVal button As DevExpress.XtraEditors.Controls.EditorButton) As Integer
        Return button.Index
    End Function

    Friend Shared Sub CloseFormWindow(ByVal frm As System.Windows.Forms.Form)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Holds a view so that opening its active popup can be called with no arguments, for example
    ''' from a delegate queued through BeginInvokeDelegate. TargetView must be assigned before
    ''' ShowActivePopup runs, or reading the active editor throws NullReferenceException.
    ''' </summary>
    Private NotInheritable Class GridViewContext
        Public TargetView As DevExpress.XtraGrid.Views.Grid.GridView

        Friend Sub ShowActivePopup()
            ' ActiveEditor is Nothing when no cell is being edited. TryCast also gives Nothing for
            ' editors without a dropdown, so in both cases the method does nothing rather than
            ' failing.
            Dim edit As DevExpress.XtraEditors.PopupBaseEdit = TryCast(GetActiveEditor(TargetView), DevExpress.XtraEditors.PopupBaseEdit)
            If edit IsNot Nothing Then
                OpenPopupEditor(edit)
            End If
        End Sub

        Friend Shared Function GetActiveEditor(ByVal view As DevExpress.XtraGrid.Views.Base.BaseView) As DevExpress.XtraEditors.BaseEdit
            Return view.ActiveEditor
        End Function

        Friend Shared Sub OpenPopupEditor(ByVal edit As DevExpress.XtraEditors.PopupBaseEdit)
            edit.ShowPopup()
        End Sub
    End Class

End Class
