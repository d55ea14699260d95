<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Private _dataSetOne As System.Data.DataSet
    Private _lookupData As System.Data.DataSet
    Private _dataSetThree As System.Data.DataSet
    Private _codeData As System.Data.DataSet
    Private _database As DataAccess3
    Private _commandText As String
    Private _editMode As Integer
    Private _decimalEntered As Boolean
    Private _currentFilter As String
    Private _gridLayoutApplied As Boolean
    Private _currentId As Integer
    Private _pageSize As Integer
    Private _rowCountFirst As Integer
    Private _rowCountSecond As Integer
    Private _searchText As String
    Private _matchCount As Integer
    Private _resultTable As System.Data.DataTable
    Private _detailDataSet As System.Data.DataSet
    Private _countFirst As Integer
    Private _countSecond As Integer
    Private _balanceId As Integer
    Private _columnIndex As Integer
    Private _countFifth As Integer
    Private _countSixth As Integer
    Private _countSeventh As Integer

    Friend Label1 As System.Windows.Forms.Label
    Friend Button1 As System.Windows.Forms.Button
    Friend Label2 As System.Windows.Forms.Label
    Friend TextBox1 As System.Windows.Forms.TextBox
    Friend Label3 As System.Windows.Forms.Label
    Friend Label4 As System.Windows.Forms.Label
    Friend _toDatePicker As System.Windows.Forms.DateTimePicker
    Friend _fromDatePicker As System.Windows.Forms.DateTimePicker
    Friend Button2 As System.Windows.Forms.Button
    Friend _editButton As System.Windows.Forms.Button
    Friend _deleteButton As System.Windows.Forms.Button
    Friend Button5 As System.Windows.Forms.Button
    Friend Button6 As System.Windows.Forms.Button
    Friend _cancelButton As System.Windows.Forms.Button
    Friend ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend Label5 As System.Windows.Forms.Label
    Friend TextBox2 As System.Windows.Forms.TextBox
    Friend ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend Label6 As System.Windows.Forms.Label
    Friend NoteTextBox As System.Windows.Forms.TextBox
    Friend _categoryComboBox As System.Windows.Forms.ComboBox
    Friend Label7 As System.Windows.Forms.Label
    Friend Label8 As System.Windows.Forms.Label
    Friend Label9 As System.Windows.Forms.Label
    Friend Label10 As System.Windows.Forms.Label
    Friend PrimaryInfoBox As System.Windows.Forms.TextBox
    Friend TextBox5 As System.Windows.Forms.TextBox
    Friend Label11 As System.Windows.Forms.Label
    Friend TextBox6 As System.Windows.Forms.TextBox
    Friend TextBox7 As System.Windows.Forms.TextBox
    Friend Label12 As System.Windows.Forms.Label
    Friend TextBox8 As System.Windows.Forms.TextBox
    Friend Label13 As System.Windows.Forms.Label
    Friend TextBox9 As System.Windows.Forms.TextBox
    Friend BaseAmount As System.Windows.Forms.TextBox
    Friend Label14 As System.Windows.Forms.Label
    Friend Label15 As System.Windows.Forms.Label
    Friend ComboBox2 As System.Windows.Forms.ComboBox
    Friend Label16 As System.Windows.Forms.Label
    Friend TextBox11 As System.Windows.Forms.TextBox
    Friend Label17 As System.Windows.Forms.Label
    Friend Label18 As System.Windows.Forms.Label
    Friend Label19 As System.Windows.Forms.Label
    Friend Label20 As System.Windows.Forms.Label
    Friend Button8 As System.Windows.Forms.Button
    Friend Label21 As System.Windows.Forms.Label
    Friend Label22 As System.Windows.Forms.Label
    Friend TextBox12 As System.Windows.Forms.TextBox
    Friend Label23 As System.Windows.Forms.Label
    Friend Label24 As System.Windows.Forms.Label
    Friend Label25 As System.Windows.Forms.Label
    Friend Label26 As System.Windows.Forms.Label
    Friend TextBox13 As System.Windows.Forms.TextBox
    Friend TextBox14 As System.Windows.Forms.TextBox
    Friend TextBox15 As System.Windows.Forms.TextBox
    Friend TextBox16 As System.Windows.Forms.TextBox
    Friend TextBox17 As System.Windows.Forms.TextBox
    Friend TextBox18 As System.Windows.Forms.TextBox
    Friend GroupBox1 As System.Windows.Forms.GroupBox
    Friend ComboBox3 As System.Windows.Forms.ComboBox
    Friend Label27 As System.Windows.Forms.Label
    Friend Button9 As System.Windows.Forms.Button
    Friend ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend TextBox19 As System.Windows.Forms.TextBox
    Friend TextBox20 As System.Windows.Forms.TextBox
    Friend Label28 As System.Windows.Forms.Label
    Friend LookUpEdit1 As DevExpress.XtraEditors.LookUpEdit
    Friend Label29 As System.Windows.Forms.Label
    Friend ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend GridControl1 As DevExpress.XtraGrid.GridControl
    Friend GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Friend Label30 As System.Windows.Forms.Label
    Friend LookUpEdit2 As DevExpress.XtraEditors.LookUpEdit
    Friend ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend GridColumn36 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn37 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn38 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn39 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn40 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridControl2 As DevExpress.XtraGrid.GridControl
    Friend GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend GridColumn41 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn42 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn43 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn44 As DevExpress.XtraGrid.Columns.GridColumn
    Friend TextBox21 As System.Windows.Forms.TextBox
    Friend Label31 As System.Windows.Forms.Label
    Friend GroupBox2 As System.Windows.Forms.GroupBox
    Friend Label32 As System.Windows.Forms.Label
    Friend TextBox22 As System.Windows.Forms.TextBox
    Friend Label33 As System.Windows.Forms.Label
    Friend Label34 As System.Windows.Forms.Label
    Friend CountLabel As System.Windows.Forms.Label
    Friend Label36 As System.Windows.Forms.Label
    Friend TextBox23 As System.Windows.Forms.TextBox
    Friend TextBox24 As System.Windows.Forms.TextBox
    Friend Label37 As System.Windows.Forms.Label
    Friend TextBox25 As System.Windows.Forms.TextBox
    Friend TextBox26 As System.Windows.Forms.TextBox
    Friend Label38 As System.Windows.Forms.Label
    Friend TextBox27 As System.Windows.Forms.TextBox
    Friend PaidBox As System.Windows.Forms.TextBox
    Friend PrimarySplit As System.Windows.Forms.TextBox
    Friend Label39 As System.Windows.Forms.Label
    Friend Label40 As System.Windows.Forms.Label
    Friend TextBox30 As System.Windows.Forms.TextBox
    Friend TextBox31 As System.Windows.Forms.TextBox
    Friend Label41 As System.Windows.Forms.Label
    Friend TextBox32 As System.Windows.Forms.TextBox
    Friend Label42 As System.Windows.Forms.Label
    Friend TextBox33 As System.Windows.Forms.TextBox
    Friend TextBox34 As System.Windows.Forms.TextBox
    Friend TextBox35 As System.Windows.Forms.TextBox
    Friend Label43 As System.Windows.Forms.Label
    Friend TextBox36 As System.Windows.Forms.TextBox
    Friend Label44 As System.Windows.Forms.Label
    Friend TextBox37 As System.Windows.Forms.TextBox
    Friend Label45 As System.Windows.Forms.Label
    Friend AdjustmentBox As System.Windows.Forms.TextBox
    Friend Label46 As System.Windows.Forms.Label
    Friend FreightBox As System.Windows.Forms.TextBox
    Friend Label47 As System.Windows.Forms.Label
    Friend TextBox40 As System.Windows.Forms.TextBox
    Friend Label48 As System.Windows.Forms.Label
    Friend TextBox41 As System.Windows.Forms.TextBox
    Friend Label49 As System.Windows.Forms.Label
    Friend Insurance As System.Windows.Forms.TextBox
    Friend Label50 As System.Windows.Forms.Label
    Friend GridColumn45 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn46 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn47 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn48 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn49 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn50 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn51 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn52 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn53 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn54 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn55 As DevExpress.XtraGrid.Columns.GridColumn
    Friend GridColumn56 As DevExpress.XtraGrid.Columns.GridColumn

    Public Sub New()
        _dataSetOne = CreateDataSet()
        _lookupData = CreateDataSet()
        _dataSetThree = CreateDataSet()
        _codeData = CreateDataSet()
        _database = New DataAccess3()
        _editMode = -1
        _decimalEntered = False
        _gridLayoutApplied = False
        _resultTable = CreateDataTable()
        _detailDataSet = CreateDataSet()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso _components IsNot Nothing Then
                DisposeComponent(_components)
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub
End Class
