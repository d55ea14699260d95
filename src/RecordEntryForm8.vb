' Designer half of a Windows Forms data-entry form: it declares the form's state fields, its many
' `Friend` controls and context-menu items, and the constructor and disposal code. Field
' initializers create the `DataSet` and the `DataAccess3` object before the constructor body runs.
' The constructor then attaches the load handler and calls `InitializeComponent`, so `OnFormLoad`
' is wired before the form can ever be shown. `Dispose` releases the component container only on
' an explicit dispose, and always hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RecordEntryForm8
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB runs instance field initializers after the base `Form` constructor and before the rest of
    ''' `New`. So `CreateDataSet` has already run by the time the load handler is attached and
    ''' controls are built.
    ''' </summary>
    Private _dataSet As DataSet = CreateDataSet()
    ''' <summary>
    ''' Each form instance gets its own `DataAccess3` object, created at construction rather than on
    ''' load.
    ''' </summary>
    Private _command As DataAccess3 = New DataAccess3()
    Private _commandText As String
    ''' <summary>
    ''' Starts at -1 for every new form; the value stays outside the zero-or-positive range until
    ''' some code assigns it.
    ''' </summary>
    Private _editMode As Integer = -1
    Private _lastQuery As String
    ''' <summary>
    ''' Starts False on each new form instance.
    ''' </summary>
    Private _decimalEntered As Boolean = False
    Private _pendingValue As String

    ''' <summary>
    ''' `Friend` access lets any code in the same assembly reach these controls directly, not only
    ''' this class.
    ''' </summary>
    Friend EditGroupBox As GroupBox
    Friend DateFilterLabel As Label
    Friend DateFilterPicker As DateTimePicker
    Friend FromLabel As Label
    Friend ToLabel As Label
    Friend CodeLabel As Label
    Friend CodeTextBox As TextBox
    Friend BalanceBox As TextBox
    Friend CodeLabel2 As Label
    Friend DetailGrid As DataGridView
    Friend NameLabel As Label
    Friend PhoneTextBox As TextBox
    Friend PhoneLabel As Label
    Friend BirthDateLabel As Label
    Friend EndDatePicker As DateTimePicker
    Friend StartDatePicker As DateTimePicker
    Friend AddressTextBox As TextBox
    Friend AddressLabel As Label
    Friend CityLabel As Label
    Friend PostalLabel As Label
    Friend AmountTextBox As TextBox
    Friend CountryLabel As Label
    Friend CountryTextBox As TextBox
    Friend EmailLabel As Label
    Friend BalanceLabel As Label
    Friend PhoneBox As TextBox
    Friend IdLabel As Label
    Friend IdTextBox As TextBox
    Friend AgeLabel As Label
    Friend CodeLabel3 As Label
    Friend AddressBox As TextBox
    Friend NotesLabel As Label
    Friend NotesCaptionLabel As Label
    Friend EmailBox As TextBox
    Friend PriceLabel As Label
    Friend AddressBox2 As TextBox
    Friend QuantityLabel As Label
    Friend QuantityCaptionLabel As Label
    Friend NoteTextBox As TextBox
    Friend TotalLabel As Label
    Friend DiscountBox As TextBox
    Friend ReferenceLabel As Label
    Friend ReferenceCaptionLabel As Label
    Friend CustomerNameBox As TextBox
    Friend ContactBox As TextBox
    Friend SecondaryReferenceLabel As Label
    Friend SerialLabel As Label
    Friend CountLabel As Label
    Friend EditButton As Button
    Friend ClearButton As Button
    Friend ExportButton As Button
    Friend PrintButton As Button
    Friend AddButton As Button
    Friend DeleteButton As Button
    Friend KeywordTextBox As TextBox
    Friend KeywordLabel As Label
    Friend KeywordFilterTextBox As TextBox
    Friend KeywordFilterLabel As Label
    Friend BrowseButton As Button
    Friend NoteBox As TextBox
    Friend PathLabel As Label
    Friend GridContextMenu As ContextMenuStrip
    Friend DeleteMenuItem As ToolStripMenuItem
    Friend EditMenuItem As ToolStripMenuItem
    Friend ButtonPanel As Panel
    Friend AddMenuItem As ToolStripMenuItem
    Friend HeaderLabel As Label
    Friend InfoLabel As Label
    Friend InfoTextBox As TextBox
    Friend InfoCaptionLabel As Label
    Friend DepartmentLabel As Label
    Friend DepartmentTextBox As TextBox
    Friend ItemCodeLabel As Label
    Friend LocationCaptionLabel As Label
    Friend StatusCaptionLabel As Label
    Friend CategoryCombo As ComboBox
    Friend AccessCodeTextBox As TextBox
    Friend DetailGrid2 As DataGridView
    Friend DetailsLabel As Label
    Friend CategoryComboBox As ComboBox
    Friend TypeLabel As Label
    Friend TypeComboBox As ComboBox
    Friend ExportMenuItem As ToolStripMenuItem
    Friend ResultIdColumn As DataGridViewTextBoxColumn
    Friend ResultNameColumn As DataGridViewTextBoxColumn
    Friend ResultDateColumn As DataGridViewTextBoxColumn
    Friend ResultCodeColumn As DataGridViewTextBoxColumn
    Friend ResultStatusColumn As DataGridViewTextBoxColumn
    Friend ResultAmountColumn As DataGridViewTextBoxColumn
    Friend ResultOwnerColumn As DataGridViewTextBoxColumn
    Friend ResultSourceColumn As DataGridViewTextBoxColumn
    Friend ResultNotesColumn As DataGridViewTextBoxColumn
    Friend ResultTotalColumn As DataGridViewTextBoxColumn
    Friend ResultReferenceColumn As DataGridViewTextBoxColumn
    Friend ShipToBox As TextBox
    Friend SummaryLabel As Label
    Friend CommentTextBox As TextBox
    Friend CommentLabel As Label
    Friend FileMenuItem As ToolStripMenuItem
    Friend HelpMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' In a multi-name declaration, the trailing `As` type applies to every name, so all three are
    ''' `Label` fields.
    ''' </summary>
    Friend HaulerLabel, ReceiverLabel, OriginInfoLabel As Label
    Friend ReceiverTextBox, BillOfLadingTextBox, ConsigneeTextBox As TextBox
    Friend PrintTransactionToolStripMenuItem, CrystalReportToolStripMenuItem, StimulsoftReportToolStripMenuItem As ToolStripMenuItem
    Friend GridPanel As Panel
    Friend ListButton As Button

    ''' <summary>
    ''' The Load event is raised only when the form is first shown, after this constructor returns.
    ''' Attaching the handler before `InitializeComponent` therefore still catches it.
    ''' </summary>
    Public Sub New()
        AttachLoadHandler(Me, New EventHandler(AddressOf OnFormLoad))

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The `Try`/`Finally` makes sure the base `Form` disposal still runs even if disposing the
        ' component container throws.
        Try
            ' A False flag means disposal came from finalization, where other managed objects must
            ' not be touched. A `Nothing` container means no components were registered, so there
            ' is nothing to release.
            If e AndAlso _components IsNot Nothing Then
                DisposeObject(_components)
            End If
        Finally
            ' Forwards the same flag so the base `Form` can release its own handle and child
            ' controls accordingly.
            MyBase.Dispose(e)
        End Try
    End Sub

End Class
