Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

' The screens below are not in this repository. The program opens them from the menus of
' MainForm3 and from other screens; each stands here under its name as a plain empty window,
' holding only the boxes, labels and grids that other screens fill or read.
Public MustInherit Class AbsentScreen
    Inherits Form

    ''' <summary>
    ''' Protected plus MustInherit means only subclasses build this. The caption is the runtime
    ''' class name, so a FileForm01 opens titled "FileForm01" and a DeliveryEntryForm is titled
    ''' "DeliveryEntryForm", not with its base class's name.
    ''' </summary>
    Protected Sub New()
        Text = Me.GetType().Name
    End Sub

    ' The controls a screen declares are laid out top to bottom, each under its name.
    Protected Overrides Sub OnLoad(e As EventArgs)
        ' The panel is built in OnLoad, which runs when the form is first loaded, so field
        ' initializers and constructors have already created and set up every control. TopDown
        ' with WrapContents off keeps a single column, and AutoScroll adds a scrollbar once the
        ' stacked controls are taller than the window.
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
        ' The walk starts at the runtime type rather than AbsentScreen, so the fields of every
        ' subclass level are found.
        Dim screen As Type = Me.GetType()
        ' The loop stops on reaching AbsentScreen, so neither its members nor those of Form are
        ' laid out. This override only ever runs on AbsentScreen subclasses, so following BaseType
        ' always reaches it.
        Do Until screen Is GetType(AbsentScreen)
            ' DeclaredOnly keeps each pass to the fields of one class, so an inherited field is
            ' not listed again at the derived level. NonPublic is needed because reflection counts
            ' Friend fields as non-public, and the control fields below are Friend. Within one
            ' level, the order is whatever GetFields returns, which .NET does not promise to be
            ' declaration order.
            For Each field In screen.GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.DeclaredOnly)
                ' TryCast yields Nothing for a field that is unset or is not a control.
                ' StoresTable, DetailTable and OrdersTable (DataTable), the DevExpress GridView
                ' fields and the Integer _SystemID are skipped and never appear. GridControl,
                ' LookUpEdit, TextEdit, DataGridView, DateTimePicker, NumericUpDown, Button and
                ' Label fields all pass.
                Dim box = TryCast(field.GetValue(Me), Control)
                If box IsNot Nothing Then
                    ' Each control's Name is overwritten with its field name at load time. For
                    ' example, the box in field txtPassNum gets Name "txtPassNum". Until the form
                    ' loads, Name keeps whatever value it had when the control was created.
                    box.Name = field.Name
                    ' A caption label carrying the field name goes in just before its control, so
                    ' in the single column each control sits directly under its name. AutoSize
                    ' sizes the label to that text.
                    panel.Controls.Add(New Label With {.Text = field.Name, .AutoSize = True})
                    ' Adding the control to panel.Controls makes the panel its parent.
                    panel.Controls.Add(box)
                End If
            Next
            ' Stepping to the base type lays out derived fields before inherited ones. For
            ' DeliveryEntryForm, the first pass finds nothing, the next pass takes all 14 boxes
            ' from OrderEntryForm, and then BaseType is AbsentScreen and the loop ends.
            screen = screen.BaseType
        Loop
        ' The panel joins the form only after every control is in it, and Dock Fill makes it cover
        ' the whole client area.
        Controls.Add(panel)
        ' The base call raises the Load event after the panel is in place, so any Load handler
        ' sees the laid-out, renamed controls.
        MyBase.OnLoad(e)
    End Sub
End Class

' The menus of MainForm3 and its home screen.
Public Class ExitForm : Inherits AbsentScreen : End Class
''' <summary>
''' This class and the other one-line screen classes declare no fields, so the walk in OnLoad adds
''' nothing and each window shows only a blank panel under its class-name caption.
''' </summary>
Public Class FileForm01 : Inherits AbsentScreen : End Class
Public Class FileForm02 : Inherits AbsentScreen : End Class
Public Class FileForm03 : Inherits AbsentScreen : End Class
Public Class FileForm05 : Inherits AbsentScreen : End Class
Public Class FileForm06 : Inherits AbsentScreen : End Class
Public Class FileForm07 : Inherits AbsentScreen : End Class
Public Class FileForm08 : Inherits AbsentScreen : End Class
Public Class FileForm09 : Inherits AbsentScreen : End Class
Public Class FileForm10 : Inherits AbsentScreen : End Class
Public Class FileForm12 : Inherits AbsentScreen : End Class
Public Class FileForm13 : Inherits AbsentScreen : End Class
Public Class FileForm14 : Inherits AbsentScreen : End Class
Public Class FileForm16 : Inherits AbsentScreen : End Class
Public Class FileForm17 : Inherits AbsentScreen : End Class
Public Class FileForm18 : Inherits AbsentScreen : End Class
Public Class FileForm19 : Inherits AbsentScreen : End Class
Public Class FileForm20 : Inherits AbsentScreen : End Class
Public Class FileForm21 : Inherits AbsentScreen : End Class
Public Class FileForm22 : Inherits AbsentScreen : End Class
Public Class FileForm23 : Inherits AbsentScreen : End Class
Public Class FileForm24 : Inherits AbsentScreen : End Class
Public Class FileForm25 : Inherits AbsentScreen : End Class
Public Class FileForm26 : Inherits AbsentScreen : End Class
Public Class FileForm27 : Inherits AbsentScreen : End Class
Public Class FileForm28 : Inherits AbsentScreen : End Class
Public Class HelpForm01 : Inherits AbsentScreen : End Class
Public Class HelpForm03 : Inherits AbsentScreen : End Class
Public Class HelpForm04 : Inherits AbsentScreen : End Class
Public Class HelpForm05 : Inherits AbsentScreen : End Class
Public Class HelpForm06 : Inherits AbsentScreen : End Class
Public Class HelpForm07 : Inherits AbsentScreen : End Class
Public Class HelpForm08 : Inherits AbsentScreen : End Class
Public Class HelpForm09 : Inherits AbsentScreen : End Class
Public Class HelpForm10 : Inherits AbsentScreen : End Class
Public Class HelpForm11 : Inherits AbsentScreen : End Class
Public Class HelpForm12 : Inherits AbsentScreen : End Class
Public Class HelpForm13 : Inherits AbsentScreen : End Class
Public Class HelpForm14 : Inherits AbsentScreen : End Class
Public Class HelpForm15 : Inherits AbsentScreen : End Class
Public Class HelpForm16 : Inherits AbsentScreen : End Class
Public Class HelpForm17 : Inherits AbsentScreen : End Class
Public Class HelpForm18 : Inherits AbsentScreen : End Class
Public Class HelpForm19 : Inherits AbsentScreen : End Class
Public Class HelpForm20 : Inherits AbsentScreen : End Class
Public Class HelpForm21 : Inherits AbsentScreen : End Class
Public Class HomeForm : Inherits AbsentScreen : End Class
Public Class ListForm1 : Inherits AbsentScreen : End Class
Public Class ListForm2 : Inherits AbsentScreen : End Class
Public Class ListForm3 : Inherits AbsentScreen : End Class
Public Class ListForm4 : Inherits AbsentScreen : End Class
Public Class ListForm5 : Inherits AbsentScreen : End Class
Public Class ListForm6 : Inherits AbsentScreen : End Class
Public Class ListForm7 : Inherits AbsentScreen : End Class
Public Class ReportForm1 : Inherits AbsentScreen : End Class
Public Class SearchForm01 : Inherits AbsentScreen : End Class
Public Class SearchForm02 : Inherits AbsentScreen : End Class
Public Class SearchForm03 : Inherits AbsentScreen : End Class
Public Class SearchForm06 : Inherits AbsentScreen : End Class
Public Class SearchForm07 : Inherits AbsentScreen : End Class
Public Class SearchForm09 : Inherits AbsentScreen : End Class
Public Class SearchForm10 : Inherits AbsentScreen : End Class
Public Class SearchForm12 : Inherits AbsentScreen : End Class
Public Class SearchForm13 : Inherits AbsentScreen : End Class
Public Class SearchForm15 : Inherits AbsentScreen : End Class
Public Class SearchForm16 : Inherits AbsentScreen : End Class
Public Class SearchForm17 : Inherits AbsentScreen : End Class
Public Class ToolsForm02 : Inherits AbsentScreen : End Class
Public Class ToolsForm03 : Inherits AbsentScreen : End Class
Public Class ToolsForm04 : Inherits AbsentScreen : End Class
Public Class ToolsForm05 : Inherits AbsentScreen : End Class
Public Class ToolsForm06 : Inherits AbsentScreen : End Class
Public Class ToolsForm07 : Inherits AbsentScreen : End Class
Public Class ToolsForm08 : Inherits AbsentScreen : End Class
Public Class ToolsForm09 : Inherits AbsentScreen : End Class
Public Class ToolsForm10 : Inherits AbsentScreen : End Class
Public Class ToolsForm11 : Inherits AbsentScreen : End Class
Public Class ToolsForm12 : Inherits AbsentScreen : End Class
Public Class ViewForm01 : Inherits AbsentScreen : End Class
Public Class ViewForm02 : Inherits AbsentScreen : End Class
Public Class ViewForm04 : Inherits AbsentScreen : End Class
Public Class ViewForm05 : Inherits AbsentScreen : End Class
Public Class ViewForm06 : Inherits AbsentScreen : End Class
Public Class ViewForm07 : Inherits AbsentScreen : End Class
Public Class ViewForm08 : Inherits AbsentScreen : End Class
Public Class ViewForm09 : Inherits AbsentScreen : End Class
Public Class ViewForm10 : Inherits AbsentScreen : End Class
Public Class ViewForm12 : Inherits AbsentScreen : End Class
Public Class ViewForm13 : Inherits AbsentScreen : End Class
Public Class ViewForm14 : Inherits AbsentScreen : End Class
Public Class WindowForm1 : Inherits AbsentScreen : End Class
Public Class WindowForm3 : Inherits AbsentScreen : End Class
Public Class WindowForm4 : Inherits AbsentScreen : End Class
Public Class WindowForm5 : Inherits AbsentScreen : End Class
Public Class WindowForm6 : Inherits AbsentScreen : End Class

' The screens and dialogs other screens open.
Public Class Add_Customer : Inherits AbsentScreen : End Class
Public Class ApprovalForm : Inherits AbsentScreen : End Class
Public Class BranchForm : Inherits AbsentScreen : End Class
Public Class CancelForm : Inherits AbsentScreen : End Class
Public Class CashForm : Inherits AbsentScreen : End Class
Public Class BrowseForm : Inherits AbsentScreen : End Class
Public Class cisd : Inherits AbsentScreen : End Class
Public Class cisf : Inherits AbsentScreen : End Class
Public Class cisj : Inherits AbsentScreen : End Class
Public Class cisu : Inherits AbsentScreen : End Class
Public Class cisw : Inherits AbsentScreen : End Class
Public Class cisx : Inherits AbsentScreen : End Class
Public Class cisy : Inherits AbsentScreen : End Class
Public Class citm : Inherits AbsentScreen : End Class
Public Class ciut : Inherits AbsentScreen : End Class
Public Class DetailDialog : Inherits AbsentScreen : End Class
Public Class DetailEntryForm : Inherits AbsentScreen : End Class
Public Class ExportView : Inherits AbsentScreen : End Class
Public Class FirstEditorForm : Inherits AbsentScreen : End Class
Public Class FirstSettingsDialog : Inherits AbsentScreen : End Class
Public Class Form_Data_Master : Inherits AbsentScreen : End Class
Public Class HelpViewerForm : Inherits AbsentScreen : End Class
Public Class ImportView : Inherits AbsentScreen : End Class
Public Class ListForm : Inherits AbsentScreen : End Class
Public Class MasterForm : Inherits AbsentScreen : End Class
Public Class MultiHelpForm : Inherits AbsentScreen : End Class
Public Class NavigatorForm : Inherits AbsentScreen : End Class
Public Class NewEntryForm : Inherits AbsentScreen : End Class
Public Class NewRecordForm : Inherits AbsentScreen : End Class
Public Class NoticeForm : Inherits AbsentScreen : End Class
Public Class OptionsForm : Inherits AbsentScreen : End Class
Public Class PasswordForm : Inherits AbsentScreen : End Class
Public Class PreviewForm : Inherits AbsentScreen : End Class
Public Class PrintDialogForm : Inherits AbsentScreen : End Class
Public Class PrintForm : Inherits AbsentScreen : End Class
Public Class ProcessForm : Inherits AbsentScreen : End Class
Public Class QuickEntryForm : Inherits AbsentScreen : End Class
Public Class RecordDetail : Inherits AbsentScreen : End Class
Public Class RecordEditor : Inherits AbsentScreen : End Class
Public Class RecordListForm : Inherits AbsentScreen : End Class
Public Class ReportDialogForm : Inherits AbsentScreen : End Class
Public Class ReportSettingsForm : Inherits AbsentScreen : End Class
Public Class SecondEditorForm : Inherits AbsentScreen : End Class
Public Class SecondSettingsDialog : Inherits AbsentScreen : End Class
Public Class SettlementDialog : Inherits AbsentScreen : End Class
Public Class StockSelectForm : Inherits AbsentScreen : End Class
Public Class SubgroupAccountForm : Inherits AbsentScreen : End Class
Public Class SubgroupUnitForm : Inherits AbsentScreen : End Class
Public Class SummaryForm : Inherits AbsentScreen : End Class
Public Class ThirdEditorForm : Inherits AbsentScreen : End Class
Public Class TransferForm : Inherits AbsentScreen : End Class

' The screens whose boxes and labels other screens fill or read.
Public Class RecordFields
    Inherits AbsentScreen
    ''' <summary>
    ''' With As New after a list of names, VB creates a separate TextBox for each name, so these are
    ''' ten distinct boxes, each laid out under its own name. Friend lets any code in the assembly
    ''' read and set them on an instance.
    ''' </summary>
    Friend txtPassNum, txtPassId, txtSerDate, txtSerNum, txtWrkId, txtWrkSerNum, txtWrkSerDate, txtStdrcId, txtStdrcSerNum, txtStdrcTin As New TextBox
End Class

Public Class ReceiptFields
    Inherits AbsentScreen
    ''' <summary>
    ''' OnLoad takes each caption straight from the field name, so these names appear on screen
    ''' exactly as written.
    ''' </summary>
    Friend bfsy, bfvh, bfvj, bfxt, bfvp, bfvg, bfvn, bfve, bfwf, bfwe As New TextBox
End Class

Public Class OrderEntryForm
    Inherits AbsentScreen
    ''' <summary>
    ''' These are instance fields, so each OrderEntryForm or DeliveryEntryForm window holds its own
    ''' fourteen boxes, and text put into one window does not show in another.
    ''' </summary>
    Friend ShipperIdBox, ShipperNameBox, ShipperAddressBox, ShipperReferenceBox, ConsigneeIdBox, ConsigneeNameBox, ConsigneeAddressBox, ConsigneeReferenceBox, PayerIdBox, PayerNameBox, PayerAddressBox, PayerReferenceBox, AgentIdBox, AgentNameBox As New TextBox
End Class

''' <summary>
''' DeliveryEntryForm declares nothing of its own, so its window shows OrderEntryForm's fourteen
''' boxes under their names while the caption still reads DeliveryEntryForm.
''' </summary>
Public Class DeliveryEntryForm
    Inherits OrderEntryForm
End Class

Public Class ContractEntryForm
    Inherits AbsentScreen
    ''' <summary>
    ''' AgentIdBox, AgentNameBox, ShipperIdBox and ShipperNameBox repeat names from OrderEntryForm.
    ''' ContractEntryForm does not inherit from it, though, so these are separate fields and the two
    ''' screens share no boxes.
    ''' </summary>
    Friend CustomerIdBox, CustomerNameBox, CustomerTypeBox, AgentIdBox, AgentNameBox, ShipperIdBox, ShipperNameBox As New TextBox
End Class

Public Class VehicleEntryForm
    Inherits AbsentScreen
    Friend OwnerIdBox, OwnerNameBox, OwnerTypeBox, DriverIdBox, DriverNameBox, DriverTypeBox As New TextBox
End Class

''' <summary>
''' This class and each class down to cisb hold only TextBox fields, so their windows are plain
''' columns of captioned text boxes.
''' </summary>
Public Class ciqt
    Inherits AbsentScreen
    Friend zwd, zvw, zxc, zwf, zwj, zwx, zwh As New TextBox
End Class

Public Class ciqu
    Inherits AbsentScreen
    Friend aaik, aaio, aaid, aaim As New TextBox
End Class

Public Class ciqv
    Inherits AbsentScreen
    Friend aawf, aawo As New TextBox
End Class

Public Class citk
    Inherits AbsentScreen
    Friend babb, babi, babs, baad, babg, babr As New TextBox
End Class

Public Class cito
    Inherits AbsentScreen
    Friend bblv, bblw, bbmp, bbmn, bbmy, bbmz, bbmw, bbna, bbmt, bbmu, bbmr, bbnb, bbny, bbnh As New TextBox
End Class

Public Class citp
    Inherits AbsentScreen
    Friend bbyw, bbws, bbwh, bbwi, bbww, bbwu, bbxf, bbxg, bbxd, bbxh, bbxa, bbxb, bbwy, bbxi, bbxw, bbxo As New TextBox
End Class

Public Class citq
    Inherits AbsentScreen
    Friend bclp, bcjx, bcjp, bcjq, bckb, bcjz, bckk, bckl, bcki, bckm, bckf, bckg, bckd, bckn, bckw, bckt As New TextBox
End Class

Public Class cirn
    Inherits AbsentScreen
    Friend ajmy, ajmi As New TextBox
End Class

Public Class cisb
    Inherits AbsentScreen
    Friend ardq As New TextBox
End Class

Public Class AssetDetailForm
    Inherits AbsentScreen
    Friend AssetCodeBox As New TextBox
End Class

Public Class DetailForm
    Inherits AbsentScreen
    Friend InputTextBox, FirstInput As New TextBox
End Class

Public Class EditForm
    Inherits AbsentScreen
    Friend FirstTextBox As New TextBox
End Class

Public Class CodeForm
    Inherits AbsentScreen
    Friend CodeBox, NameBox As New TextBox
End Class

Public Class CodeLookupForm
    Inherits AbsentScreen
    Friend CodeTextBox, DescriptionTextBox As New TextBox
End Class

Public Class ClientEntryForm
    Inherits AbsentScreen
    ''' <summary>
    ''' SiteEntryForm and UnitEntryForm inherit these two boxes, so all three screens show
    ''' CodeTextBox and NameTextBox, with each instance holding its own pair.
    ''' </summary>
    Friend CodeTextBox, NameTextBox As New TextBox
End Class

Public Class SiteEntryForm
    Inherits ClientEntryForm
End Class

Public Class UnitEntryForm
    Inherits ClientEntryForm
End Class

Public Class MasterEntryForm
    Inherits AbsentScreen
    ''' <summary>
    ''' A Label is a Control, so TitleLabel is laid out too, under a caption reading "TitleLabel".
    ''' Its own Text is not set here.
    ''' </summary>
    Friend TitleLabel As New Label
    Friend NameTextBox As New TextBox
End Class

''' <summary>
''' PartyMaster adds nothing, so it shows MasterEntryForm's TitleLabel and NameTextBox.
''' </summary>
Public Class PartyMaster
    Inherits MasterEntryForm
End Class

Public Class SupplierForm
    Inherits AbsentScreen
    Friend SearchTextBox As New TextBox
    ''' <summary>
    ''' No columns or data source are set on this DataGridView here.
    ''' </summary>
    Friend ResultGrid As New DataGridView
End Class

Public Class SelectionForm
    Inherits AbsentScreen
    Friend SelectionGrid As New DataGridView
End Class

Public Class LabelSetB
    Inherits AbsentScreen
    Friend TitleLabel, IdLabel, NameLabel As New Label
    Friend SearchTextBox, CodeTextBox, NameTextBox, DescriptionTextBox, CodeBox, NameBox, bnwx, bnwy As New TextBox
    ''' <summary>
    ''' ResultsGrid and ResultGrid are two distinct DataGridViews, one per name, and both are laid
    ''' out.
    ''' </summary>
    Friend ResultsGrid, ResultGrid As New DataGridView
End Class

Public Class LabelSetC
    Inherits AbsentScreen
    Friend TitleLabel, IdLabel, NameLabel As New Label
    Friend NameTextBox, blrt, blrd As New TextBox
End Class

Public Class LabelSetD
    Inherits AbsentScreen
    Friend TitleLabel, IdLabel, NameLabel As New Label
    Friend SearchTextBox, CodeTextBox, NameTextBox, CodeBox, NameBox, arjy, arji As New TextBox
    Friend ResultsGrid As New DataGridView
End Class

Public Class ListingForm
    Inherits AbsentScreen
    Friend SessionInfo As New DataGridView
    Friend bqzf, bqzg, IdTextBox, TyreCodeTextBox As New TextBox
    ''' <summary>
    ''' DateTimePicker and NumericUpDown are controls as well, so bqzc and bqzd are laid out along
    ''' with the text boxes.
    ''' </summary>
    Friend bqzc As New DateTimePicker
    Friend bqzd As New NumericUpDown

    Public Sub New()
        ' Columns.Add takes a name and then a header, so the single column is both named and
        ' headed "Column_1". This runs at construction, before OnLoad, so the column exists as
        ' soon as the form object does, even if the window is never shown.
        SessionInfo.Columns.Add("Column_1", "Column_1")
    End Sub
End Class

' The main window of the transport screens; the system it works for is 0 until one is chosen.
Public Class TransportMDI
    Inherits AbsentScreen
    ''' <summary>
    ''' This field is an Integer, not a control, so OnLoad skips it and it never appears in the
    ''' window.
    ''' </summary>
    Public _SystemID As Integer
End Class

Public Class LabelSetE
    Inherits AbsentScreen
    Friend TitleLabel, IdLabel, NameLabel As New Label
    Friend LineCountBox, VoucherTypeBox, atwp, atwr, atwo, atwl As New TextBox
    Friend StoresGrid As New DataGridView
    ''' <summary>
    ''' ReadOnly fixes only the reference; columns and rows can still be added. The table is not a
    ''' control and is not bound to StoresGrid here, so it does not appear on screen.
    ''' </summary>
    Friend ReadOnly StoresTable As New DataTable

    Public Sub New()
        ' Storesid is typed Integer. The seven names added in the loop are given no type, so
        ' DataTable makes them String columns: assigning 5 to Empid stores "5".
        StoresTable.Columns.Add("Storesid", GetType(Integer))
        For Each column In {"Vouchertype", "Empid", "Empname", "Address", "Mobileno", "Dateofown", "Escno"}
            StoresTable.Columns.Add(column)
        Next
    End Sub
End Class

' The list screens below reload their lists when another screen has changed the rows; the lists
' themselves are not in this repository.
Public Class poyezdFrm
    Inherits AbsentScreen
    Friend KeyLabel As New Label
    Friend HeaderTextBox As New TextBox

    Friend Sub LoadCatalog(filter As String, page As Integer)
    End Sub
End Class

Public Class AppSession
    Inherits poyezdFrm
    ''' <summary>
    ''' AppSession's own Row and CodeHeader are laid out before the KeyLabel and HeaderTextBox it
    ''' inherits from poyezdFrm, because OnLoad visits the derived class first.
    ''' </summary>
    Friend Row As New Label
    Friend CodeHeader As New TextBox

    Friend Sub ReloadData()
    End Sub

    Friend Sub FillGrid(filter As String, page As Integer)
    End Sub
End Class

Public Class CargoLabelSet
    Inherits AbsentScreen
    Friend txtCatalogId, txtCatalogCode As New TextBox

    Friend Sub catatlog(filter As String, page As String)
    End Sub

    Friend Sub sql_muatan()
    End Sub
End Class

Public Class MonitoringForm
    Inherits AbsentScreen
    Friend NomorTextBox As New TextBox

    Friend Sub MasterView()
    End Sub

    Friend Sub DetailView(filter As String)
    End Sub
End Class

Public Class TlForm
    Inherits AbsentScreen
    Friend TransTextBox, VerifTextBox As New TextBox

    Friend Sub MasterView()
    End Sub

    Friend Sub DetailView(filter As String, page As Integer)
    End Sub
End Class

Public Class AltLabelSet
    Inherits AbsentScreen
    Friend KeyLabel, IdLabel, NameLabel, TitleLabel As New Label
    Friend HeaderTextBox, txtCatalogId, txtCatalogCode, anee, qqqHotelId, qqqTypeOfAccommodationId, NomorTextBox, VerifTextBox As New TextBox
    ''' <summary>
    ''' VerifEdit is a DevExpress TextEdit, which is a control, so it is laid out like the
    ''' TextBoxes. VerifTextBox is a different, plain TextBox.
    ''' </summary>
    Friend VerifEdit As New DevExpress.XtraEditors.TextEdit
    Friend qqqRefreshButton As New Button
    ''' <summary>
    ''' Only these two GridControls are laid out; the GridView fields below are not controls and get
    ''' no caption.
    ''' </summary>
    Friend anfnGrid, qqqGrid As New GridControl
    ''' <summary>
    ''' Field initializers run in declaration order, so anfnGrid already exists when it is passed to
    ''' this GridView. Declaring the view above its grid would pass Nothing instead.
    ''' </summary>
    Friend anfn As New GridView(anfnGrid)
    Friend qqqGridView As New GridView(qqqGrid)

    Friend Sub LoadCatalog(filter As String, page As Integer)
    End Sub

    Friend Sub catatlog(filter As String, page As Integer)
    End Sub

    Friend Sub rd_general()
    End Sub

    Friend Sub qqqFillDatagridWithAllRecords(filter As String, page As Integer)
    End Sub

    Friend Sub MasterView()
    End Sub

    Friend Sub DetailView(filter As String, page As Integer)
    End Sub
End Class

Public Class BaseLabelSet
    Inherits AbsentScreen
    Friend IdLabel, NameLabel, TitleLabel As New Label
    Friend txtCatalogId, txtCatalogCode, apbm, qqqHotelId, qqqTypeOfAccommodationId As New TextBox
    Friend qqqRefreshButton As New Button
    Friend apgcGrid, qqqGrid As New GridControl
    ''' <summary>
    ''' This relies on apgcGrid being declared on the line above, for the same initializer-order
    ''' reason.
    ''' </summary>
    Friend apgc As New GridView(apgcGrid)
    Friend qqqGridView As New GridView(qqqGrid)

    Friend Sub sql_obyekCosting()
    End Sub

    Friend Sub catatlog(filter As String, page As Integer, kind As String)
    End Sub

    Friend Sub qqqFillDatagridWithAllRecords(filter As String, page As Integer, kind As String)
    End Sub
End Class

Public Class StanokFrm
    Inherits AbsentScreen
    Friend Stanoklar_Header As New TextBox
    Friend StanokGrid As New GridControl
    ''' <summary>
    ''' StanokGrid is declared first, so it already exists when GridView1 is constructed with it.
    ''' </summary>
    Friend GridView1 As New GridView(StanokGrid)

    Friend Sub LoadCatalogByFuelType(fuelType As String)
    End Sub
End Class

Public Class FasilitatorForm
    Inherits AbsentScreen
    Friend VerifTextBox As New TextBox
    Friend MasterGrid As New GridControl
    Friend MasterGridView As New GridView(MasterGrid)

    Friend Sub MasterView()
    End Sub
End Class

' The list screens whose focused row other screens read.
Public Class JobListForm
    Inherits AbsentScreen
    Friend JobGrid As New GridControl
    Friend JobGridView As New GridView(JobGrid)
End Class

Public Class DeliveryListForm
    Inherits AbsentScreen
    Friend ListGrid As New GridControl
    Friend ListGridView As New GridView(ListGrid)
End Class

Public Class BusyForm
    Inherits AbsentScreen
    Friend busyGrid As New GridControl
    Friend busy As New GridView(busyGrid)
End Class

Public Class civx
    Inherits BusyForm
End Class

Public Class GroupListForm
    Inherits AbsentScreen
    ''' <summary>
    ''' The LookUpEdit is laid out with no data source or columns set here.
    ''' </summary>
    Friend GroupLookUp As New DevExpress.XtraEditors.LookUpEdit
End Class

Public Class ciqz
    Inherits AbsentScreen
    Friend acug, acyu, aczm, acvd As New TextBox
    Friend acwuGrid As New GridControl
    Friend acwu As New GridView(acwuGrid)
End Class

' The carrier payment screen, whose payment print is not in this repository.
Public Class CarrierPaymentForm
    Inherits AbsentScreen
    Friend CarrierLookup As New DevExpress.XtraEditors.LookUpEdit
    Friend HeaderIdText, AvailableText As New TextBox

    Friend Sub PrintPayment()
    End Sub
End Class

' The screens whose detail lines RecordBrowserForm fills with the rows ticked there.
Public Class CoverLetterForm
    Inherits AbsentScreen
    Friend ReadOnly DetailTable As New DataTable
    Friend DetailGrid As New GridControl
    Friend DetailGridView As New GridView(DetailGrid)

    Public Sub New()
        ' DriverTaskForm and DeliveryOrderForm call this constructor through their implicit ones,
        ' so every instance of the three classes gets this single Boolean column. Rows added to
        ' the table carry only fcshow unless more columns are added.
        DetailTable.Columns.Add("fcshow", GetType(Boolean))
        ' Binding here makes DetailGrid display DetailTable. The table itself is not a control, so
        ' only the grid is laid out.
        DetailGrid.DataSource = DetailTable
    End Sub
End Class

Public Class DriverTaskForm
    Inherits CoverLetterForm
End Class

Public Class DeliveryOrderForm
    Inherits CoverLetterForm
    ''' <summary>
    ''' DeliveryOrderForm lays out OrderDatePicker first, then the DetailGrid it inherits.
    ''' </summary>
    Friend OrderDatePicker As New DateTimePicker
End Class

' The order list that DataEntryForm6 writes the order being edited back into.
Public Class OrderListForm
    Inherits AbsentScreen
    Friend ReadOnly OrdersTable As New DataTable
    Friend OrdersGrid As New GridControl
    Friend OrdersView As New GridView(OrdersGrid)

    Public Sub New()
        ' OrdersTable gets no columns here, and the grid is bound to it once, in the constructor.
        OrdersGrid.DataSource = OrdersTable
    End Sub

    Friend Sub AcceptEdits()
        ' AcceptChanges turns added and modified rows into Unchanged and drops rows marked
        ' Deleted. After this call no pending changes remain, and RejectChanges can no longer
        ' bring back the earlier values.
        OrdersTable.AcceptChanges()
    End Sub

    Friend Sub RefreshList()
        ' RefreshData makes OrdersView re-read its rows from its data source, so changes made to
        ' the data show in the grid.
        OrdersView.RefreshData()
    End Sub
End Class

' The route screens, reached through My.Forms.
Public Class PrimaryRoutes
    Inherits AbsentScreen
    ''' <summary>
    ''' The three route screens each show four boxes, captioned with the names exactly as declared.
    ''' </summary>
    Friend angs, anbz, angu, angw As New TextBox

    Friend Sub anmz()
    End Sub

    Friend Sub anlx(filter As String, id As Integer)
    End Sub
End Class

Public Class SecondaryRoutes
    Inherits AbsentScreen
    Friend aozs, aozc, aozp, aozh As New TextBox

    Friend Sub apih()
    End Sub

    Friend Sub aphg(filter As String, id As Integer, kind As String)
    End Sub
End Class

Public Class TertiaryRoutes
    Inherits AbsentScreen
    Friend aqdu, apzo, aqdw, aqdy As New TextBox

    Friend Sub aqky()
    End Sub

    Friend Sub aqjy(filter As String, id As Integer)
    End Sub
End Class

' The wait window that SplashScreenManager shows while a screen loads its rows.
Public Class ProgressWaitForm
    Inherits DevExpress.XtraSplashScreen.WaitForm
End Class
