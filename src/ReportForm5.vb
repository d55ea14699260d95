' Declares a Windows Forms form's fields and controls and prepares them when the form is
' constructed. New first passes the ApplyRowChanges and RefreshControlStates delegates to
' AddShownHandler and AddLoadHandler. It then gives each DataSet field a fresh instance from
' CreateDataSet and sets the record id, flags, strings and running totals to their starting
' values. Its last step is InitializeComponent, which hands the form to CreateDeclaredControls and
' sets the caption. Fields declared with New get their objects before the constructor body runs.
' Dispose hands _components to DisposeObject and then always finishes with the base Form disposal.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    'General Class Variables
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' New fills this with a fresh DataSet from CreateDataSet, so it is not Nothing once the form
    ''' exists; no table is added to it here.
    ''' </summary>
    Private stimulsoft_Report As DataSet
    ''' <summary>
    ''' New creates this DataAccess3 instance. It is a separate object from the cmd and db fields,
    ''' which get their own instances from field initializers, so each form holds three DataAccess3
    ''' objects once constructed.
    ''' </summary>
    Private sql_Constr As DataAccess3
    ''' <summary>
    ''' Neither New nor any initializer sets this, so it stays Nothing, not an empty string, until
    ''' assigned. Calling a String method on it before then throws NullReferenceException.
    ''' </summary>
    Private executeSQLQuery As String
    ''' <summary>
    ''' New sets this to -1 instead of leaving the Integer default of 0, so the starting value
    ''' differs from zero.
    ''' </summary>
    Private POID As Integer
    ''' <summary>
    ''' No initializer or constructor step touches this, so it starts at the Integer default of 0,
    ''' as do CustID and Emp_ID below.
    ''' </summary>
    Private rowSelected As Integer
    Private CustID As Integer
    Private Emp_ID As Integer
    ''' <summary>
    ''' New sets this to False explicitly, which is also the Boolean default, so the starting state
    ''' is False either way.
    ''' </summary>
    Private dataExists As Boolean

    ''' <summary>
    ''' This and the other DataSet fields in this group have no initializer, but New assigns each
    ''' one from CreateDataSet before InitializeComponent runs. Code run during or after control
    ''' creation therefore finds them non-Nothing.
    ''' </summary>
    Private PO_Suppliers As DataSet
    ''' <summary>
    ''' New fills this from CreateDataSet in the same run of assignments as the neighbouring DataSet
    ''' fields.
    ''' </summary>
    Private _comboDataSetAlt As DataSet
    Private PO_PO_Origin As DataSet
    Private PO_Customers As DataSet
    Private PO_VAT_Rates As DataSet
    Private PO_Items As DataSet

    'Integer Variables
    Private SuppID As Integer
    ''' <summary>
    ''' This and the next three Integer fields are never set in New, so each starts at 0.
    ''' </summary>
    Private CountryID As Integer
    Private Currency_ID As Integer
    Private SupplierIndex As Integer
    ''' <summary>
    ''' Starts at 0, which is also the first position of a zero-based list, so its starting value
    ''' cannot by itself show that no position has been stored.
    ''' </summary>
    Private PONo_DataPosn As Integer

    ''' <summary>
    ''' Created by New through CreateDataSet, after PO_Items and before PO_Item_UoM.
    ''' </summary>
    Private PO_Cust_Items As DataSet

    ' String Variables
    Private JDE_Uploaded_PONos As String
    ''' <summary>
    ''' Left Nothing at construction, like Supplier_Code below and JDE_Uploaded_PONos above, unlike
    ''' the later string fields that New sets to "".
    ''' </summary>
    Private JDE_PO_Type As String
    Private Supplier_Code As String

    ''' <summary>
    ''' This DataSet and the six after it, through JDEDataTables, each receive their own
    ''' CreateDataSet instance in New. No two fields share one object.
    ''' </summary>
    Private PO_Item_UoM As DataSet
    Private PO_Currency As DataSet
    Private PO_All_Line_UoM As DataSet
    Private PO_Fleet_Charges As DataSet
    Private PO_Pallet_Charges As DataSet
    Private PO_Piece_Charges As DataSet
    Private JDEDataTables As DataSet
    ''' <summary>
    ''' This and JDELineChargeIndex start at 0, the Integer default, because New does not set them.
    ''' </summary>
    Private JDEItemIndex As Integer
    Private JDELineChargeIndex As Integer
    ''' <summary>
    ''' The last DataSet that New creates before it moves on to the Boolean flags.
    ''' </summary>
    Private JDESuppliersDtls As DataSet

    'Boolean Variables
    Private Editing As Boolean

    ''' <summary>
    ''' Typed Object, so any value can be stored. Reaching its members needs a cast or late binding;
    ''' the same holds for PODtlData.
    ''' </summary>
    Private PosData As Object
    Private PODtlData As Object
    ''' <summary>
    ''' This DataTable and the next two are neither created nor assigned in New, so they stay
    ''' Nothing until code assigns a table.
    ''' </summary>
    Private productDescriptionsTbl As DataTable
    Private JDElineItemsTable As DataTable
    Private JDElineChargesTable As DataTable
    ''' <summary>
    ''' New sets this to False right after Editing, so both mode flags start False together.
    ''' </summary>
    Private Adding As Boolean

    ''' <summary>
    ''' New sets this and the other strings through SelectedUoM to "", so they can be compared or
    ''' concatenated without a Nothing check.
    ''' </summary>
    Private PONo As String
    Private LineItemNo As String
    Private ItemNo As String
    Private VatCode As String
    Private JDE_ItemUoM As String
    Private SelectedUoM As String

    'Double Variables
    Private NoOfLine As Double
    ''' <summary>
    ''' New sets this and the other totals through SubTotal to 0.0, the same as the Double default,
    ''' so they start at zero.
    ''' </summary>
    Private TotalAmount As Double
    Private TotalCharges As Double
    Private SubTotal As Double

    ''' <summary>
    ''' An Integer field separate from the String field PONo. The two names differ only by the
    ''' underscore, so check which one is read or written.
    ''' </summary>
    Private PO_No As Integer
    ''' <summary>
    ''' Private, unlike the Friend controls that follow, so only code inside this class can reach
    ''' it.
    ''' </summary>
    Private cbPOOrigin As DevExpress.XtraEditors.SearchLookUpEdit

    ''' <summary>
    ''' Friend controls can be reached by other code in the same assembly. None is created in this
    ''' class's own code; InitializeComponent hands the form to CreateDeclaredControls.
    ''' </summary>
    Friend Label1 As System.Windows.Forms.Label
    Friend Label2 As System.Windows.Forms.Label
    Friend dtFromDate As System.Windows.Forms.DateTimePicker
    Friend dtToDate As System.Windows.Forms.DateTimePicker
    Friend Label3 As System.Windows.Forms.Label
    Friend btnAddPO As System.Windows.Forms.Button
    Friend btnEditPO As System.Windows.Forms.Button
    Friend btnViewPO As System.Windows.Forms.Button
    Friend btnReturnPOs As System.Windows.Forms.Button
    Friend btnPrintPO As System.Windows.Forms.Button
    Friend btnDeletePO As System.Windows.Forms.Button
    Friend btnWorksheet As System.Windows.Forms.Button
    Friend cmsPOTbl As System.Windows.Forms.ContextMenuStrip
    Friend tsmiSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend tsmiInvertSelection As System.Windows.Forms.ToolStripMenuItem
    Friend tsmiRecordInfo As System.Windows.Forms.ToolStripMenuItem
    Friend tsmiClearSelection As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The grid control and its view below are separate fields, so code that works on rows through
    ''' dgPOsView does not go through dgPOs.
    ''' </summary>
    Friend dgPOs As DevExpress.XtraGrid.GridControl
    Friend dgPOsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend btnCancel As System.Windows.Forms.Button
    Friend Label4 As System.Windows.Forms.Label
    Friend tsmiTransfer As System.Windows.Forms.ToolStripMenuItem
    Friend tsmiTransferAll As System.Windows.Forms.ToolStripMenuItem
    Friend tsmiRemoveFleet As System.Windows.Forms.ToolStripMenuItem
    Friend ofdReadFromFile As System.Windows.Forms.OpenFileDialog
    Friend cbJDE_DataFolders As System.Windows.Forms.ComboBox
    Friend Label5 As System.Windows.Forms.Label
    Friend cmsJDEData As System.Windows.Forms.ContextMenuStrip
    Friend tsmiEdit As System.Windows.Forms.ToolStripMenuItem
    Friend tsmiRemove As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared with the other layout containers. The scrolling panel below it is a separate field,
    ''' and neither is given a parent here.
    ''' </summary>
    Friend MainSplitContainer As DevExpress.XtraEditors.SplitContainerControl
    Friend XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend GroupBox3 As System.Windows.Forms.GroupBox
    Friend dgPOItems As DevExpress.XtraGrid.GridControl
    Friend gvPOItem As DevExpress.XtraGrid.Views.Grid.GridView
    Friend gcLineItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend DetailAmountColumn As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository editor held as a field; a grid column uses it only once code attaches it.
    ''' </summary>
    Friend ricbPOItems As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend PoDtl As DevExpress.XtraGrid.Views.Grid.GridView
    Friend gcPOItems As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcPOUom As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupCodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcPOUnit As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcPOOrigin As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcVat As DevExpress.XtraGrid.Columns.GridColumn
    Friend LookupOwnerColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcAmtPOItems As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcItem_Remark As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcAddItem_Remark As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcLandedCost As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcPallet_In As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcPallet_Out As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcVol_50Cl_Out As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcVol_75Cl_Out As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcTot_Vol_Cl As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcTot_Vol_Ltrs As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcItems As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcCust_SO As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcSupp_Qty As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcSupp_Qty_UoM As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcSupp_Net_Wt_Kgs As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcStd_UoM As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcStd_Qty As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcQty_50Cl_Out As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcQty_75Cl_Out As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcQty_Vol_Cl As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcQty_Vol_Ltrs As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcUnit As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcAmtPOItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcAmtPOItemLand As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcAmt_Vol_Cl As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcAmt_Vol_Ltr As DevExpress.XtraGrid.Columns.GridColumn
    Friend lblPONo As System.Windows.Forms.Label
    Friend ReportDateLabel As System.Windows.Forms.Label
    Friend ReportRegionLabel As System.Windows.Forms.Label
    Friend lblOrderNo As System.Windows.Forms.Label
    Friend lblSupplier As System.Windows.Forms.Label
    Friend ReportStatusLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared Friend despite the leading underscore used by the Private _components field, so
    ''' other code in the assembly can reach it.
    ''' </summary>
    Friend _lookupCategory As DevExpress.XtraEditors.LookUpEdit
    Friend BranchLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend cbSupplier As DevExpress.XtraEditors.LookUpEdit
    Friend CustomerLookup As DevExpress.XtraEditors.LookUpEdit
    Friend CategoryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend cbCurrency As DevExpress.XtraEditors.LookUpEdit
    Friend ProductLookup As DevExpress.XtraEditors.LookUpEdit
    Friend cbSupplierAdd As DevExpress.XtraEditors.LookUpEdit
    Friend lblPONumber As System.Windows.Forms.Label
    Friend PostalCaptionLabel As System.Windows.Forms.Label
    Friend PhoneCaptionLabel As System.Windows.Forms.Label
    Friend lblCurrency As System.Windows.Forms.Label
    Friend lblOriginNo As System.Windows.Forms.Label
    Friend TextBox16 As System.Windows.Forms.TextBox
    Friend lblSupplierCode As System.Windows.Forms.Label
    Friend SecondBranchLookup As DevExpress.XtraEditors.LookUpEdit
    Friend MobileCaptionLabel As System.Windows.Forms.Label
    Friend NoteCaptionLabel As System.Windows.Forms.Label
    Friend dpPODate As System.Windows.Forms.ComboBox
    Friend AmountCaptionLabel As System.Windows.Forms.Label
    Friend TextBox15 As System.Windows.Forms.TextBox
    Friend tbPhone As System.Windows.Forms.TextBox
    Friend lblTelephone As System.Windows.Forms.Label
    Friend Label27 As System.Windows.Forms.Label
    Friend dpExpDlvryDate As System.Windows.Forms.DateTimePicker
    Friend Label25 As System.Windows.Forms.Label
    Friend Label26 As System.Windows.Forms.Label
    Friend LotTextBox As System.Windows.Forms.TextBox
    Friend BatchTextBox As System.Windows.Forms.TextBox
    Friend Label22 As System.Windows.Forms.Label
    Friend tbReference As System.Windows.Forms.TextBox
    Friend tbFax As System.Windows.Forms.TextBox
    Friend tbEmail As System.Windows.Forms.TextBox
    Friend tbOrderNo As System.Windows.Forms.TextBox
    Friend Label24 As System.Windows.Forms.Label
    Friend Label14 As System.Windows.Forms.Label
    Friend Label15 As System.Windows.Forms.Label
    Friend Label17 As System.Windows.Forms.Label
    Friend tbDeliveryInfo As System.Windows.Forms.TextBox
    Friend tbPalletDetail As System.Windows.Forms.TextBox
    Friend EmailLabel As System.Windows.Forms.Label
    Friend dpORderDate As System.Windows.Forms.DateTimePicker
    Friend tbRemark As System.Windows.Forms.TextBox
    Friend Label18 As System.Windows.Forms.Label
    Friend TextBox1 As System.Windows.Forms.TextBox
    Friend TextBox2 As System.Windows.Forms.TextBox
    Friend Label19 As System.Windows.Forms.Label
    Friend NameTextBox As System.Windows.Forms.TextBox
    Friend DeliveryDatePicker As System.Windows.Forms.DateTimePicker
    Friend Label20 As System.Windows.Forms.Label
    Friend Label21 As System.Windows.Forms.Label
    Friend TextBox3 As System.Windows.Forms.TextBox
    Friend Label28 As System.Windows.Forms.Label
    Friend FlagLabel As System.Windows.Forms.Label
    Friend ContactTextBox As System.Windows.Forms.TextBox
    Friend EmailTextBox As System.Windows.Forms.TextBox
    Friend Label29 As System.Windows.Forms.Label
    Friend CreatedTextBox As System.Windows.Forms.TextBox
    Friend UpdatedLabel As System.Windows.Forms.Label
    Friend OwnerLabel As System.Windows.Forms.Label
    Friend TextBox4 As System.Windows.Forms.TextBox
    Friend RegionLabel As System.Windows.Forms.Label
    Friend CityTextBox As System.Windows.Forms.TextBox
    Friend Label6 As System.Windows.Forms.Label
    Friend cbJDE_Suppliers As System.Windows.Forms.ComboBox
    Friend BranchDatePicker As System.Windows.Forms.DateTimePicker
    Friend btnDeleteItem As System.Windows.Forms.Button
    Friend ActionLabel As System.Windows.Forms.Label
    Friend ActionTextBox As System.Windows.Forms.TextBox
    Friend Label7 As System.Windows.Forms.Label
    Friend CodeLabel As System.Windows.Forms.Label
    Friend CodeTextBox As System.Windows.Forms.TextBox
    Friend cbJDE_PONos As System.Windows.Forms.ComboBox
    Friend dpETADate As System.Windows.Forms.DateTimePicker
    Friend btnSaveItem As System.Windows.Forms.Button
    Friend Label8 As System.Windows.Forms.Label
    Friend TextBox5 As System.Windows.Forms.TextBox
    Friend Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared as a TextBox whatever its name suggests, so code using it gets TextBox members, not
    ''' Label members.
    ''' </summary>
    Friend Label10 As System.Windows.Forms.TextBox
    Friend TextBox6 As System.Windows.Forms.TextBox
    Friend gbLineItems As System.Windows.Forms.GroupBox
    Friend OptionsGroupBox As System.Windows.Forms.GroupBox
    Friend dgJDE_Items As DevExpress.XtraGrid.GridControl
    Friend gvJDE_Items As DevExpress.XtraGrid.Views.Grid.GridView
    Friend dgJDE_LineCharges As DevExpress.XtraGrid.GridControl
    Friend gvJDE_LineCharges As DevExpress.XtraGrid.Views.Grid.GridView
    Friend rciJDE_Items As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend cbPOItemAddAll As System.Windows.Forms.CheckBox
    Friend ArchivedCheckBox As System.Windows.Forms.CheckBox
    Friend gc_Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend gc_descr As DevExpress.XtraGrid.Columns.GridColumn
    Friend gc_ratio As DevExpress.XtraGrid.Columns.GridColumn
    Friend gc_percent As DevExpress.XtraGrid.Columns.GridColumn
    Friend ResultStatusColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend gc_Qty As DevExpress.XtraGrid.Columns.GridColumn
    Friend chkI As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend chkC As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend ResultActiveColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend gc_Amount As DevExpress.XtraGrid.Columns.GridColumn
    Friend ResultNoteColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend ResultLookUpRepository As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend chargeDtls As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ricbAdTypes As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend OwnerLookupGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' The tab control, with DetailsTab, POItems, AttachmentsTab and POCharges declared as TabPage
    ''' fields. Nothing here adds the pages to it.
    ''' </summary>
    Friend TabControl1 As System.Windows.Forms.TabControl
    Friend DetailsTab As System.Windows.Forms.TabPage
    Friend POItems As System.Windows.Forms.TabPage
    Friend AttachmentsTab As System.Windows.Forms.TabPage
    Friend lblJDE_Supplier As System.Windows.Forms.Label
    Friend ComboBox1 As System.Windows.Forms.ComboBox
    Friend ChannelLabel As System.Windows.Forms.Label
    Friend ChannelComboBox As System.Windows.Forms.ComboBox
    Friend dtJDE_Upload As System.Windows.Forms.DateTimePicker
    Friend btnFromFile As System.Windows.Forms.Button
    Friend ChannelCaptionLabel As System.Windows.Forms.Label
    Friend TextBox7 As System.Windows.Forms.TextBox
    Friend Label11 As System.Windows.Forms.Label
    Friend Label12 As System.Windows.Forms.Label
    Friend TextBox8 As System.Windows.Forms.TextBox
    Friend ChannelNoteLabel As System.Windows.Forms.Label
    Friend ChannelNoteTextBox As System.Windows.Forms.TextBox
    Friend ChannelStatusLabel As System.Windows.Forms.Label
    Friend Label13 As System.Windows.Forms.Label
    Friend ChannelRegionLabel As System.Windows.Forms.Label
    Friend ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend ChannelRefreshMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend Label16 As System.Windows.Forms.Label
    Friend gcRemark As DevExpress.XtraGrid.Columns.GridColumn
    Friend ChannelButtonRepository As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend lkePoDtlUom As DevExpress.XtraEditors.LookUpEdit
    Friend ChannelSortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend ChannelGroupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend ChannelCodeColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcUoM As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcItemUnitPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcPOChargesFormula As DevExpress.XtraGrid.Columns.GridColumn
    Friend gcChargeRemark As DevExpress.XtraGrid.Columns.GridColumn
    Friend Label1464 As System.Windows.Forms.Label
    Friend ChannelTaxLabel As System.Windows.Forms.Label
    Friend gcSuppItemNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend POCharges As System.Windows.Forms.TabPage
    Friend DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend ComboBox2 As System.Windows.Forms.ComboBox
    Friend FourthLabel As System.Windows.Forms.Label
    Friend FourthCaptionLabel As System.Windows.Forms.Label
    Friend FourthNoteLabel As System.Windows.Forms.Label
    Friend Label30 As System.Windows.Forms.Label
    Friend FourthTextBox As System.Windows.Forms.TextBox
    Friend TextBox9 As System.Windows.Forms.TextBox
    Friend TextBox10 As System.Windows.Forms.TextBox
    Friend Button1 As System.Windows.Forms.Button
    Friend TextBox11 As System.Windows.Forms.TextBox
    Friend Label31 As System.Windows.Forms.Label
    Friend TextBox12 As System.Windows.Forms.TextBox
    Friend Label32 As System.Windows.Forms.Label
    Friend ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend gc_Charge As DevExpress.XtraGrid.Columns.GridColumn
    Friend FourthLookUpRepository As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend SupItemsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend lkeOrigin As DevExpress.XtraEditors.LookUpEdit
    Friend Label33 As System.Windows.Forms.Label
    ' The controls and fields the form's parts use and no part declares.
    Friend AdvanceTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Among the fields from here to the end of the class, the Integer and Double ones without
    ''' initializers start at 0. The String ones start at Nothing.
    ''' </summary>
    Private AlternateCount As Integer
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend BranchCaptionLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The As New initializer creates this DataSet before the constructor body runs. The same holds
    ''' for every other field in this group declared with New.
    ''' </summary>
    Private BranchData As New DataSet
    Friend BranchLookup2 As DevExpress.XtraEditors.LookUpEdit
    Friend CategoryComboBox As System.Windows.Forms.ComboBox
    Private CategoryData As New DataSet
    Friend ChargeTotalTextBox As System.Windows.Forms.TextBox
    Friend ChargeView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ChargesTextBox As System.Windows.Forms.TextBox
    Friend CodeCaptionLabel As System.Windows.Forms.Label
    Private CompanyData As New DataSet
    Friend CompanyLookUp As DevExpress.XtraEditors.LookUpEdit
    Private CustomerData As New DataSet
    Friend DeleteButton As System.Windows.Forms.Button
    Friend DetailGridControl As DevExpress.XtraGrid.GridControl
    Friend DetailGrid As DevExpress.XtraGrid.GridControl
    Friend DetailView As DevExpress.XtraGrid.Views.Grid.GridView
    Private DetailVoucherType As String
    Friend DetailsPanel As System.Windows.Forms.Panel
    Friend DiscountTextBox As System.Windows.Forms.TextBox
    Friend DueDatePicker As System.Windows.Forms.DateTimePicker
    Friend EditButton As System.Windows.Forms.Button
    ''' <summary>
    ''' An Integer field distinct from the Boolean Editing, so the form keeps two separate pieces of
    ''' edit state.
    ''' </summary>
    Private EditMode As Integer
    Private EntryCount As Integer
    Friend EntryDatePicker As System.Windows.Forms.DateTimePicker
    Friend EntryIdTextBox As System.Windows.Forms.TextBox
    Friend EntryNoTextBox As System.Windows.Forms.TextBox
    Friend ExpenseGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ExtraCaptionLabel As System.Windows.Forms.Label
    Private ExtraData As New DataSet
    Friend ExtraTextBox As System.Windows.Forms.TextBox
    Private FieldSettingsData As New DataSet
    Friend FilterComboBox As System.Windows.Forms.ComboBox
    Friend FirstEntryTextBox As System.Windows.Forms.TextBox
    Friend FreightTextBox As System.Windows.Forms.TextBox
    Friend GrandTotalTextBox As System.Windows.Forms.TextBox
    Friend GrossTextBox As System.Windows.Forms.TextBox
    Friend HeaderView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend HistoryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend IdTextBox As System.Windows.Forms.TextBox
    Friend InvoiceNoTextBox As System.Windows.Forms.TextBox
    Friend ItemColumn As DevExpress.XtraGrid.Columns.GridColumn
    Private ListData As New DataSet
    Friend MobileLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend NameCaptionLabel As System.Windows.Forms.Label
    Friend NetTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Starts at 0 because no initializer or constructor step sets it; the same holds for RoundOff,
    ''' TotalExpense and TotalTax.
    ''' </summary>
    Private NetTotal As Double
    ''' <summary>
    ''' A String left Nothing at construction, unlike PONo and the other strings New sets to "".
    ''' </summary>
    Private NextNumber As String
    Friend OrderDatePicker As System.Windows.Forms.DateTimePicker
    Friend OrderNoTextBox As System.Windows.Forms.TextBox
    Friend PartyLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend PaymentTypeLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend PaymentView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend PostCheckBox As System.Windows.Forms.CheckBox
    Friend PrintButton As System.Windows.Forms.Button
    Friend QuantityColumn As DevExpress.XtraGrid.Columns.GridColumn
    Friend RateTextBox As System.Windows.Forms.TextBox
    Private RecordCount As Integer
    Friend RecordIdTextBox As System.Windows.Forms.TextBox
    Friend ReferenceCaptionLabel As System.Windows.Forms.Label
    Friend RemarksTextBox As System.Windows.Forms.TextBox
    Private RoundOff As Double
    Friend RouteLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend SaveButton As System.Windows.Forms.Button
    Friend SecondSumTextBox As System.Windows.Forms.TextBox
    Friend SerialCaptionLabel As System.Windows.Forms.Label
    Friend ShipDateCaptionLabel As System.Windows.Forms.Label
    Friend ShipDatePicker As System.Windows.Forms.DateTimePicker
    Friend SortComboBox As System.Windows.Forms.ComboBox
    Friend SummaryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Private SummaryVoucherType As String
    Friend SupplierLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend TaxBaseTextBox As System.Windows.Forms.TextBox
    Friend TaxGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend TaxTextBox As System.Windows.Forms.TextBox
    Private TotalExpense As Double
    Private TotalTax As Double
    Friend TypeComboBox As System.Windows.Forms.ComboBox
    Private TypeDataSet As New DataSet
    Friend TypeTextBox As System.Windows.Forms.TextBox
    Friend UndoButton As System.Windows.Forms.Button
    Friend UnitComboBox As System.Windows.Forms.ComboBox
    Friend VehicleLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend VehicleNoTextBox As System.Windows.Forms.TextBox
    Friend VoucherIdTextBox As System.Windows.Forms.TextBox
    Friend WeightTextBox As System.Windows.Forms.TextBox
    Private _areaId As Integer
    Private _defaultRowsData As New DataSet
    Private _existingEntryNo As Integer
    Private _itemSearchText As String
    Private _recalculate As Boolean
    Private _supplierSearchText As String
    ''' <summary>
    ''' cmd and db each get a new DataAccess3 from their initializers. They are distinct from each
    ''' other and from sql_Constr.
    ''' </summary>
    Private cmd As New DataAccess3
    Private db As New DataAccess3
    ''' <summary>
    ''' Left Nothing until assigned, as executeSQLQuery is.
    ''' </summary>
    Private strSql As String

    ''' <summary>
    ''' Every field is given its starting value before InitializeComponent, the constructor's last
    ''' call, so controls are created only after all data fields are set.
    ''' </summary>
    Public Sub New()
        ' The ApplyRowChanges and RefreshControlStates delegates are handed over before any field
        ' is set, so they are registered even if a later step throws.
        AddShownHandler(Me, New EventHandler(AddressOf ApplyRowChanges))
        AddLoadHandler(Me, New EventHandler(AddressOf RefreshControlStates))
        ' The first of the CreateDataSet calls; the rest follow one per DataSet field.
        stimulsoft_Report = CreateDataSet()
        sql_Constr = New DataAccess3
        ' The -1 marks the starting id as different from the Integer default of 0.
        POID = -1
        dataExists = False
        PO_Suppliers = CreateDataSet()
        _comboDataSetAlt = CreateDataSet()
        PO_PO_Origin = CreateDataSet()
        PO_Customers = CreateDataSet()
        PO_VAT_Rates = CreateDataSet()
        PO_Items = CreateDataSet()
        PO_Cust_Items = CreateDataSet()
        PO_Item_UoM = CreateDataSet()
        PO_Currency = CreateDataSet()
        PO_All_Line_UoM = CreateDataSet()
        PO_Fleet_Charges = CreateDataSet()
        PO_Pallet_Charges = CreateDataSet()
        PO_Piece_Charges = CreateDataSet()
        JDEDataTables = CreateDataSet()
        JDESuppliersDtls = CreateDataSet()
        ' Both mode flags are set False here, before the strings and totals are reset.
        Editing = False
        Adding = False
        ' Using "" instead of Nothing lets string comparisons and concatenation work on these
        ' fields before any value is loaded.
        PONo = ""
        LineItemNo = ""
        ItemNo = ""
        VatCode = ""
        JDE_ItemUoM = ""
        SelectedUoM = ""
        ' These four Double totals are reset to 0.0 just before InitializeComponent, so the
        ' controls are created with zero totals in place.
        NoOfLine = 0.0
        TotalAmount = 0.0
        TotalCharges = 0.0
        SubTotal = 0.0
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The view: no Designer creates the controls the form declares, so each is created under its
    ''' name and laid out in a scrolling panel.
    ''' </summary>
    Private Sub InitializeComponent()
        CreateDeclaredControls(Me)
        Text = "ReportForm5"
    End Sub

    ''' <summary>
    ''' Tells the debugger to treat this method as non-user code, so stepping through disposal
    ''' passes over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even when DisposeObject throws.
        Try
            ' Only a call with disposing True touches _components. The Nothing check covers a form
            ' whose container was never assigned.
            If disposing AndAlso _components IsNot Nothing Then
                DisposeObject(_components)
            End If
        Finally
            ' Form disposal releases the window handle and disposes the child controls held in its
            ' Controls collection.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
