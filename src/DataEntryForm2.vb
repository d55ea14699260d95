<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DataEntryForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-created components owned by this form. They are released in Dispose along
    ''' with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The constructor assigns this and every other DataSet field in the class from CreateDataSet
    ''' before InitializeComponent runs, so the data sets are already set when the designer code
    ''' builds the controls.
    ''' </summary>
    Dim dss As DataSet
    Dim Cs As DataAccess3

    ''' <summary>
    ''' The constructor does not assign this field, so it starts as Nothing. Unlike
    ''' _filterExpression and _groupExpression, reading a member such as Length from it before
    ''' anything assigns it throws a NullReferenceException.
    ''' </summary>
    Dim _sqlText As String
    Dim Val_Tafsili As Integer
    ''' <summary>
    ''' The constructor does not set this field, so it starts at the Integer default of 0.
    ''' </summary>
    Dim _matchCount As Integer

    ''' <summary>
    ''' The constructor sets this to False, which is also the Boolean default, so every new form
    ''' starts with it cleared.
    ''' </summary>
    Dim Done As Boolean

    ''' <summary>
    ''' Six of the ten DataSet fields are declared here. dss, DropADs, _extraDataSet and PayAdds are
    ''' the other four, and the constructor fills all ten in one run of CreateDataSet calls.
    ''' </summary>
    Dim _cacheDataSet As DataSet
    Dim No_Factor_Ds As DataSet
    Dim Visitor_Ds As DataSet
    Dim MoinDs As DataSet
    Dim _lookupDataSet As DataSet
    Dim _reportDataSet As DataSet

    ''' <summary>
    ''' The constructor leaves these four Integer fields alone, so each starts at 0, unlike
    ''' Val_Tafsili.
    ''' </summary>
    Dim AllowCode As Integer
    Dim SaveInSub As Integer
    Dim CodeMoinAllow As Integer
    Dim ID_Km As Integer

    Dim DropADs As DataSet
    Dim _extraDataSet As DataSet

    ''' <summary>
    ''' Color is a structure, so this field is never Nothing. Until something assigns it, it holds
    ''' Color.Empty, whose IsEmpty property is True.
    ''' </summary>
    Dim _highlightColor As Color
    ''' <summary>
    ''' The constructor does not assign this field, so it starts as Nothing.
    ''' </summary>
    Dim ColumnDataStr As String
    Dim PayAdds As DataSet
    ''' <summary>
    ''' Public, so code outside the form can read or replace it. The constructor never assigns it,
    ''' so it stays Nothing until something does.
    ''' </summary>
    Public _MainDt As DataTable

    Dim _filterExpression As String
    Dim _groupExpression As String
    ''' <summary>
    ''' The constructor sets it to False, the same as its default, so inserting starts switched off
    ''' on a new form.
    ''' </summary>
    Dim Accept_Insert As Boolean

    ''' <summary>
    ''' These are eleven running totals, _total1 to _total11. The constructor zeroes each of them in
    ''' the same order as they are declared.
    ''' </summary>
    Dim _total1 As Double
    Dim _total2 As Double
    Dim _total3 As Double
    Dim _total4 As Double
    Dim _total5 As Double
    Dim _total6 As Double
    Dim _total7 As Double
    Dim _total8 As Double
    Dim _total9 As Double
    Dim _total10 As Double
    Dim _total11 As Double

    ''' <summary>
    ''' These are designer control fields. Apart from the four Details text boxes declared with New,
    ''' each stays Nothing until something assigns it, so the constructor touches them only after
    ''' the InitializeComponent call.
    ''' </summary>
    Friend lb1 As System.Windows.Forms.Label
    Friend lb_Date_1 As System.Windows.Forms.DateTimePicker
    Friend lb_Date_2 As System.Windows.Forms.DateTimePicker
    Friend lb_Deposit As System.Windows.Forms.Label
    Friend AddButton As System.Windows.Forms.Button
    Friend Print_Btn As System.Windows.Forms.Button
    ''' <summary>
    ''' The constructor wires this button's Click to OnPrintClick. HandleDeleteClick is attached to
    ''' DeleteEntryButton instead.
    ''' </summary>
    Friend DeleteButton As System.Windows.Forms.Button
    Friend btnOffinsert As System.Windows.Forms.Button
    Friend Save_Btn As System.Windows.Forms.Button
    Friend Exit_Btn As System.Windows.Forms.Button
    Friend FilterButton As System.Windows.Forms.Button
    Friend MnsChr_Pass As System.Windows.Forms.ContextMenuStrip
    Friend One_Week As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' DatePicker and _datePicker are two separate fields. Only the underscore keeps them apart,
    ''' because Visual Basic names are not case-sensitive.
    ''' </summary>
    Friend DatePicker As System.Windows.Forms.DateTimePicker
    Friend sb_New_No_Btn As System.Windows.Forms.Button
    Friend sb_Receiver As System.Windows.Forms.Label
    Friend sb_Receiver_Txt As System.Windows.Forms.TextBox
    Friend ReferenceLabel As System.Windows.Forms.Label
    Friend lb16 As System.Windows.Forms.Label
    Friend QuantityBox As System.Windows.Forms.TextBox
    Friend CopyNumbers_MnSm_Chr As System.Windows.Forms.ToolStripMenuItem
    Friend lb_Keeper As System.Windows.Forms.Label
    Friend SearchText_Txt As System.Windows.Forms.TextBox
    Friend NoteTextBox As System.Windows.Forms.TextBox
    Friend ProductLabel As System.Windows.Forms.Label
    Friend _datePicker As System.Windows.Forms.DateTimePicker
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend lb_Note As System.Windows.Forms.Label
    Friend DetailGroupBox As System.Windows.Forms.GroupBox
    Friend ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The constructor later shares DetailGridView under four more names, so any setting changed on
    ''' it shows through all of them.
    ''' </summary>
    Friend DetailGrid As DevExpress.XtraGrid.GridControl
    Friend DetailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend CodeLabel As System.Windows.Forms.Label
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend NameLabel As System.Windows.Forms.Label
    Friend NameTextBox As System.Windows.Forms.TextBox
    Friend CityBox As System.Windows.Forms.TextBox
    Friend PriceLabel As System.Windows.Forms.Label
    Friend AddressBox As System.Windows.Forms.TextBox
    Friend TotalLabel As System.Windows.Forms.Label
    Friend RegionLabel As System.Windows.Forms.Label
    Friend CustomerLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend CategoryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend CategoryLabel As System.Windows.Forms.Label
    Friend CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend SupplierLabel As System.Windows.Forms.Label
    Friend SupplierLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend BranchLabel As System.Windows.Forms.Label
    Friend sb_Account As System.Windows.Forms.Label
    Friend DetailTabControl As System.Windows.Forms.TabControl
    Friend ListTabPage As System.Windows.Forms.TabPage
    Friend SummaryLabel As System.Windows.Forms.Label
    Friend FilterTabPage As System.Windows.Forms.TabPage
    Friend HistoryButton As System.Windows.Forms.Button
    Friend FromLabel As System.Windows.Forms.Label
    Friend ToLabel As System.Windows.Forms.Label
    Friend StatusLabel As System.Windows.Forms.Label
    Friend TypeLabel As System.Windows.Forms.Label
    Friend TypeComboBox As System.Windows.Forms.ComboBox
    Friend DescriptionTextBox As System.Windows.Forms.TextBox
    Friend HistoryDatePicker As System.Windows.Forms.DateTimePicker
    Friend StatusComboBox As System.Windows.Forms.ComboBox
    Friend RemarksTextBox As System.Windows.Forms.TextBox
    Friend RemarksLabel As System.Windows.Forms.Label
    Friend DetailsTabPage As System.Windows.Forms.TabPage
    Friend DetailsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ShowAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' DetailsGridView, with an s, is a separate field from DetailGridView. The constructor exposes
    ''' it as ItemsGridView.
    ''' </summary>
    Friend DetailsGridControl As DevExpress.XtraGrid.GridControl
    Friend DetailsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend DetailsColumn01 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn02 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn03 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn04 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn05 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn06 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn07 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn08 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn09 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend DetailsColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend DesignMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend DetailsSaveButton As System.Windows.Forms.Button
    Friend DetailsLabel1 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field is declared with New, so the text box exists from field initialization, before
    ''' InitializeComponent. DetailsTextBox3, 4 and 6 work the same way, while DetailsTextBox5 and 7
    ''' do not.
    ''' </summary>
    Friend DetailsTextBox1 As New System.Windows.Forms.TextBox
    Friend DetailsLabel2 As System.Windows.Forms.Label
    Friend ContactTextBox As System.Windows.Forms.TextBox
    Friend DetailsTextBox3 As New System.Windows.Forms.TextBox
    Friend DetailsLabel3 As System.Windows.Forms.Label
    Friend DetailsTextBox4 As New System.Windows.Forms.TextBox
    Friend DetailsLabel4 As System.Windows.Forms.Label
    Friend DetailsLabel5 As System.Windows.Forms.Label
    Friend DetailsLabel6 As System.Windows.Forms.Label
    Friend DetailsTextBox5 As System.Windows.Forms.TextBox
    Friend DetailsTextBox6 As New System.Windows.Forms.TextBox
    Friend DetailsTextBox7 As System.Windows.Forms.TextBox
    Friend DetailsLabel7 As System.Windows.Forms.Label
    Friend ItemLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend DetailsColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn36 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn37 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn38 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn39 As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailsColumn40 As DevExpress.XtraGrid.Columns.GridColumn
    Friend PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend SearchByLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WarehouseLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend WarehouseLabel As System.Windows.Forms.Label
    Friend PostButton As System.Windows.Forms.Button
    Friend ReloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ConfirmButton As System.Windows.Forms.Button
    Friend ActiveCheckBox As System.Windows.Forms.CheckBox
    Friend ActiveLabel As System.Windows.Forms.Label
    Friend DeliveryDatePicker As System.Windows.Forms.DateTimePicker
    Friend ExpiryColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend ExpiryLabel As System.Windows.Forms.Label
    Friend ExpiryTextBox As System.Windows.Forms.TextBox
    Friend ContactLabel As System.Windows.Forms.Label
    Friend PhoneLabel As System.Windows.Forms.Label
    Friend ExtraTextBox As System.Windows.Forms.TextBox
    Friend PhoneColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend SortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend FilterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend GroupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend EmailTextBox As System.Windows.Forms.TextBox
    Friend TotalCurrencyLabel As System.Windows.Forms.Label
    Friend txtTotal_Cur As System.Windows.Forms.TextBox
    Friend PaidCurrencyLabel As System.Windows.Forms.Label
    Friend txtPaye_Cur As System.Windows.Forms.TextBox
    Friend BalanceLabel As System.Windows.Forms.Label
    Friend AccountLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend DetailGridMenu As System.Windows.Forms.ContextMenuStrip
    Friend EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend PrintSummaryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ListTypeComboBox As System.Windows.Forms.ComboBox
    Friend ListAddButton As System.Windows.Forms.Button
    Friend ReasonLabel As System.Windows.Forms.Label
    Friend ReasonTextBox As System.Windows.Forms.TextBox
    Friend ListRemarkLabel As System.Windows.Forms.Label
    Friend UnitLabel As System.Windows.Forms.Label
    Friend TimePicker As System.Windows.Forms.DateTimePicker
    Friend NoteLabel As System.Windows.Forms.Label
    Friend ExitButton As System.Windows.Forms.Button
    Friend DeleteEntryButton As System.Windows.Forms.Button
    Friend DateFromLabel As System.Windows.Forms.Label
    Friend EndDateLabel As System.Windows.Forms.Label
    Friend EmailLabel As System.Windows.Forms.Label
    Friend HistoryTabPage As System.Windows.Forms.TabPage
    Friend HistoryKindComboBox As System.Windows.Forms.ComboBox
    Friend BalanceTextBox As System.Windows.Forms.TextBox
    Friend ChargesRemarkLabel As System.Windows.Forms.Label
    Friend SeparatorLabel As System.Windows.Forms.Label
    Friend BodyNoLabel As System.Windows.Forms.Label
    Friend RateLabel As System.Windows.Forms.Label
    Friend ItemLabel As System.Windows.Forms.Label
    Friend DetailsGridMenu As System.Windows.Forms.ContextMenuStrip
    Friend RefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend PaidLabel As System.Windows.Forms.Label
    Friend CurrencyLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend OverrideQuantityTextBox As System.Windows.Forms.TextBox
    Friend OverrideQuantityLabel As System.Windows.Forms.Label
    Friend UnitCountTextBox As System.Windows.Forms.TextBox
    Friend LimitLabel As System.Windows.Forms.Label
    Friend LimitLookUp As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Builds the form's working state in a fixed order: the handler registration, then the data
    ''' sets, flags and totals, and only then the controls.
    ''' </summary>
    Public Sub New()
        ' Registration is the constructor's first step. HandleDateChanged is wrapped in a plain
        ' EventHandler, so its parameters must fit the sender and EventArgs shape.
        AddFormLoadHandler(Me, New EventHandler(AddressOf HandleDateChanged))
        dss = CreateDataSet()
        ' Each form instance creates its own DataAccess3. A second open copy of this form does not
        ' reuse this one.
        Cs = New DataAccess3()
        ' Val_Tafsili is the only numeric field that starts at -1. The other Integer fields keep
        ' their default of 0.
        Val_Tafsili = -1
        Done = False
        ' Each data set field gets its own CreateDataSet call. Counting dss, there are ten calls,
        ' which cover every DataSet field the class declares. _MainDt, a DataTable, is not among
        ' them.
        _cacheDataSet = CreateDataSet()
        No_Factor_Ds = CreateDataSet()
        Visitor_Ds = CreateDataSet()
        MoinDs = CreateDataSet()
        _lookupDataSet = CreateDataSet()
        _reportDataSet = CreateDataSet()
        DropADs = CreateDataSet()
        _extraDataSet = CreateDataSet()
        PayAdds = CreateDataSet()
        ' These start as empty strings instead of Nothing. String members such as Length can then
        ' be called on them before anything assigns a real expression.
        _filterExpression = ""
        _groupExpression = ""
        Accept_Insert = False
        ' Double fields already default to 0. These lines only make the starting value of the
        ' running totals explicit, so nothing is lost if they are moved or removed.
        _total1 = 0.0
        _total2 = 0.0
        _total3 = 0.0
        _total4 = 0.0
        _total5 = 0.0
        _total6 = 0.0
        _total7 = 0.0
        _total8 = 0.0
        _total9 = 0.0
        _total10 = 0.0
        _total11 = 0.0
        InitializeComponent()
        ' The list and line views under the names the other parts of the code use.
        GridView1 = DetailGridView
        ' These assignments copy a reference, so GridView1, GridView4, RecordsGridView and
        ' SummaryGridView all name the same object as DetailGridView. They must come after
        ' InitializeComponent, because DetailGridView has no New in its declaration and would be
        ' copied as Nothing any earlier. If DetailGridView is later replaced, these four names
        ' still point to the old view.
        GridView4 = DetailGridView
        RecordsGridView = DetailGridView
        SummaryGridView = DetailGridView
        ' Unlike the four lines above, this aliases DetailsGridView, not DetailGridView, so
        ' ItemsGridView is a different view from the other four names.
        ItemsGridView = DetailsGridView
        ' The controls the code uses and the Designer does not place, in a strip below the form.
        DetailTabControl.TabPages.Add(AlternateTabPage)
        ' Docking to the bottom makes the panel span the form's full width at a fixed height of
        ' 120 pixels. AutoScroll adds a scroll bar when the controls wrap past that height.
        Dim extra As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 120, .AutoScroll = True}
        ' A Windows Forms control can have only one parent, so adding each of these here takes it
        ' out of any container that held it before. The array order is the flow order, left to
        ' right and wrapping into new rows, from _Label16 through CloseButton.
        extra.Controls.AddRange(New Control() {_Label16, IdLabel, RecordNoLabel, Label4, DateTimePicker1, DateTimePicker2, ToDatePicker, TextBox1, TextBox3, txtSearch, ValueTextBox, DifferenceTextBox, PriceTextBox, TotalTextBox, RemarkTextBox, ReferenceTextBox, InvoiceTextBox, DetailsTextBox1, DetailsTextBox2, DetailsTextBox3, DetailsTextBox4, DetailsTextBox6, txtOERPriceForCustomer, txtOERPriceForPOI, txtOERAmount, txtOERAdditionalPayment, CMB_Vehicles, cmb_destination_loc, GroupComboBox, VehicleComboBox, SourceComboBox, ltr_des_rev, LookUpEdit2, UnitLookUp, btn_fra, btnPrint, btnAddNewLine, btnRefresh, CloseButton})
        Controls.Add(extra)
        ' Growing the form by the panel's height keeps the area above the strip the same size. For
        ' example, a form 600 pixels high becomes 720, and the docked strip takes the bottom 120.
        Height += extra.Height
        ' Each handler is attached once per form instance, after the controls exist. A click runs
        ' the handler given here whatever the button is named: EditButton runs HandleSaveClick and
        ' SaveButton runs HandleConfirmClick.
        AddHandler NewButton.Click, AddressOf HandleNewClick
        AddHandler EditButton.Click, AddressOf HandleSaveClick
        AddHandler SaveButton.Click, AddressOf HandleConfirmClick
        AddHandler DeleteEntryButton.Click, AddressOf HandleDeleteClick
        AddHandler AddButton.Click, AddressOf HandleAddClick
        AddHandler DeleteButton.Click, AddressOf OnPrintClick
        ' HandleSelectionChanged runs on a click on the view. It does not run on every change of
        ' the focused row, because that is a different event.
        AddHandler DetailGridView.Click, AddressOf HandleSelectionChanged
        AddHandler DetailGridView.DoubleClick, AddressOf HandleRowDoubleClick
        AddHandler DetailGridView.KeyDown, AddressOf HandleGridKeyDown
        ' The form listens to its own FormClosing event, so HandleClosing runs before the form
        ' closes. The event's FormClosingEventArgs lets a handler cancel the close.
        AddHandler FormClosing, AddressOf HandleClosing
    End Sub

    ''' <summary>
    ''' Keeps the debugger from stepping into this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from the finalizer, so other managed objects
            ' are left alone. The container is Nothing if the designer added no components to it.
            If disposing AndAlso components IsNot Nothing Then
                DisposeObject(components)
            End If
        Finally
            ' The Finally makes sure the base Form is always disposed, even if releasing the
            ' components container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
