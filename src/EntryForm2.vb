' A Windows Forms entry screen that holds its designer-built controls and the data objects behind
' them. The constructor builds the controls first, then points AddButton at an existing button,
' and last hands the finished form to CreateDeclaredControls. The DataSet and DataAccess3 fields
' are created when the form is constructed, and the paging and selection fields hold shared state.
' Dispose releases the component container and then always lets the base Form finish its cleanup.
Partial Public Class EntryForm2
    Inherits Form

    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each DataSet field is created as the form is built, so reading one before any load finds an
    ''' empty DataSet rather than Nothing.
    ''' </summary>
    Private _dataSet As New DataSet()
    Private _database As New DataAccess3()
    Private _commandText As String
    ''' <summary>
    ''' Starts at -1, below any valid zero-based row index, so a check for zero or more will not
    ''' mistake the initial state for a chosen row.
    ''' </summary>
    Private _selectedIndex As Integer = -1
    Private _pageIndex As Integer
    ''' <summary>
    ''' Starts False when the form is created.
    ''' </summary>
    Private _isDirty As Boolean = False
    Private _firstDataSet As New DataSet()
    Private _secondDataSet As New DataSet()
    Private _kindData As New DataSet()
    Private _fourthDataSet As New DataSet()
    Private _rowCount As Integer
    Private _columnCount As Integer
    Private _startIndex As Integer
    Private _endIndex As Integer
    Private _pageSize As Integer
    Friend _groupBox1 As GroupBox
    Friend EntryDatePicker As DateTimePicker
    Friend _label1 As Label
    Friend _label2 As Label
    Friend CodeLabel As Label
    Friend _textBox1 As TextBox
    Friend WeightTextBox As TextBox
    Friend _label4 As Label
    Friend ResultsGrid As DataGridView
    Friend ResultCountLabel As Label
    Friend DiscountTextBox As TextBox
    Friend _label6 As Label
    Friend _label7 As Label
    Friend FromDatePicker As DateTimePicker
    Friend ToDatePicker As DateTimePicker
    Friend _textBox4 As TextBox
    Friend _label8 As Label
    Friend SequenceLabel As Label
    Friend _textBox5 As TextBox
    Friend _label10 As Label
    Friend BatchLabel As Label
    Friend _textBox6 As TextBox
    Friend NameTextBox As TextBox
    Friend _label12 As Label
    Friend DescriptionTextBox As TextBox
    Friend _label13 As Label
    Friend _label14 As Label
    Friend _textBox9 As TextBox
    Friend _label15 As Label
    Friend _label16 As Label
    Friend RemarksTextBox As TextBox
    Friend TypeCodeLabel As Label
    Friend StatusLabel As Label
    Friend _button1 As Button
    Friend SaveButton As Button
    Friend PrintButton As Button
    Friend _button4 As Button
    Friend _button5 As Button
    Friend _button6 As Button
    Friend QuantityTextBox As TextBox
    Friend _label19 As Label
    Friend UnitPriceTextBox As TextBox
    Friend _label20 As Label
    Friend _button7 As Button
    Friend TotalTextBox As TextBox
    Friend _label21 As Label
    Friend IdTextBox As TextBox
    Friend _label22 As Label
    Friend _dateTimePicker4 As DateTimePicker
    Friend IdLabel As Label
    Friend _contextMenuStrip1 As ContextMenuStrip
    Friend _label24 As Label
    Friend MinValueTextBox As TextBox
    Friend _label25 As Label
    Friend MaxValueTextBox As TextBox
    Friend LineLabel As Label
    Friend _textBox17 As TextBox
    Friend _label27 As Label
    Friend _label28 As Label
    Friend _label29 As Label
    Friend _textBox18 As TextBox
    Friend DetailGrid As DataGridView
    Friend _label30 As Label
    Friend _label31 As Label
    Friend TaxTextBox As TextBox
    Friend ShippingTextBox As TextBox
    Friend _label32 As Label
    Friend HandlingTextBox As TextBox
    Friend _label33 As Label
    Friend _label34 As Label
    Friend SummaryGrid As DataGridView
    Friend RateTextBox As TextBox
    Friend _label35 As Label
    Friend DiscountRateTextBox As TextBox
    Friend _label36 As Label
    Friend _panel1 As Panel
    Friend TypeComboBox As ComboBox
    Friend _dateTimePicker5 As DateTimePicker
    Friend _button8 As Button
    Friend _label37 As Label
    Friend _textBox24 As TextBox
    Friend _label38 As Label
    Friend _label39 As Label
    Friend _textBox25 As TextBox
    Friend _label40 As Label
    Friend _dataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend _panel2 As Panel
    Friend KindComboBox As ComboBox
    Friend _dateTimePicker6 As DateTimePicker
    Friend _button9 As Button
    Friend _label41 As Label
    Friend _textBox26 As TextBox
    Friend _label42 As Label
    Friend _label43 As Label
    Friend _textBox27 As TextBox
    Friend _label44 As Label
    Friend LookupComboBox As ComboBox
    Friend _label45 As Label
    Friend _label46 As Label
    Friend ItemsGrid As DataGridView
    Friend CreditTextBox As TextBox
    Friend _label47 As Label
    Friend NoteTextBox As TextBox
    Friend _label48 As Label
    Friend _dataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend _toolStripMenuItem1 As ToolStripMenuItem
    Friend _toolStripMenuItem2 As ToolStripMenuItem
    Friend ApprovalGrid As DataGridView
    Friend _dataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend _dataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend _toolStripMenuItem3 As ToolStripMenuItem
    ''' <summary>
    ''' These fields are declared outside the designer list. Of the four, only AddButton is assigned
    ''' in this class, in the constructor; the others stay Nothing until something else sets them.
    ''' </summary>
    Friend HistoryGrid, SecurityGrid As DataGridView
    Friend AddButton, SubmitButton As Button

    Public Sub New()
        InitializeComponent()
        ' This must run after InitializeComponent, because _button6 is Nothing until then.
        ' AddButton becomes a second reference to the same Button instance, so a change made
        ' through either name shows up on the one control.
        AddButton = _button6
        ' The form is passed in only after the designer controls and AddButton are set, so this
        ' call sees a fully built form.
        CreateDeclaredControls(Me)
    End Sub

    ''' <summary>
    ''' The debugger steps over this method rather than stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            ' e is True for an explicit Dispose call and False when the form is finalized; the
            ' container is released only in the first case. The Nothing check covers a form where
            ' no component container was ever created.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The Finally block means the base Form cleanup still runs even if disposing the
            ' container throws an exception.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class
