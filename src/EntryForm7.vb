' Holds the designer-generated part of a Windows Forms data-entry form: the working data sets, a
' data-access object and editing state, plus every control the designer places on the form, mixing
' standard WinForms controls with DevExpress grid and lookup editors. The field initializers run
' first, then the constructor calls InitializeComponent, so the data sets and gateway already
' exist while the controls are being built. Dispose releases the designer's component container
' and then hands off to the base Form. The fields are declared with Dim, which makes them private
' to the class but visible to all of its partial parts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EntryForm7
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The object is created at declaration, so it is never Nothing when any member of the form
    ''' first reads it.
    ''' </summary>
    Dim dt As DataSet = New DataSet
    ''' <summary>
    ''' Each form instance gets its own gateway object, created before the constructor body runs, so
    ''' it can be used as soon as InitializeComponent finishes.
    ''' </summary>
    Dim _dataGateway As DataAccess3 = New DataAccess3
    Dim _commandText As String
    ''' <summary>
    ''' This starts at -1 rather than the Integer default of 0, so a test for 0 or for a positive
    ''' value does not match until some code assigns the field.
    ''' </summary>
    Dim _editMode As Integer = -1
    Dim _lastSearch As String
    ''' <summary>
    ''' The explicit False is the same as the Boolean default; the flag stays False until code sets
    ''' it.
    ''' </summary>
    Dim _decimalEntered As Boolean = False
    Dim _lastCode As String
    ''' <summary>
    ''' Each of these data sets is a separate instance, so filling or clearing one of them leaves
    ''' the others untouched.
    ''' </summary>
    Dim _pageDataSet As DataSet = New DataSet
    Dim _contactsData As DataSet = New DataSet
    Dim _addressesData As DataSet = New DataSet
    Dim _lookupDataSet As DataSet = New DataSet

    ''' <summary>
    ''' The controls are declared Friend without WithEvents, so a Handles clause cannot bind to
    ''' them; their events have to be attached with AddHandler. Until InitializeComponent assigns
    ''' them, every one of these fields is Nothing.
    ''' </summary>
    Friend GroupBox1 As System.Windows.Forms.GroupBox
    Friend Label1 As System.Windows.Forms.Label
    Friend DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend Label2 As System.Windows.Forms.Label
    Friend Label3 As System.Windows.Forms.Label
    Friend Label4 As System.Windows.Forms.Label
    Friend ItemCodeBox As System.Windows.Forms.TextBox
    Friend TextBox2 As System.Windows.Forms.TextBox
    Friend Label5 As System.Windows.Forms.Label
    Friend Label6 As System.Windows.Forms.Label
    Friend Label7 As System.Windows.Forms.Label
    Friend _toDatePicker As System.Windows.Forms.DateTimePicker
    Friend DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend QuantityBox As System.Windows.Forms.TextBox
    Friend Label8 As System.Windows.Forms.Label
    Friend Label9 As System.Windows.Forms.Label
    Friend Label10 As System.Windows.Forms.Label
    Friend TextBox4 As System.Windows.Forms.TextBox
    Friend Label11 As System.Windows.Forms.Label
    Friend TextBox5 As System.Windows.Forms.TextBox
    Friend Label12 As System.Windows.Forms.Label
    Friend Label13 As System.Windows.Forms.Label
    Friend DescriptionBox As System.Windows.Forms.TextBox
    Friend Label14 As System.Windows.Forms.Label
    Friend TextBox7 As System.Windows.Forms.TextBox
    Friend Label15 As System.Windows.Forms.Label
    Friend Label16 As System.Windows.Forms.Label
    Friend NameBox As System.Windows.Forms.TextBox
    Friend Label17 As System.Windows.Forms.Label
    Friend Label18 As System.Windows.Forms.Label
    Friend TextBox9 As System.Windows.Forms.TextBox
    Friend Label19 As System.Windows.Forms.Label
    Friend TextBox10 As System.Windows.Forms.TextBox
    Friend Label20 As System.Windows.Forms.Label
    Friend Label21 As System.Windows.Forms.Label
    Friend AmountBox As System.Windows.Forms.TextBox
    Friend Label22 As System.Windows.Forms.Label
    Friend StatusBox As System.Windows.Forms.TextBox
    Friend Label23 As System.Windows.Forms.Label
    Friend BtnNew As System.Windows.Forms.Button
    Friend Button2 As System.Windows.Forms.Button
    Friend _deleteButton As System.Windows.Forms.Button
    Friend Button4 As System.Windows.Forms.Button
    Friend Button5 As System.Windows.Forms.Button
    Friend BtnDelete As System.Windows.Forms.Button
    Friend Button7 As System.Windows.Forms.Button
    Friend ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend Label24 As System.Windows.Forms.Label
    Friend Label25 As System.Windows.Forms.Label
    Friend TextBox13 As System.Windows.Forms.TextBox
    Friend Label26 As System.Windows.Forms.Label
    Friend Label27 As System.Windows.Forms.Label
    Friend TextBox14 As System.Windows.Forms.TextBox
    Friend Label28 As System.Windows.Forms.Label
    Friend Label29 As System.Windows.Forms.Label
    Friend Label30 As System.Windows.Forms.Label
    Friend ComboBox1 As System.Windows.Forms.ComboBox
    Friend FilePathBox As System.Windows.Forms.TextBox
    Friend DataGridView1 As System.Windows.Forms.DataGridView
    Friend ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend Label31 As System.Windows.Forms.Label
    Friend ComboBox2 As System.Windows.Forms.ComboBox
    Friend Label32 As System.Windows.Forms.Label
    Friend ComboBox3 As System.Windows.Forms.ComboBox
    Friend TextBox16 As System.Windows.Forms.TextBox
    Friend Label33 As System.Windows.Forms.Label
    Friend TextBox17 As System.Windows.Forms.TextBox
    Friend Label34 As System.Windows.Forms.Label
    Friend TextBox18 As System.Windows.Forms.TextBox
    Friend Label35 As System.Windows.Forms.Label
    Friend TextBox19 As System.Windows.Forms.TextBox
    Friend Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' The DevExpress GridControl is the container that receives the data, and the GridView field
    ''' is the view through which its rows are shown and read.
    ''' </summary>
    Friend _gridControl As DevExpress.XtraGrid.GridControl
    Friend _gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend CurrentIdLabel As System.Windows.Forms.Label
    Friend TextBox20 As System.Windows.Forms.TextBox
    Friend Label38 As System.Windows.Forms.Label
    Friend TextBox21 As System.Windows.Forms.TextBox
    Friend Label39 As System.Windows.Forms.Label
    Friend TextBox22 As System.Windows.Forms.TextBox
    Friend Label40 As System.Windows.Forms.Label
    Friend TextBox23 As System.Windows.Forms.TextBox
    Friend Label41 As System.Windows.Forms.Label
    Friend TextBox24 As System.Windows.Forms.TextBox
    Friend Label42 As System.Windows.Forms.Label
    Friend Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DevExpress LookUpEdit draws its choices from a bound list rather than from fixed items, so
    ''' its selected value depends on that list being loaded.
    ''' </summary>
    Friend LookUpCustomer As DevExpress.XtraEditors.LookUpEdit
    Friend Label44 As System.Windows.Forms.Label
    Friend DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend TextBox25 As System.Windows.Forms.TextBox
    Friend Label45 As System.Windows.Forms.Label
    Friend ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend Label46 As System.Windows.Forms.Label
    Friend ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These are text-box column objects the designer adds to a DataGridView's Columns collection;
    ''' their order there sets the order in which the columns are displayed.
    ''' </summary>
    Friend Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend TextBox26 As System.Windows.Forms.TextBox
    Friend Label47 As System.Windows.Forms.Label

    ''' <summary>
    ''' InitializeComponent has to run before any code touches the control fields, because they hold
    ''' nothing until it creates and lays out the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Try/Finally makes sure the base Form is disposed even if releasing the component
        ' container throws.
        Try
            ' The argument is True on an explicit Dispose call and False when the call comes from
            ' finalization, when other managed objects may already be gone; the container is only
            ' released in the True case, and only if the designer created one.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base call runs on both paths, so the form's window handle and its child controls
            ' are always released through Form's own disposal logic.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class
