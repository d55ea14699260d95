' Runs a receipt entry form: on load it fills the lookup editors and sets up the grids, it
' switches buttons and panels between a list state and an entry state, and it saves a receipt
' header and its detail rows through stored procedures. The header and each detail row are built
' from control text and grid cells and sent through the shared _dataAccess object, where
' InitCommand starts a command, AddParameter calls fill it and ExecuteCommand runs it. _entryMode
' records the state (-1 after a reset, 1 for a new entry, 0 from ShowReadOnlyState), and
' ConfirmClose reads it to decide whether to ask before closing. Every query runner here
' overwrites _currentCode, so it holds whichever query ran last.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class DataEntryForm5
    Inherits Form

#Region "Declare"
    ''' <summary>
    ''' Form state: -1 after ResetEntryFields, 1 after StartNewEntry, 0 after ShowReadOnlyState.
    ''' ConfirmClose closes without asking only when it is -1.
    ''' </summary>
    Private _entryMode As Integer
    ''' <summary>
    ''' Set once in OnFormLoadSetup from CountMatches.
    ''' </summary>
    Private _primaryCount As Integer
    Private _secondaryCount As Integer
    Private _siteData As New DataSet
    Private _itemData As New DataSet
    ''' <summary>
    ''' Rebuilt from scratch by BuildGridColumns on every new entry, so earlier rows are dropped.
    ''' The detail grid is bound to it until ResetEntryFields detaches the grid.
    ''' </summary>
    Private _detailTable As DataTable
    ''' <summary>
    ''' StartNewEntry reads row 0 of its first table to seed the blank detail row, so the table must
    ''' hold at least one row by then.
    ''' </summary>
    Private _productData As New DataSet
    ''' <summary>
    ''' Emptied by ResetEntryFields. The DataSet object itself is kept and reused.
    ''' </summary>
    Private _entryData As New DataSet
    Friend _toDatePicker As DateTimePicker
    Friend _fromDatePicker As DateTimePicker
    Friend _deleteButton As Button
    Friend _saveButton As Button
    Friend _newButton As Button
    Friend _listGrid As GridControl
    Friend _entryGroupBox As GroupBox
    Friend _detailView As GridView
    Friend _itemColumn As GridColumn
    Friend _groupLookUp As LookUpEdit
    Friend _categoryLookUp As LookUpEdit
    Friend _typeComboBox As ComboBox
    Friend _statusComboBox As ComboBox
    Friend _idTextBox As TextBox
    Friend _weightTextBox As TextBox
    Friend _heightTextBox As TextBox
    Friend _widthTextBox As TextBox
    Friend _amountTextBox As TextBox
    Friend _feeTextBox As TextBox
    Friend _taxTextBox As TextBox
    ''' <summary>
    ''' Cell editor for the detail grid. Its list comes from BindProductRepository.
    ''' </summary>
    Friend _productRepository As RepositoryItemLookUpEdit
    Friend _unitLookUp As LookUpEdit
    Friend _siteLookUp As LookUpEdit
    Friend _noteTextBox As TextBox
#End Region

#Region "Write Process"
    ''' <summary>
    ''' Saves the header with one stored procedure call, then walks every detail grid row. A row is
    ''' skipped when its checked cell is empty. If its second checked cell is 0, the row goes to
    ''' SaveGridRow with the header number; otherwise AddRowParameters sends it. Every value is an
    ''' input, and the list has to stay in step with the procedure's parameter list.
    ''' </summary>
    Public Sub AddSaveParameters()
        _dataAccess.InitCommand("uspTransactionReceiveCheck", CommandKind.StoredProcedure)
        ' Val reads only the leading numeric part of the text: "" gives 0, and "1,250" gives 1
        ' because Val stops at the comma.
        _dataAccess.AddParameter("@intID", SqlDataType.int, Val(_idTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@varNoteReceive", SqlDataType.varchar, Trim(ProductLookUp.Text), ParamDirection.Input, True)
        ' The date is sent as text formatted with AppSettings.DateFormat, not as a DateTime value,
        ' so the format must be one the database can parse.
        _dataAccess.AddParameter("@datDateEntry", SqlDataType.DateTime, Format(_entryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter("@varUserEntry", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@varDesReceive", SqlDataType.varchar, _captionLabel.Text, ParamDirection.Input, True)
        _dataAccess.AddParameter("@varNoteTransaction", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The lookups' EditValue holds the bound value member. ResetEntryFields sets these lookups
        ' to 0, so a header saved straight after a reset carries 0 here.
        _dataAccess.AddParameter("@intLocationID", SqlDataType.int, Val(_siteLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@intVendorCustomerID", SqlDataType.int, Val(_unitLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@intProductVendorID", SqlDataType.int, Val(ItemLookUp.EditValue), ParamDirection.Input, True)
        _dataAccess.AddParameter("@bitStatus", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@varUserApprove", SqlDataType.varchar, Trim(CStr(_categoryLookUp.EditValue)), ParamDirection.Input, True)
        _dataAccess.AddParameter("@varDesApprove", SqlDataType.varchar, Trim(CStr(_groupLookUp.EditValue)), ParamDirection.Input, True)
        _dataAccess.AddParameter("@varUnitProductService", SqlDataType.varchar, _sortComboBox.Text, ParamDirection.Input, True)
        _dataAccess.AddParameter("@varNumberInvoice", SqlDataType.varchar, Trim(_noteTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@varVendorGroup", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Amount text goes through Val, so non-numeric text is sent as 0 instead of raising an
        ' error.
        _dataAccess.AddParameter("", SqlDataType.float, Val(_amountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, _statusComboBox.Text, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The branch and user ids come from application settings, not from the form.
        _dataAccess.AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(TotalBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_footerTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_regionTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_lengthTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_widthTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_heightTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_weightTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "" & AppSettings.CurrentUser, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_feeTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_taxTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)

        ' The type combo's text decides which of three float slots gets the amount; the other two
        ' get 0. Exactly three values are added only when the text matches one of the cases, so an
        ' unmatched text changes how many parameters follow.
        Select Case _typeComboBox.Text
            Case ""
                _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, Val(_amountTextBox.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                _dataAccess.AddParameter("", SqlDataType.float, Val(_amountTextBox.Text), ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            Case ""
                _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
                _dataAccess.AddParameter("", SqlDataType.float, Val(_amountTextBox.Text), ParamDirection.Input, True)
        End Select
        ' The header number is taken from AmountLabel and converted by Val. The detail calls below
        ' use the same source, which ties each row to this header.
        _dataAccess.AddParameter("", SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        ' The header is written before any detail row, so a failure here stops the loop from
        ' running.
        _dataAccess.ExecuteCommand()

        ' RowCount covers the rows the view currently shows. Rows hidden by a filter are not
        ' visited.
        For i As Integer = 0 To _detailView.RowCount - 1
            If _detailView.GetRowCellValue(i, "") <> "" Then
                If _detailView.GetRowCellValue(i, "") = 0 Then
                    ' CInt(Val(...)) rounds the label value to an Integer, for example "12.6"
                    ' becomes 13.
                    SaveGridRow(i, CInt(Val(AmountLabel.Text)))
                Else
                    AddRowParameters(i)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends one detail grid row to the detail save procedure. It reads the row's cells by handle
    ''' and converts numeric cells with Val, text cells with Trim(CStr(...)), and nullable date
    ''' cells with IIf. The first parameter is the header number from AmountLabel, so it must be
    ''' called after the header has set that label.
    ''' </summary>
    Public Sub AddRowParameters(ByVal rowIndex As Integer)
        _dataAccess.InitCommand("uspTransactionReceiveDTSave", CommandKind.StoredProcedure)
        _dataAccess.AddParameter("", SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        ' IIf evaluates both branches, so the cell is read twice whichever way the test goes. A
        ' cell that returns Nothing is sent as an empty string.
        _dataAccess.AddParameter("", SqlDataType.varchar, IIf(_detailView.GetRowCellValue(rowIndex, "") Is Nothing, "", _detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        ' A date cell that returns Nothing is sent as DBNull.Value, so the procedure receives NULL
        ' and not a default date.
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(_detailView.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, _detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(_detailView.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, _detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.DateTime, IIf(_detailView.GetRowCellValue(rowIndex, "") Is Nothing, DBNull.Value, _detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.varchar, Trim(CStr(_detailView.GetRowCellValue(rowIndex, ""))), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.float, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        _dataAccess.AddParameter("", SqlDataType.int, Val(_detailView.GetRowCellValue(rowIndex, "")), ParamDirection.Input, True)
        ' Each call opens and runs its own command, so rows are saved one at a time and an earlier
        ' row stays written if a later one fails.
        _dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Builds SQL text from the AmountLabel value and runs it twice in sequence. Each string is
    ''' rebuilt just before it runs, and the second run starts after the first has finished. Val
    ''' turns an empty label into 0, which then appears in the text.
    ''' </summary>
    Public Sub ExecuteCurrentQueries()
        _currentCode = "" & Val(AmountLabel.Text)
        _dataAccess.ExecuteSql(_currentCode)
        _currentCode = "" & Val(AmountLabel.Text)
        _dataAccess.ExecuteSql(_currentCode)
    End Sub
#End Region

#Region "Init"
    ''' <summary>
    ''' Runs the query into a new DataSet and binds its first table to the lookup. The DataSource
    ''' has to be set before PopulateColumns, because PopulateColumns creates one lookup column for
    ''' each field. The named column settings that follow work only on those created columns. A
    ''' query that returns no result set fails at Tables(0).
    ''' </summary>
    Public Sub BindSiteLookUp(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As New DataSet()
        _currentCode = query
        _dataAccess.FillDataSet(_currentCode, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        ' The popup is 1000 pixels wide here, compared with 500 in BindCategoryLookUp and 300 in
        ' BindRegionLookUp.
        lookUp.Properties.PopupWidth = 1000
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Same steps as BindSiteLookUp: fill, bind, populate, hide columns and set a caption. Only the
    ''' editor and query passed in differ.
    ''' </summary>
    Public Sub BindUnitLookUp(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As New DataSet()
        _currentCode = query
        _dataAccess.FillDataSet(_currentCode, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 1000
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Same binding steps again, used for ItemLookUp with a branch-filtered query.
    ''' </summary>
    Public Sub BindClientLookUp(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As New DataSet()
        _currentCode = query
        _dataAccess.FillDataSet(_currentCode, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 1000
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Used for both _categoryLookUp and _groupLookUp. It renames columns instead of hiding any and
    ''' uses a narrower popup.
    ''' </summary>
    Public Sub BindCategoryLookUp(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As New DataSet()
        _currentCode = query
        _dataAccess.FillDataSet(_currentCode, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.PopupWidth = 500
    End Sub

    ''' <summary>
    ''' The plain form of the binding: one caption and a 300 pixel popup, with no columns hidden.
    ''' </summary>
    Public Sub BindRegionLookUp(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As New DataSet()
        _currentCode = query
        _dataAccess.FillDataSet(_currentCode, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Loads all products into the grid's cell editor. Rows added to the detail grid later pick
    ''' their value from this list.
    ''' </summary>
    Public Sub BindProductRepository()
        Dim data As New DataSet()
        _currentCode = "uspProductSelect_All"
        _dataAccess.FillDataSet(_currentCode, data)
        _productRepository.DataSource = data.Tables(0)
        _productRepository.ValueMember = ""
        _productRepository.DisplayMember = ""
    End Sub

    ''' <summary>
    ''' Sets up the list state when the form loads. It sets the period dates, loads lookup sources
    ''' and the product list, stores the two counts, writes a report record and configures the list
    ''' grid. Then it enables only New, Close and the list, and binds every lookup editor.
    ''' Branch-specific lookups build their query by putting AppSettings.BranchId between two text
    ''' parts.
    ''' </summary>
    Public Sub OnFormLoadSetup()
        _fromDatePicker.Value = AppSettings.PeriodStart
        _toDatePicker.Value = AppSettings.PeriodEnd
        LoadLookupSources()
        BindProductRepository()
        _primaryCount = CountMatches("")
        _secondaryCount = CountMatches("")
        SaveReportRecord(AppSettings.DefaultFilter, CStr(0))
        ConfigureGridColumns()
        ' List state: New and Close stay enabled, while Save, Edit, Delete and Cancel wait until
        ' an entry is started.
        _newButton.Enabled = True
        _deleteButton.Enabled = False
        _saveButton.Enabled = False
        _editButton.Enabled = False
        _cancelButton.Enabled = False
        _closeButton.Enabled = True
        _listGrid.Enabled = True
        _entryGroupBox.Enabled = False
        _detailPanel.Enabled = False
        BindRegionLookUp(ProductLookUp, "", "")
        BindClientLookUp(ItemLookUp, "" & AppSettings.BranchId & "", "")
        BindUnitLookUp(_unitLookUp, "" & AppSettings.BranchId & "", "")
        BindSiteLookUp(_siteLookUp, "" & AppSettings.BranchId & "", "")
        BindCategoryLookUp(_categoryLookUp, "", "")
        ' ItemIndex picks a row of the bound table, so it must come after BindCategoryLookUp.
        ' Index 0 selects the first category.
        _categoryLookUp.ItemIndex = 0
        BindCategoryLookUp(_groupLookUp, "", "")
        FillLookupCombo(_sortComboBox, "")
    End Sub

    ''' <summary>
    ''' Turns the first column of every row the query returns into suggestions for the editor's
    ''' inner text box. The suggestion list is attached only after it has been filled. SuggestAppend
    ''' both shows the dropdown and completes the typed text inline.
    ''' </summary>
    Public Sub BindAutoComplete(ByVal query As String, ByVal editor As TextEdit)
        Dim suggestions As New AutoCompleteStringCollection()
        Dim data As New DataSet()
        _currentCode = query
        _dataAccess.FillDataSet(_currentCode, data)
        For i As Integer = 0 To data.Tables(0).Rows.Count - 1
            suggestions.Add(CStr(data.Tables(0).Rows(i)(0)))
        Next
        editor.MaskBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        editor.MaskBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        editor.MaskBox.AutoCompleteCustomSource = suggestions
    End Sub
#End Region

#Region "Form Process"
    ''' <summary>
    ''' Switches to entry mode 1. It enables the entry group, locks the list, stops future dates,
    ''' and preselects site, unit or item when the matching setting applies and the source table has
    ''' exactly one row. It then rebuilds the detail grid and seeds its first row. BuildGridColumns
    ''' must run before the SetRowCellValue call, because it creates and focuses the single blank
    ''' row that the call writes into.
    ''' </summary>
    Public Sub StartNewEntry()
        _entryGroupBox.Enabled = True
        _listGrid.Enabled = False
        _newButton.Enabled = False
        _deleteButton.Enabled = False
        _saveButton.Enabled = True
        _editButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _entryMode = 1
        ' MaxDate is set to the moment the entry starts, so the picker refuses any later date.
        _entryDatePicker.MaxDate = DateTime.Now
        ' Preselects only when there is exactly one row. With zero or two or more rows the user
        ' has to choose. _siteData must already hold a table, otherwise Tables(0) throws.
        If UCase(AppSettings.AutoSelectSite) = "" AndAlso _siteData.Tables(0).Rows.Count = 1 Then
            _siteLookUp.EditValue = _siteData.Tables(0).Rows(0)("")
        End If
        If UCase(AppSettings.AutoSelectUnit) = "" AndAlso _summaryData.Tables(0).Rows.Count = 1 Then
            _unitLookUp.EditValue = _summaryData.Tables(0).Rows(0)("")
        End If
        If UCase(AppSettings.AutoSelectItem) = "" AndAlso _itemData.Tables(0).Rows.Count = 1 Then
            ItemLookUp.EditValue = _itemData.Tables(0).Rows(0)("")
        End If
        _detailPanel.Enabled = False
        BuildGridColumns()
        ' SelectedIndex 0 needs each combo to have at least one item.
        _statusComboBox.SelectedIndex = 0
        _typeComboBox.SelectedIndex = 0
        ' When the setting applies, the category is fixed to the configured default and left out
        ' of the Tab order.
        If UCase(AppSettings.LockCategory) = "" Then
            _categoryLookUp.TabStop = False
            _categoryLookUp.EditValue = AppSettings.DefaultCategory
        End If
        If UCase(AppSettings.LockGroup) = "" Then
            _groupLookUp.TabStop = False
            _groupLookUp.EditValue = AppSettings.DefaultGroup
        End If
        ProductLookUp.Text = AppSettings.CurrentUser
        ' Writes the first product's value into the focused row, which is row 0 as set by
        ' BuildGridColumns.
        _detailView.SetRowCellValue(_detailView.FocusedRowHandle, "", _productData.Tables(0).Rows(0)(""))
        _detailView.FocusedColumn = _itemColumn
    End Sub

    ''' <summary>
    ''' Creates a new 19-column detail table with defaults: 2 Integer, 6 String, 9 Double and 2
    ''' DateTime columns. It adds one row built from those defaults, binds the table to the detail
    ''' grid and centres four of the columns. The DateTime columns default to DBNull.Value, so new
    ''' rows start with no date.
    ''' </summary>
    Public Sub BuildGridColumns()
        _detailTable = New DataTable()
        _detailTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _detailTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _detailTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _detailTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0.0
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0.0
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0.0
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _detailTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailTable.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        _detailTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailTable.Columns.Add("", GetType(DateTime)).DefaultValue = DBNull.Value
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _detailTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _detailTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        ' Rows.Add() with no arguments fills every cell from the column DefaultValue. This gives
        ' the grid one editable row to start from.
        _detailTable.Rows.Add()
        _detailGrid.DataSource = _detailTable
        ' With auto width off, each column keeps its own width and the grid scrolls sideways
        ' instead of squeezing 19 columns into view.
        _detailView.OptionsView.ColumnAutoWidth = False
        ' The view creates its columns when the table is bound, so these lookups have to come
        ' after the DataSource assignment.
        _detailView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _detailView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _detailView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _detailView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _detailView.FocusedRowHandle = 0
    End Sub

    ''' <summary>
    ''' Sets mode 0 with the same button layout as StartNewEntry, but it does not touch field values
    ''' or rebuild the detail grid.
    ''' </summary>
    Public Sub ShowReadOnlyState()
        _entryGroupBox.Enabled = True
        _listGrid.Enabled = False
        _newButton.Enabled = False
        _deleteButton.Enabled = False
        _saveButton.Enabled = True
        _editButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _entryMode = 0
        _detailPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the form to the list state with mode -1. It clears every entry field, sets the
    ''' lookups to 0 and detaches the detail grid. Cancel stays enabled here, unlike in the load
    ''' state.
    ''' </summary>
    Public Sub ResetEntryFields()
        _entryGroupBox.Enabled = False
        _listGrid.Enabled = True
        _newButton.Enabled = True
        _deleteButton.Enabled = False
        _saveButton.Enabled = False
        _editButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _newButton.Focus()
        AmountLabel.Text = ""
        _idTextBox.Clear()
        ProductLookUp.Text = AppSettings.CurrentUser
        ' Setting 0 clears the selection only if no row in the lookup has 0 as its value member.
        _unitLookUp.EditValue = 0
        _siteLookUp.EditValue = 0
        ItemLookUp.EditValue = 0
        TotalBox.Clear()
        _groupLookUp.Text = ""
        _amountTextBox.Clear()
        _taxTextBox.Clear()
        _feeTextBox.Clear()
        _lengthTextBox.Clear()
        _widthTextBox.Clear()
        _weightTextBox.Clear()
        _heightTextBox.Clear()
        _regionTextBox.Clear()
        _footerTextBox.Clear()
        QuantityBox.Clear()
        RemarkBox.Clear()
        _noteTextBox.Clear()
        _captionLabel.Text = ""
        _activeCheckBox.Checked = False
        ReferenceBox.Clear()
        ' DataSet.Clear removes the rows but keeps the table definitions.
        _entryData.Clear()
        ' Detaching leaves _detailTable holding its rows until BuildGridColumns replaces it on the
        ' next new entry.
        _detailGrid.DataSource = Nothing
        _entryMode = -1
    End Sub

    ''' <summary>
    ''' Writes the default report record first, then resets. ResetAllFields does exactly the same
    ''' steps.
    ''' </summary>
    Public Sub ClearEntryAndReset()
        SaveReportRecord(AppSettings.DefaultFilter, CStr(0))
        ResetEntryFields()
        _detailPanel.Enabled = False
    End Sub

    Public Sub ResetAllFields()
        SaveReportRecord(AppSettings.DefaultFilter, CStr(0))
        ResetEntryFields()
        _detailPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Resets without writing a report record. This is the only difference from ClearEntryAndReset.
    ''' </summary>
    Public Sub ResetAndHide()
        ResetEntryFields()
        _detailPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes at once when no entry is in progress (mode -1). In modes 0 and 1 it closes only after
    ''' a Yes answer, and a No keeps the form open with the entry untouched.
    ''' </summary>
    Public Sub ConfirmClose()
        If _entryMode = -1 Then
            Close()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Close()
        End If
    End Sub
#End Region

End Class
