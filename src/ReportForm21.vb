<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ReportForm21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for designer components that need disposal. It is the only member this Dispose
    ''' releases itself.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each data area gets its own DataSet, created in the constructor, so none of these fields is
    ''' Nothing once the form exists.
    ''' </summary>
    Private _accountsData As DataSet
    Private _ordersData As DataSet
    Private _reportData As DataSet
    Private _customersData As DataSet
    Private _invoicesData As DataSet
    Private _paymentsData As DataSet
    Private _summaryData As DataSet
    Private _currentQuery As String
    ''' <summary>
    ''' Holds the single DataAccess3 instance made in the constructor for this form.
    ''' </summary>
    Private _queryExecutor As DataAccess3
    Private _currentPath As String
    Private _browser As ComBrowserControl
    ''' <summary>
    ''' Unlike the DataSets, the constructor leaves this field at its default of Nothing.
    ''' </summary>
    Private _dataCache As DataCache
    ''' <summary>
    ''' The constructor does not assign this field either, so it stays Nothing unless other code
    ''' sets it.
    ''' </summary>
    Private _reportBuilder As ExportHelper
    Private _dateColumn As String
    Private _errorMessage As String
    ''' <summary>
    ''' The Friend control fields are Nothing until InitializeComponent runs at the end of the
    ''' constructor. Being Friend, they can be reached from any code in the same assembly, not just
    ''' this form.
    ''' </summary>
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend DateLabel As System.Windows.Forms.Label
    Friend SearchButton As System.Windows.Forms.Button
    Friend MainGrid As System.Windows.Forms.DataGridView
    Friend DetailsGrid As System.Windows.Forms.DataGridView
    Friend ResultGrid As System.Windows.Forms.DataGridView
    Friend SearchTextBox As System.Windows.Forms.TextBox
    Friend ApplyButton As System.Windows.Forms.Button
    Friend ClearButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Eleven results columns are declared, ResultsColumn01 to ResultsColumn11, and each gets its
    ''' own DataGridViewTextBoxColumn object.
    ''' </summary>
    Friend ResultsColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ResultsColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend RunButton As System.Windows.Forms.Button
    Friend HistoryGrid As System.Windows.Forms.DataGridView
    Friend ProgressIndicator As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Thirteen history columns are declared here, two more than the results set.
    ''' </summary>
    Friend HistoryColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend HistoryColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogGrid As System.Windows.Forms.DataGridView
    Friend ExportButton As System.Windows.Forms.Button
    ''' <summary>
    ''' This is one of the two SaveFileDialog fields; the other is ExportSaveDialog further down.
    ''' </summary>
    Friend ExportDialog As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Twenty-one log columns are declared, the largest column set on the form.
    ''' </summary>
    Friend LogColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend LogColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend MainTabControl As System.Windows.Forms.TabControl
    Friend ResultsTab As System.Windows.Forms.TabPage
    Friend DetailsTab As System.Windows.Forms.TabPage
    Friend HistoryTab As System.Windows.Forms.TabPage
    Friend SettingsTab As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Eleven summary columns follow, then thirteen export columns.
    ''' </summary>
    Friend SummaryColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend SummaryColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend ExportGrid As System.Windows.Forms.DataGridView
    Friend ExportProgressBar As System.Windows.Forms.ProgressBar
    Friend ExportSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend ExportTab As System.Windows.Forms.TabPage
    Friend SummaryTab As System.Windows.Forms.TabPage
    Friend LevelTextBox As System.Windows.Forms.TextBox
    Friend DecreaseButton As System.Windows.Forms.Button
    Friend ReloadButton As System.Windows.Forms.Button

    ''' <summary>
    ''' The fields are all assigned before InitializeComponent, so they are ready before any control
    ''' is built. Controls come last, so a throw in any earlier step means the form never gets its
    ''' controls.
    ''' </summary>
    Public Sub New()
        ' The Load handler is attached here but only runs when the form is first shown, after this
        ' constructor has finished. By then every field below and every designer control exists
        ' for OnFormLoad to use.
        AddLoadHandler(Me, New System.EventHandler(AddressOf OnFormLoad))
        ' CreateDataSet is called seven times, once per DataSet field, before any control exists.
        _accountsData = CreateDataSet()
        _ordersData = CreateDataSet()
        _reportData = CreateDataSet()
        _customersData = CreateDataSet()
        _invoicesData = CreateDataSet()
        _paymentsData = CreateDataSet()
        _summaryData = CreateDataSet()
        ' DataAccess3 is built with no arguments before the COM browser lookup. If it throws, the
        ' constructor stops there and the browser is never created.
        _queryExecutor = New DataAccess3()
        ' The browser is created from a COM class looked up by CLSID. If that class is not
        ' registered on the machine, Activator throws, and so does the constructor, before
        ' InitializeComponent builds any control. The CType cast fails if the object does not
        ' implement ComBrowserControl.
        _browser = CType(Activator.CreateInstance(System.Type.GetTypeFromCLSID(New Guid("$URL$"))), ComBrowserControl)
        ' The column name and error text start as empty strings rather than Nothing.
        _dateColumn = ""
        _errorMessage = ""
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Keeps the debugger from stepping into this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and other managed objects may
        ' already be finalized, so the container is released only on an explicit Dispose.
        If disposing AndAlso _components IsNot Nothing Then
            DisposeObject(_components)
        End If
        ' The base class runs whichever branch was taken, so the form's own window and controls
        ' are still released.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>Reloads the first level of the report.</summary>
    Public Sub New_Data()
        ' All the work is done by FillMainGrid. This method adds no checks of its own, so its
        ' behaviour is exactly FillMainGrid's.
        FillMainGrid()
    End Sub

    ' The factories and setters InitializeComponent builds the view with.

    Private Function CreateTextColumn() As DataGridViewTextBoxColumn
        ' Each call returns a new column rather than a shared one, because a DataGridViewColumn
        ' can belong to only one grid at a time.
        Return New DataGridViewTextBoxColumn()
    End Function

    ''' <summary>
    ''' A new style object is made per call, so changing one cell style does not alter cells that
    ''' use another.
    ''' </summary>
    Private Function CreateCellStyle() As DataGridViewCellStyle
        Return New DataGridViewCellStyle()
    End Function

    ''' <summary>
    ''' Each call creates a separate grid. The fields MainGrid, DetailsGrid, ResultGrid,
    ''' HistoryGrid, LogGrid and ExportGrid each need their own instance.
    ''' </summary>
    Private Function CreateDataGridView() As DataGridView
        Return New DataGridView()
    End Function

    ''' <summary>
    ''' Returns a new Button each time; the caller sets its text and position.
    ''' </summary>
    Private Function CreateButton() As Button
        Return New Button()
    End Function

    Private Function CreateTextBox() As TextBox
        Return New TextBox()
    End Function

    Private Function CreateLabel() As Label
        Return New Label()
    End Function

    Private Function CreateDateTimePicker() As DateTimePicker
        Return New DateTimePicker()
    End Function

    Private Function CreateProgressBar() As ProgressBar
        Return New ProgressBar()
    End Function

    Private Function CreateSaveFileDialog() As SaveFileDialog
        Return New SaveFileDialog()
    End Function

    Private Function CreateTabControl() As TabControl
        Return New TabControl()
    End Function

    Private Function CreateTabPage() As TabPage
        Return New TabPage()
    End Function

    ''' <summary>
    ''' The five arguments are passed straight to the Font constructor. For example, emSize 9 with
    ''' GraphicsUnit.Point gives a 9-point font. gdiCharSet is the GDI character-set byte. Font is
    ''' IDisposable, and the caller owns the returned font.
    ''' </summary>
    Private Function CreateFont(ByVal familyName As String, ByVal emSize As Single, ByVal style As FontStyle, ByVal unit As GraphicsUnit, ByVal gdiCharSet As Byte) As Font
        Return New Font(familyName, emSize, style, unit, gdiCharSet)
    End Function

    ''' <summary>
    ''' Every SuspendLayout must be matched by a ResumeLayout on the same control. Otherwise that
    ''' control never lays out its children again.
    ''' </summary>
    Private Sub SuspendControlLayout(ByVal target As Control)
        target.SuspendLayout()
    End Sub

    ''' <summary>
    ''' This has the same body as SuspendControlLayout, and the same pairing rule applies.
    ''' </summary>
    Private Sub SuspendControlLayoutAlt(ByVal target As Control)
        target.SuspendLayout()
    End Sub

    ''' <summary>
    ''' DataGridView implements ISupportInitialize. Property changes made after BeginInit are held
    ''' back until EndInit, so each call here needs a matching EndInit.
    ''' </summary>
    Private Sub BeginInitialize(ByVal target As System.ComponentModel.ISupportInitialize)
        target.BeginInit()
    End Sub

    ''' <summary>
    ''' CustomFormat only takes effect while the picker's Format is DateTimePickerFormat.Custom.
    ''' With a pattern like dd.MM.yyyy set but Format left at Long, the picker still shows the long
    ''' date.
    ''' </summary>
    Private Sub SetPickerCustomFormat(ByVal picker As DateTimePicker, ByVal format As String)
        picker.CustomFormat = format
    End Sub

    ''' <summary>
    ''' Format chooses between Long, Short, Time and Custom. This is the setter that makes a
    ''' CustomFormat string visible.
    ''' </summary>
    Private Sub SetPickerFormat(ByVal picker As DateTimePicker, ByVal format As DateTimePickerFormat)
        picker.Format = format
    End Sub

    ''' <summary>
    ''' Child controls that never set their own Font inherit this one, so setting it on a container
    ''' also restyles their text.
    ''' </summary>
    Private Sub SetControlFont(ByVal target As Control, ByVal font As Font)
        target.Font = font
    End Sub

End Class
