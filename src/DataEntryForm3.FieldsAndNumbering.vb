Partial Public Class DataEntryForm3
    Inherits System.Windows.Forms.Form

    ' The fields and controls the code uses and nothing declares.
    Dim SqlText, _sqlQuery As String
    ''' <summary>-1 while nothing is open, 0 while adding and 1 while editing (BeginAdd, BeginEdit).</summary>
    Dim EditMode As Integer = -1
    Dim FormAdd, DocumentNumber, EntryNumberOne, EntryNumberTwo, EntryNumberThree As Integer
    Dim _minusEntered, _dotEntered As Boolean
    Dim CommandDataSet As New DataSet, _taxDataSet As New DataSet
    Friend _resultsGrid As New DataGridView, _listGrid As New DataGridView
    Friend GridToolOne As New ToolStrip, GridToolTwo As New ToolStrip, GridToolThree As New ToolStrip
    Friend EditPanelOne As New Panel, EditPanelTwo As New Panel, EditPanelThree As New Panel
    Friend _documentDatePicker As New DateTimePicker, _limitDatePicker As New DateTimePicker, _filterStartPicker As New DateTimePicker, _filterEndPicker As New DateTimePicker
    Friend cmbShipmentNo As New ComboBox, _taxTypeComboBox As New ComboBox, _searchTypeComboBox As New ComboBox
    Friend _rateKindLabel As New Label, _itemCountLabel As New Label
    Friend txtEntrySize As New TextBox, _baseAmountTextBox As New TextBox, CommandNumberBox As New TextBox, txtInvoiceRateNo As New TextBox
    Friend _taxValueTextBox As New TextBox, _secondShareTextBox As New TextBox, _netAmountTextBox As New TextBox, _firstShareTextBox As New TextBox
    Friend _discountValueTextBox As New TextBox, txtInvoiceRate As New TextBox, txtCycleNo As New TextBox, _taxRateTextBox As New TextBox
    Friend _referenceTextBox As New TextBox, _discountRateTextBox As New TextBox, CountBox As New TextBox, txtDepartureDays As New TextBox
    Friend _rateKindText As New TextBox, _percentTextBox As New TextBox, _adjustmentTextBox As New TextBox, SequenceBox As New TextBox
    Friend _rateTextBox As New TextBox, _extraTextBox As New TextBox, _searchTextBox As New TextBox
    Friend _printButton As New Button With {.Text = "Print"}
    Friend _saveButton, _editButton, _deleteButton, _cancelButton As Button

    ' The numbering of cartage documents and their references, the update of a cartage, the
    ' duplicate check of a cycle number and the supplier details are not in the repository: these
    ' members keep the callers' shape and find nothing.
    Public Function GetNextCodeNo(ByVal key As String) As Integer
        Return 0
    End Function
    Public Function GetCodeNo(ByVal key As String) As String
        Return ""
    End Function
    Public Function GetCodeNoAutoID(ByVal runningNo As Integer) As Integer
        Return 0
    End Function
    Public Function GetMaxCartageID(ByVal runningNo As Integer) As Integer
        Return 0
    End Function
    Public Function GetMaxCartageRefID(ByVal autoID As Integer) As Integer
        Return 0
    End Function
    Public Function GetReferenceNo(ByVal runningNo As Integer, ByVal maxID As Integer) As String
        Return ""
    End Function
    Public Function IsCycleCodeDuplicated() As Boolean
        Return False
    End Function
    Public Sub UpdateData()
    End Sub
    Public Sub LoadSupplierDetails()
    End Sub

    Public Sub MsgOperationSuccessfully()
        MsgBox("Operation completed successfully.", MsgBoxStyle.Information)
    End Sub
End Class
