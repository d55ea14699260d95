' The parts of the typed DataSet that src does not hold: its constructor and table fields, the
' tables it registers, the table classes whose columns src does not hold, the constructors,
' column accessors and row events of the tables it does hold, and the tables that the report
' screens fill by name.
Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Each field from here down holds the table object that InitClass creates and adds to Tables,
    ''' so the set can reach a table directly instead of by name. The field and the collection entry
    ''' are the same object, so rows added through either are seen through the other. The table's
    ''' name comes from each class's constructor, not from the field or the class name, as the notes
    ''' on the fields below trace.
    ''' </summary>
    Private tableCashReceipt As CashReceiptTable
    Private tableProWiseMonthlySales As ProWiseMonthlySalesTable
    Private tableProWiseSales As ProWiseSalesTable
    Private tableInvoiceWiseSales As InvoiceWiseSalesTable
    Private tablePartyProductWiseSales As PartyProductWiseSalesTable
    Private tableMonthWiseSalesSummary As MonthWiseSalesSummaryTable
    Private tableSalesTypeWiseSummary As SalesTypeWiseSummaryTable
    Private tablePartyProductWisePurchase As PartyProductWisePurchaseTable
    Private tableProWisePurchase As ProWisePurchaseTable
    Private tableProWiseMonthlyPurchase As ProWiseMonthlyPurchaseTable
    Private tableLedgerSummary As LedgerSummaryTable
    ''' <summary>
    ''' ViewLrEntryTable registers under View_LREntry. Its relative in tableView_LREntry_Syrodex is
    ''' a PageTable, which registers as View_LREntry_Syrodex, so the two names stay distinct in
    ''' Tables.
    ''' </summary>
    Private tableView_LREntry As ViewLrEntryTable
    Private tableView_FreightAdviceEntry As ViewFreightAdviceEntryTable
    Private tableView_OutwardFreightPayment As ViewOutwardFreightPaymentTable
    ''' <summary>
    ''' RecordTable registers as View_CustInvoiceDetail. Its rows are SalesRow objects, as
    ''' RecordTable.NewRowFromBuilder shows, and this field is the set's typed handle on that table.
    ''' </summary>
    Private tableView_CustInvoiceDetail As RecordTable
    Private tableView_TripExpenses As ViewTripExpensesTable
    Private tableView_TripExpenseTransaction As ViewTripExpenseTransactionTable
    Private tableView_BankTransaction As ViewBankTransactionTable
    ''' <summary>
    ''' ColumnIndexes registers as View_CustInvoiceDetail_Syrodex_oLD. It binds its column fields by
    ''' position rather than by name, so the order of its columns is part of how it works.
    ''' </summary>
    Private tableView_CustInvoiceDetail_Syrodex_oLD As ColumnIndexes
    Private tableView_LedgerAcRpt As ViewLedgerAcRptTable
    Private tableView_BankTransactionRcvd As ViewBankTransactionRcvdTable
    Private tableView_BankTransactionPaid As ViewBankTransactionPaidTable
    Private tableView_TDS_Paid As ViewTdsPaidTable
    Private tableView_TDS_Received As ViewTdsReceivedTable
    Private tableLedgerAccountReport As LedgerAccountReportTable
    Private tableView_Sales As ViewSalesTable
    Private tableBalanceSheet_Summary As BalanceSheetSummaryTable
    Private tableBalanceSheet As BalanceSheetTable
    Private tableView_PurchaseMasterOtherNew As ViewPurchaseMasterOtherNewTable
    Private tableProfitLoss As ProfitLossTable
    Private tableProfitLoss_Summary As ProfitLossSummaryTable
    ''' <summary>
    ''' RecordTable2 registers as View_TransportInvoice_Syrodex and creates its own 59 columns in
    ''' its InitClass. The table named View_TransportInvoice_Syrodex_Report is a different object, a
    ''' ViewTransportInvoiceReportTable held in tableView_TransportInvoice_Syrodex_Report.
    ''' </summary>
    Private tableView_TransportInvoice_Syrodex As RecordTable2
    Private tableView_JVTransaction As ViewJvTransactionTable
    ''' <summary>
    ''' ColumnIndexes2 registers as View_CustInvoiceDetail_Syrodex_Annexure, and its rows are
    ''' SalesRow2 objects.
    ''' </summary>
    Private tableView_CustInvoiceDetail_Syrodex_Annexure As ColumnIndexes2
    Private tableView_BankTransaction4DaybookRpt As ViewBankTransaction4DaybookRptTable
    ''' <summary>
    ''' This class's name does not match its table name: ViewTransportInvoiceReportTable registers
    ''' as View_TransportInvoice_Syrodex_Report.
    ''' </summary>
    Private tableView_TransportInvoice_Syrodex_Report As ViewTransportInvoiceReportTable
    ''' <summary>
    ''' RecordTable3 registers as View_CustInvoiceDetail_Syrodex. Unlike ColumnIndexes, which
    ''' declares a similar column list under the _oLD name, it binds its column fields by looking up
    ''' each column's name.
    ''' </summary>
    Private tableView_CustInvoiceDetail_Syrodex As RecordTable3
    ''' <summary>
    ''' ColumnIndexes3 registers as View_CustInvoiceDetail_Privoto. Its InitClass creates 59 columns
    ''' of its own, typed Double, Integer, String, Byte() and Date.
    ''' </summary>
    Private tableView_CustInvoiceDetail_Privoto As ColumnIndexes3
    ''' <summary>
    ''' ColumnMap registers as View_ChallanEntry. ChallanDataTable, held three fields down,
    ''' registers as View_ChallanEntry_National and looks up the same 138 column names.
    ''' </summary>
    Private tableView_ChallanEntry As ColumnMap
    ''' <summary>
    ''' PageTable registers as View_LREntry_Syrodex. Like every NamedTable class, it gets no columns
    ''' from this file.
    ''' </summary>
    Private tableView_LREntry_Syrodex As PageTable
    ''' <summary>
    ''' LorryReceiptDataTable registers as View_LRPrint. Its rows are LorryReceiptRow objects, which
    ''' keep a typed reference back to it.
    ''' </summary>
    Private tableView_LRPrint As LorryReceiptDataTable
    Private tableView_ChallanEntry_National As ChallanDataTable
    Private tableView_VehicleTransaction As ViewVehicleTransactionTable
    Private tableView_VehicleDetail As ViewVehicleDetailTable
    Private tableView_Reminders As ViewRemindersTable

    ''' <summary>
    ''' Starts as IncludeSchema, so serializing the set carries the schema along with the data.
    ''' InitClass writes the same value again through the property, so after construction the mode
    ''' is IncludeSchema unless a caller changes it later.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Builds the set in a fixed order: base construction, BeginInit to hold back
    ''' end-of-initialization work, InitClass to create and register every table, the schema-change
    ''' handlers, then EndInit. The handlers are attached only after InitClass, so none of the 58
    ''' table additions made there reaches SchemaChanged. From then on, any change to Tables or
    ''' Relations raises CollectionChanged and calls SchemaChanged.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One delegate instance serves both collections. SchemaChanged therefore cannot tell a
        ' table change from a relation change by which handler fired; it sees only the action in
        ' the event arguments.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' Removing a table through Tables, ReportTables or AllTables, which all return this same
        ' collection, arrives through this handler and leads to InitVars.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        ' Relation changes use the same handler, so removing a relation triggers the same InitVars
        ' call as removing a table.
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub

    ''' <summary>
    ''' Overridden so the mode is kept in this class's own field. The getter never reads the base
    ''' class, so the value read back is the last one stored through this setter or the
    ''' IncludeSchema default.
    ''' </summary>
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>The tables, under the other names the report screens use for them.</summary>
    Public ReadOnly Property ReportTables() As Global.System.Data.DataTableCollection
        Get
            ' Returns the set's own Tables collection, not a copy. Adding or removing through this
            ' property changes the set and raises the same CollectionChanged event that
            ' SchemaChanged listens to.
            Return MyBase.Tables
        End Get
    End Property

    Public ReadOnly Property AllTables() As Global.System.Data.DataTableCollection
        Get
            ' Returns the same collection object as ReportTables and Tables, so the three are
            ' interchangeable. A reference taken from any of them stays current as tables are
            ' added or removed.
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Registers 58 tables in a fixed order: 45 typed tables, each kept in its field, then 13 plain
    ''' tables built by NewTable, which have no field and are reached only by name or index.
    ''' Positions follow this order: CashReceipt is at index 0, View_Reminders at 44 and the first
    ''' NewTable table at 45. Adding a table earlier in the list shifts every later index. A name
    ''' already present in the collection makes Add throw, which aborts the set's constructor.
    ''' </summary>
    Private Sub InitClass()
        ' DataSet uses this name for the root element when it writes or reads XML, so changing it
        ' changes that element's name.
        Me.DataSetName = "TypedDataSet"
        ' With constraints enforced, any unique or foreign-key constraint a table carries is
        ' checked as rows change, and a violation throws. Switching it on cannot fail here because
        ' every table is still empty.
        Me.EnforceConstraints = true
        ' Sets the mode through the overriding property, so the value lands in
        ' _schemaSerializationMode, the field the getter reads.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each pair stores the new table in its field and then adds that same object to Tables.
        ' The order of the pairs fixes each table's index.
        Me.tableCashReceipt = New CashReceiptTable()
        MyBase.Tables.Add(Me.tableCashReceipt)
        Me.tableProWiseMonthlySales = New ProWiseMonthlySalesTable()
        MyBase.Tables.Add(Me.tableProWiseMonthlySales)
        Me.tableProWiseSales = New ProWiseSalesTable()
        MyBase.Tables.Add(Me.tableProWiseSales)
        Me.tableInvoiceWiseSales = New InvoiceWiseSalesTable()
        MyBase.Tables.Add(Me.tableInvoiceWiseSales)
        Me.tablePartyProductWiseSales = New PartyProductWiseSalesTable()
        MyBase.Tables.Add(Me.tablePartyProductWiseSales)
        Me.tableMonthWiseSalesSummary = New MonthWiseSalesSummaryTable()
        MyBase.Tables.Add(Me.tableMonthWiseSalesSummary)
        Me.tableSalesTypeWiseSummary = New SalesTypeWiseSummaryTable()
        MyBase.Tables.Add(Me.tableSalesTypeWiseSummary)
        Me.tablePartyProductWisePurchase = New PartyProductWisePurchaseTable()
        MyBase.Tables.Add(Me.tablePartyProductWisePurchase)
        Me.tableProWisePurchase = New ProWisePurchaseTable()
        MyBase.Tables.Add(Me.tableProWisePurchase)
        Me.tableProWiseMonthlyPurchase = New ProWiseMonthlyPurchaseTable()
        MyBase.Tables.Add(Me.tableProWiseMonthlyPurchase)
        Me.tableLedgerSummary = New LedgerSummaryTable()
        MyBase.Tables.Add(Me.tableLedgerSummary)
        Me.tableView_LREntry = New ViewLrEntryTable()
        MyBase.Tables.Add(Me.tableView_LREntry)
        Me.tableView_FreightAdviceEntry = New ViewFreightAdviceEntryTable()
        MyBase.Tables.Add(Me.tableView_FreightAdviceEntry)
        Me.tableView_OutwardFreightPayment = New ViewOutwardFreightPaymentTable()
        MyBase.Tables.Add(Me.tableView_OutwardFreightPayment)
        ' RecordTable's constructor has already named the table View_CustInvoiceDetail and run
        ' InitializeColumns2 between BeginInit and EndInit before it is added here.
        Me.tableView_CustInvoiceDetail = New RecordTable()
        MyBase.Tables.Add(Me.tableView_CustInvoiceDetail)
        Me.tableView_TripExpenses = New ViewTripExpensesTable()
        MyBase.Tables.Add(Me.tableView_TripExpenses)
        Me.tableView_TripExpenseTransaction = New ViewTripExpenseTransactionTable()
        MyBase.Tables.Add(Me.tableView_TripExpenseTransaction)
        Me.tableView_BankTransaction = New ViewBankTransactionTable()
        MyBase.Tables.Add(Me.tableView_BankTransaction)
        ' ColumnIndexes runs InitializeColumns in its constructor, so whatever that creates exists
        ' when the table joins the set. Its InitVars later reads columns by position 0 to 174
        ' whenever it is called.
        Me.tableView_CustInvoiceDetail_Syrodex_oLD = New ColumnIndexes()
        MyBase.Tables.Add(Me.tableView_CustInvoiceDetail_Syrodex_oLD)
        Me.tableView_LedgerAcRpt = New ViewLedgerAcRptTable()
        MyBase.Tables.Add(Me.tableView_LedgerAcRpt)
        Me.tableView_BankTransactionRcvd = New ViewBankTransactionRcvdTable()
        MyBase.Tables.Add(Me.tableView_BankTransactionRcvd)
        Me.tableView_BankTransactionPaid = New ViewBankTransactionPaidTable()
        MyBase.Tables.Add(Me.tableView_BankTransactionPaid)
        Me.tableView_TDS_Paid = New ViewTdsPaidTable()
        MyBase.Tables.Add(Me.tableView_TDS_Paid)
        Me.tableView_TDS_Received = New ViewTdsReceivedTable()
        MyBase.Tables.Add(Me.tableView_TDS_Received)
        Me.tableLedgerAccountReport = New LedgerAccountReportTable()
        MyBase.Tables.Add(Me.tableLedgerAccountReport)
        Me.tableView_Sales = New ViewSalesTable()
        MyBase.Tables.Add(Me.tableView_Sales)
        Me.tableBalanceSheet_Summary = New BalanceSheetSummaryTable()
        MyBase.Tables.Add(Me.tableBalanceSheet_Summary)
        Me.tableBalanceSheet = New BalanceSheetTable()
        MyBase.Tables.Add(Me.tableBalanceSheet)
        Me.tableView_PurchaseMasterOtherNew = New ViewPurchaseMasterOtherNewTable()
        MyBase.Tables.Add(Me.tableView_PurchaseMasterOtherNew)
        Me.tableProfitLoss = New ProfitLossTable()
        MyBase.Tables.Add(Me.tableProfitLoss)
        Me.tableProfitLoss_Summary = New ProfitLossSummaryTable()
        MyBase.Tables.Add(Me.tableProfitLoss_Summary)
        ' RecordTable2's InitClass has already created its 59 columns by the time this Add runs,
        ' so the table enters the set fully shaped.
        Me.tableView_TransportInvoice_Syrodex = New RecordTable2()
        MyBase.Tables.Add(Me.tableView_TransportInvoice_Syrodex)
        Me.tableView_JVTransaction = New ViewJvTransactionTable()
        MyBase.Tables.Add(Me.tableView_JVTransaction)
        Me.tableView_CustInvoiceDetail_Syrodex_Annexure = New ColumnIndexes2()
        MyBase.Tables.Add(Me.tableView_CustInvoiceDetail_Syrodex_Annexure)
        Me.tableView_BankTransaction4DaybookRpt = New ViewBankTransaction4DaybookRptTable()
        MyBase.Tables.Add(Me.tableView_BankTransaction4DaybookRpt)
        Me.tableView_TransportInvoice_Syrodex_Report = New ViewTransportInvoiceReportTable()
        MyBase.Tables.Add(Me.tableView_TransportInvoice_Syrodex_Report)
        Me.tableView_CustInvoiceDetail_Syrodex = New RecordTable3()
        MyBase.Tables.Add(Me.tableView_CustInvoiceDetail_Syrodex)
        ' ColumnIndexes3 likewise arrives with the 59 columns its own InitClass created.
        Me.tableView_CustInvoiceDetail_Privoto = New ColumnIndexes3()
        MyBase.Tables.Add(Me.tableView_CustInvoiceDetail_Privoto)
        Me.tableView_ChallanEntry = New ColumnMap()
        MyBase.Tables.Add(Me.tableView_ChallanEntry)
        ' PageTable creates no columns in its constructor. It joins the set as an empty table
        ' named View_LREntry_Syrodex.
        Me.tableView_LREntry_Syrodex = New PageTable()
        MyBase.Tables.Add(Me.tableView_LREntry_Syrodex)
        Me.tableView_LRPrint = New LorryReceiptDataTable()
        MyBase.Tables.Add(Me.tableView_LRPrint)
        Me.tableView_ChallanEntry_National = New ChallanDataTable()
        MyBase.Tables.Add(Me.tableView_ChallanEntry_National)
        Me.tableView_VehicleTransaction = New ViewVehicleTransactionTable()
        MyBase.Tables.Add(Me.tableView_VehicleTransaction)
        Me.tableView_VehicleDetail = New ViewVehicleDetailTable()
        MyBase.Tables.Add(Me.tableView_VehicleDetail)
        ' This is the last typed table, at index 44. The plain tables built by NewTable start at
        ' 45.
        Me.tableView_Reminders = New ViewRemindersTable()
        MyBase.Tables.Add(Me.tableView_Reminders)
        ' The tables the report screens fill by name: each holds the columns of the data copied into it.
        MyBase.Tables.Add(NewTable("daruiden", "NGAY_N_X", "THANG", "NGAY", "NAME", "TENLOAIHANG", "MA_LOAI_HANG", "PHANLOAI", "Ma_DV", "MABAOBI", "TENGOI", "MA_NCC", "SLDN", "ma_sanpham"))
        ' The table and one of its columns are both named DoanhSo. This is allowed because table
        ' names and column names live in separate collections.
        MyBase.Tables.Add(NewTable("DoanhSo", "MaKH", "TenKH", "Ngay_DoanhSo", "Ngay_ChiPhi", "Ngay_CongNo", "LoaiKhachHang", "MySub", "DoanhSo"))
        ' A two-column table. Like every NewTable table, its columns take Object, so whatever
        ' values a filling screen copies in are stored as given.
        MyBase.Tables.Add(NewTable("database", "proId", "donvi"))
        MyBase.Tables.Add(NewTable("reduceInput", "proNameVi", "rd_current_soluong", "giatri"))
        ' Names must be unique within each call, since a repeated name makes Columns.Add in
        ' NewTable throw and stops the set's constructor. The ten names here are all different.
        MyBase.Tables.Add(NewTable("CreditAmount", "SL", "Date", "Particulars", "Type", "Remarks", "Credit", "Debit", "Discount", "Net"))
        ' CreditProduct and DiscountCreditProduct both begin with PaymentID, Date and No. Each
        ' table owns its own column collection, so the shared names do not clash.
        MyBase.Tables.Add(NewTable("CreditProduct", "PaymentID", "Date", "No", "Particulars", "Type", "Remarks", "Credit", "Balance"))
        ' Credit and Credit1 are different names, so both columns are created. Credit is at index
        ' 4 and Credit1 at index 7.
        MyBase.Tables.Add(NewTable("DiscountCreditProduct", "PaymentID", "Date", "No", "Particulars", "Credit", "Remarks", "Debit", "Credit1"))
        MyBase.Tables.Add(NewTable("DueAmount", "Date", "No", "Particulars", "Type", "Remarks", "Credit"))
        MyBase.Tables.Add(NewTable("DiscountCreditAmount", "Date", "No", "Particulars", "Type", "Remarks", "Debit"))
        ' Seventeen columns in the order given, so id_jual is index 0 and keterangan is 16. Names
        ' such as from and user are plain strings here, and a screen that fills the table by name
        ' must use them exactly.
        MyBase.Tables.Add(NewTable("Jual", "id_jual", "no_ref", "qty", "tgl_jual", "kode_cabang", "id_cus", "nama_surat", "nama_cus", "status_ppn", "piutang", "status_harga", "harga_jual", "sisa_qty", "from", "user", "rute", "keterangan"))
        ' Twenty-one columns. The seventh, at index 6, is veh_no instead of a Col07, so Col08 is
        ' at index 7 and Col21 at index 20.
        MyBase.Tables.Add(NewTable("Calculation", "Col01", "Col02", "Col03", "Col04", "Col05", "Col06", "veh_no", "Col08", "Col09", "Col10", "Col11", "Col12", "Col13", "Col14", "Col15", "Col16", "Col17", "Col18", "Col19", "Col20", "Col21"))
        ' The table really is named DataTable1 in the set, with 14 columns from nopo at index 0 to
        ' uppaid at index 13.
        MyBase.Tables.Add(NewTable("DataTable1", "nopo", "tp", "tgla", "shw", "nmc", "nopl", "tglb", "nomb", "jmli", "bsk", "upjo", "uppa", "upjoid", "uppaid"))
        ' The last table registered, at index 57 with 13 columns. Tables(57) returns it as long as
        ' no table is added or removed before it.
        MyBase.Tables.Add(NewTable("Stage_Bill_Wise_Outstanding_Details", "sno", "Company_Code", "Customer_Code", "Customer_Name", "NO_TRIPS", "Amount", "SGST", "CGST", "IGST_AMOUNT", "Service_Tax_Amount", "Interest", "Bank_Id", "Conunt_No"))
    End Sub

    ''' <summary>
    ''' Called for every change to Tables or Relations once the constructor has attached it. Only
    ''' the Remove action leads anywhere; Add and Refresh are ignored, so adding a table after
    ''' construction triggers nothing here.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Checks only the action, not which item changed, so removing any table or any relation
        ' leads to the same InitVars call.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    ''' <summary>A table the report screens fill by name, with the columns of the data they copy into it.</summary>
    Private Shared Function NewTable(ByVal name As String, ByVal ParamArray columnNames() As String) As Global.System.Data.DataTable
        ' Creates a table that belongs to no DataSet yet. Its name is checked against the set's
        ' other tables only when InitClass adds it.
        Dim table As New Global.System.Data.DataTable(name)
        ' Columns are created in argument order, which fixes their indexes: the first name given
        ' becomes column 0. With no names passed, the ParamArray is empty and the table comes back
        ' with no columns.
        For Each columnName As String In columnNames
            ' Every column takes Object, so values of any type are stored as given. No length
            ' limit, default value or other rule is set beyond the DataColumn defaults.
            table.Columns.Add(columnName, GetType(Object))
        Next
        Return table
    End Function

    ''' <summary>A table of this set whose columns src does not hold: it stands under its name.</summary>
    Public MustInherit Class NamedTable
        Inherits Global.System.Data.DataTable

        ''' <summary>
        ''' Protected, so only subclasses can use it. The name passed becomes TableName, and it must
        ''' differ from every other table's name once the table is added to the set.
        ''' </summary>
        Protected Sub New(ByVal name As String)
            MyBase.New(name)
        End Sub

        ''' <summary>
        ''' Copies only the given table's name, namespace and prefix. No columns, rows or
        ''' constraints come over, so the new object is an empty table with the other table's
        ''' identity.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' Name and namespace go to the base constructor together, so both are fixed before
            ' Prefix is copied on the next line.
            MyBase.New(table.TableName, table.Namespace)
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' A NamedTable holds no column fields, so there is nothing to rebind and the body is
        ''' empty.
        ''' </summary>
        Friend Sub InitVars()
        End Sub
    End Class

    ''' <summary>
    ''' This class and every other NamedTable subclass here, down to ViewRemindersTable, differ only
    ''' in the fixed name their public constructor passes to NamedTable. None adds columns, fields
    ''' or a row type, so each is a plain DataTable under its name.
    ''' </summary>
    Public Class CashReceiptTable
        Inherits NamedTable

        ''' <summary>
        ''' The literal becomes the table's name in Tables. Code elsewhere that looks the table up
        ''' by name must use the same spelling.
        ''' </summary>
        Public Sub New()
            MyBase.New("CashReceipt")
        End Sub

        ''' <summary>
        ''' Builds an empty table of this class with another table's name, namespace and prefix.
        ''' Every NamedTable subclass has this same pass-through constructor.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ProWiseMonthlySalesTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("ProWiseMonthlySales")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ProWiseSalesTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("ProWiseSales")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class InvoiceWiseSalesTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("InvoiceWiseSales")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class PartyProductWiseSalesTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("PartyProductWiseSales")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class MonthWiseSalesSummaryTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("MonthWiseSalesSummary")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class SalesTypeWiseSummaryTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("SalesTypeWiseSummary")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class PartyProductWisePurchaseTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("PartyProductWisePurchase")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ProWisePurchaseTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("ProWisePurchase")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ProWiseMonthlyPurchaseTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("ProWiseMonthlyPurchase")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class LedgerSummaryTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("LedgerSummary")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewLrEntryTable
        Inherits NamedTable

        Public Sub New()
            ' The table name carries the View_ prefix and underscore that the class name leaves
            ' out. Lookups by name must use View_LREntry.
            MyBase.New("View_LREntry")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewFreightAdviceEntryTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_FreightAdviceEntry")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewOutwardFreightPaymentTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_OutwardFreightPayment")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewTripExpensesTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_TripExpenses")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewTripExpenseTransactionTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_TripExpenseTransaction")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewBankTransactionTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_BankTransaction")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewLedgerAcRptTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_LedgerAcRpt")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewBankTransactionRcvdTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_BankTransactionRcvd")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewBankTransactionPaidTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_BankTransactionPaid")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewTdsPaidTable
        Inherits NamedTable

        Public Sub New()
            ' Registers as View_TDS_Paid, with underscores and capitals that differ from the class
            ' name ViewTdsPaidTable.
            MyBase.New("View_TDS_Paid")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewTdsReceivedTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_TDS_Received")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class LedgerAccountReportTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("LedgerAccountReport")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewSalesTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_Sales")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class BalanceSheetSummaryTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("BalanceSheet_Summary")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class BalanceSheetTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("BalanceSheet")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewPurchaseMasterOtherNewTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_PurchaseMasterOtherNew")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ProfitLossTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("ProfitLoss")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ProfitLossSummaryTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("ProfitLoss_Summary")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewJvTransactionTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_JVTransaction")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewBankTransaction4DaybookRptTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_BankTransaction4DaybookRpt")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewTransportInvoiceReportTable
        Inherits NamedTable

        Public Sub New()
            ' Registers as View_TransportInvoice_Syrodex_Report, which the class name
            ' ViewTransportInvoiceReportTable does not spell out.
            MyBase.New("View_TransportInvoice_Syrodex_Report")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class PageTable
        Inherits NamedTable

        Public Sub New()
            ' Registers as View_LREntry_Syrodex. Nothing in the class name PageTable points to
            ' that table name.
            MyBase.New("View_LREntry_Syrodex")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewVehicleTransactionTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_VehicleTransaction")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewVehicleDetailTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_VehicleDetail")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Public Class ViewRemindersTable
        Inherits NamedTable

        Public Sub New()
            MyBase.New("View_Reminders")
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class

    Partial Public Class RecordTable

        ''' <summary>
        ''' Sets the name before BeginInit, so it is in place while InitializeColumns2 runs. EndInit
        ''' then completes initialization of the table.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_CustInvoiceDetail"
            Me.BeginInit
            Me.InitializeColumns2
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies only name, namespace and prefix and does not call InitializeColumns2. A table
        ''' built this way therefore lacks whatever the public constructor sets up.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' DataTable calls this whenever it needs a new row, so every row of this table is a
        ''' SalesRow. SalesRow's constructor in turn casts the row's table back to RecordTable.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalesRow(builder)
        End Function

        ''' <summary>
        ''' Must name the same class that NewRowFromBuilder creates, because DataTable builds typed
        ''' row arrays from this type. A mismatch would give arrays of one row class holding rows of
        ''' another.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalesRow)
        End Function

        ''' <summary>
        ''' From canb to StringValue25Column, each accessor hands out one stored column field. It
        ''' returns a reference, not a lookup by name, so a column renamed later is still returned
        ''' and the accessor itself never fails on a name.
        ''' </summary>
        Friend ReadOnly Property canb() As Global.System.Data.DataColumn
            Get
                Return Me.columnPANNo
            End Get
        End Property

        Friend ReadOnly Property canc() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesInvoiceDate
            End Get
        End Property

        Friend ReadOnly Property cand() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditdays
            End Get
        End Property

        Friend ReadOnly Property cane() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesDueDate
            End Get
        End Property

        Friend ReadOnly Property canf() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaterialAmt
            End Get
        End Property

        ''' <summary>
        ''' cang to canj return the CST_Per, CST_Amt, CST_AddPer and CST_AddAmt fields. capc to capf
        ''' return a separate set of fields whose names end in 1, so the two sets must not be
        ''' swapped.
        ''' </summary>
        Friend ReadOnly Property cang() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Per
            End Get
        End Property

        Friend ReadOnly Property canh() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Amt
            End Get
        End Property

        Friend ReadOnly Property cani() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddPer
            End Get
        End Property

        Friend ReadOnly Property canj() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddAmt
            End Get
        End Property

        ''' <summary>
        ''' cank to cann return VAT_Per, VAT_Amt, VAT_AddPer and VAT_AddAmt. capg, caph,
        ''' DoubleValue01Column and DoubleValue02Column return the fields with the same names plus
        ''' the suffix 1.
        ''' </summary>
        Friend ReadOnly Property cank() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Per
            End Get
        End Property

        Friend ReadOnly Property canl() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Amt
            End Get
        End Property

        Friend ReadOnly Property canm() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddPer
            End Get
        End Property

        Friend ReadOnly Property cann() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddAmt
            End Get
        End Property

        ''' <summary>
        ''' cano to cans return AdjustAmt, FreightAmt, SalesBillAmt, ReceivedAmt and DueAmt, in the
        ''' same order as the fields.
        ''' </summary>
        Friend ReadOnly Property cano() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustAmt
            End Get
        End Property

        Friend ReadOnly Property canp() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreightAmt
            End Get
        End Property

        Friend ReadOnly Property canq() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesBillAmt
            End Get
        End Property

        Friend ReadOnly Property canr() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceivedAmt
            End Get
        End Property

        Friend ReadOnly Property cans() As Global.System.Data.DataColumn
            Get
                Return Me.columnDueAmt
            End Get
        End Property

        ''' <summary>
        ''' cant, canu and canv return Remark1 to Remark3, and canw returns Reference. caoi returns
        ''' the separate field columnRemark, which has no number.
        ''' </summary>
        Friend ReadOnly Property cant() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark1
            End Get
        End Property

        Friend ReadOnly Property canu() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark2
            End Get
        End Property

        Friend ReadOnly Property canv() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark3
            End Get
        End Property

        Friend ReadOnly Property canw() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Friend ReadOnly Property canx() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesDetailId
            End Get
        End Property

        Friend ReadOnly Property cany() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemId
            End Get
        End Property

        Friend ReadOnly Property canz() As Global.System.Data.DataColumn
            Get
                Return Me.columnTItemCode
            End Get
        End Property

        Friend ReadOnly Property caoa() As Global.System.Data.DataColumn
            Get
                Return Me.columnTItemName
            End Get
        End Property

        Friend ReadOnly Property caob() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemType
            End Get
        End Property

        Friend ReadOnly Property caoc() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCategory
            End Get
        End Property

        Friend ReadOnly Property caod() As Global.System.Data.DataColumn
            Get
                Return Me.columnMfgName
            End Get
        End Property

        ''' <summary>
        ''' caoe returns Qty and caov returns the distinct AQty. caof returns UOM and caow returns
        ''' AUOM, so similar names here still mean separate fields.
        ''' </summary>
        Friend ReadOnly Property caoe() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property

        Friend ReadOnly Property caof() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM
            End Get
        End Property

        Friend ReadOnly Property caog() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesRate
            End Get
        End Property

        ''' <summary>
        ''' caoh returns ItemTotal, caos returns a different field named ItemTot, and
        ''' DoubleValue09Column returns ItemAmt: three fields with close names.
        ''' </summary>
        Friend ReadOnly Property caoh() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemTotal
            End Get
        End Property

        Friend ReadOnly Property caoi() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark
            End Get
        End Property

        Friend ReadOnly Property caoj() As Global.System.Data.DataColumn
            Get
                Return Me.columnImgPath
            End Get
        End Property

        Friend ReadOnly Property caok() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemImage
            End Get
        End Property

        Friend ReadOnly Property caol() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDetailId
            End Get
        End Property

        Friend ReadOnly Property caom() As Global.System.Data.DataColumn
            Get
                Return Me.columnUId
            End Get
        End Property

        Friend ReadOnly Property caon() As Global.System.Data.DataColumn
            Get
                Return Me.columnSrNo
            End Get
        End Property

        Friend ReadOnly Property caoo() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustType
            End Get
        End Property

        Friend ReadOnly Property caop() As Global.System.Data.DataColumn
            Get
                Return Me.columnPcs
            End Get
        End Property

        Friend ReadOnly Property caoq() As Global.System.Data.DataColumn
            Get
                Return Me.columnSys_Time
            End Get
        End Property

        Friend ReadOnly Property caor() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrUsr
            End Get
        End Property

        Friend ReadOnly Property caos() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemTot
            End Get
        End Property

        Friend ReadOnly Property caot() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscPer
            End Get
        End Property

        Friend ReadOnly Property caou() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscAmt
            End Get
        End Property

        Friend ReadOnly Property caov() As Global.System.Data.DataColumn
            Get
                Return Me.columnAQty
            End Get
        End Property

        Friend ReadOnly Property caow() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUOM
            End Get
        End Property

        Friend ReadOnly Property caox() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Id
            End Get
        End Property

        Friend ReadOnly Property caoy() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Name
            End Get
        End Property

        Friend ReadOnly Property caoz() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Percent
            End Get
        End Property

        Friend ReadOnly Property capa() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_SurchargePercent
            End Get
        End Property

        Friend ReadOnly Property capb() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATCST
            End Get
        End Property

        Friend ReadOnly Property capc() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Per1
            End Get
        End Property

        Friend ReadOnly Property capd() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Amt1
            End Get
        End Property

        Friend ReadOnly Property cape() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddPer1
            End Get
        End Property

        Friend ReadOnly Property capf() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddAmt1
            End Get
        End Property

        Friend ReadOnly Property capg() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Per1
            End Get
        End Property

        Friend ReadOnly Property caph() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Amt1
            End Get
        End Property

        ''' <summary>
        ''' Accessor names change here from four-letter names to a kind plus a number. The
        ''' DoubleValue, StringValue, IntValue and DateTimeValue series each count separately in
        ''' field order, so StringValue01Column sits between DoubleValue02Column and
        ''' DoubleValue03Column.
        ''' </summary>
        Friend ReadOnly Property DoubleValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddPer1
            End Get
        End Property

        Friend ReadOnly Property DoubleValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddAmt1
            End Get
        End Property

        Friend ReadOnly Property StringValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTNo
            End Get
        End Property

        Friend ReadOnly Property DoubleValue03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLength
            End Get
        End Property

        Friend ReadOnly Property DoubleValue04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property

        Friend ReadOnly Property DoubleValue05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSqMtr
            End Get
        End Property

        Friend ReadOnly Property StringValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHSNCode
            End Get
        End Property

        Friend ReadOnly Property DoubleValue06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxPer
            End Get
        End Property

        Friend ReadOnly Property DoubleValue07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnISalesRate
            End Get
        End Property

        Friend ReadOnly Property StringValue03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcType
            End Get
        End Property

        Friend ReadOnly Property DoubleValue08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSqft
            End Get
        End Property

        Friend ReadOnly Property DoubleValue09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemAmt
            End Get
        End Property

        ''' <summary>
        ''' StringValue04Column to StringValue11Column return L1, L2, W1, W2 and B1 to B4, eight
        ''' fields in that order.
        ''' </summary>
        Friend ReadOnly Property StringValue04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnL1
            End Get
        End Property

        Friend ReadOnly Property StringValue05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnL2
            End Get
        End Property

        Friend ReadOnly Property StringValue06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnW1
            End Get
        End Property

        Friend ReadOnly Property StringValue07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnW2
            End Get
        End Property

        Friend ReadOnly Property StringValue08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1
            End Get
        End Property

        Friend ReadOnly Property StringValue09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2
            End Get
        End Property

        Friend ReadOnly Property StringValue10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB3
            End Get
        End Property

        Friend ReadOnly Property StringValue11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB4
            End Get
        End Property

        ''' <summary>
        ''' DoubleValue10Column to DoubleValue21Column cover three runs of four: B1Rate to B4Rate,
        ''' B1RunningFt to B4RunningFt, then B1Charge to B4Charge. Each run follows the B1 to B4
        ''' order.
        ''' </summary>
        Friend ReadOnly Property DoubleValue10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1Rate
            End Get
        End Property

        Friend ReadOnly Property DoubleValue11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2Rate
            End Get
        End Property

        Friend ReadOnly Property DoubleValue12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB3Rate
            End Get
        End Property

        Friend ReadOnly Property DoubleValue13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB4Rate
            End Get
        End Property

        Friend ReadOnly Property DoubleValue14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1RunningFt
            End Get
        End Property

        Friend ReadOnly Property DoubleValue15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2RunningFt
            End Get
        End Property

        Friend ReadOnly Property DoubleValue16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB3RunningFt
            End Get
        End Property

        Friend ReadOnly Property DoubleValue17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB4RunningFt
            End Get
        End Property

        Friend ReadOnly Property DoubleValue18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1Charge
            End Get
        End Property

        Friend ReadOnly Property DoubleValue19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2Charge
            End Get
        End Property

        Friend ReadOnly Property DoubleValue20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB3Charge
            End Get
        End Property

        Friend ReadOnly Property DoubleValue21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB4Charge
            End Get
        End Property

        ''' <summary>
        ''' Work1, Work1Rate and Work1Total come through StringValue12Column, DoubleValue22Column
        ''' and DoubleValue23Column. The Work2 set mirrors this with StringValue13Column and
        ''' DoubleValue24Column and DoubleValue25Column.
        ''' </summary>
        Friend ReadOnly Property StringValue12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork1
            End Get
        End Property

        Friend ReadOnly Property DoubleValue22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork1Rate
            End Get
        End Property

        Friend ReadOnly Property DoubleValue23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork1Total
            End Get
        End Property

        Friend ReadOnly Property StringValue13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork2
            End Get
        End Property

        Friend ReadOnly Property DoubleValue24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork2Rate
            End Get
        End Property

        Friend ReadOnly Property DoubleValue25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork2Total
            End Get
        End Property

        ''' <summary>
        ''' SOId and SOId1 are separate fields, under IntValue01Column and IntValue03Column, with
        ''' ConsigneeId between them on IntValue02Column.
        ''' </summary>
        Friend ReadOnly Property IntValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOId
            End Get
        End Property

        Friend ReadOnly Property IntValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsigneeId
            End Get
        End Property

        Friend ReadOnly Property IntValue03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOId1
            End Get
        End Property

        Friend ReadOnly Property StringValue14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSONo
            End Get
        End Property

        ''' <summary>
        ''' DateTimeValue01Column to DateTimeValue04Column return SODate, PODate, ChallanDate and
        ''' ReportDate. Each follows the matching number accessor in field order.
        ''' </summary>
        Friend ReadOnly Property DateTimeValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSODate
            End Get
        End Property

        Friend ReadOnly Property IntValue04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOId
            End Get
        End Property

        Friend ReadOnly Property StringValue15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPONo
            End Get
        End Property

        Friend ReadOnly Property DateTimeValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPODate
            End Get
        End Property

        Friend ReadOnly Property IntValue05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnChallanId
            End Get
        End Property

        Friend ReadOnly Property StringValue16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnChallanNo
            End Get
        End Property

        Friend ReadOnly Property DateTimeValue03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnChallanDate
            End Get
        End Property

        Friend ReadOnly Property StringValue17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportNo
            End Get
        End Property

        Friend ReadOnly Property DateTimeValue04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportDate
            End Get
        End Property

        Friend ReadOnly Property StringValue18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorCode
            End Get
        End Property

        Friend ReadOnly Property StringValue19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClient
            End Get
        End Property

        Friend ReadOnly Property StringValue20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGONo
            End Get
        End Property

        Friend ReadOnly Property StringValue21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceReportNo
            End Get
        End Property

        Friend ReadOnly Property StringValue22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnJMSNo
            End Get
        End Property

        Friend ReadOnly Property StringValue23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceSentTo
            End Get
        End Property

        Friend ReadOnly Property StringValue24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkArea
            End Get
        End Property

        Friend ReadOnly Property StringValue25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherNo1
            End Get
        End Property
    End Class

    Partial Public Class ColumnIndexes

        ''' <summary>
        ''' The 175 column fields are declared six to a line, with one left over. InitVars binds
        ''' them in exactly this order to positions 0 to 174, so declaration order and column order
        ''' line up one to one. InitVars is what assigns them here.
        ''' </summary>
        Private columnSalesId, columnSalesNo, columnSalesType, columnInvoiceNo, columnInvoiceNumber, columnSalesAcType As Global.System.Data.DataColumn
        Private columnTIRINo, columnTIRINumber, columnLedgerId, columnLedgerCode, columnLedgerName, columnCustName As Global.System.Data.DataColumn
        Private columnCustAdd, columnAddress1, columnAddress2, columnCity, columnPinCode, columnState As Global.System.Data.DataColumn
        Private columnCountry, columnPhoneNo, columnMobileNo, columnFaxNo, columnEMail, columnPANNo As Global.System.Data.DataColumn
        Private columnSalesInvoiceDate, columnCreditdays, columnSalesDueDate, columnMaterialAmt, columnCST_Per, columnCST_Amt As Global.System.Data.DataColumn
        Private columnCST_AddPer, columnCST_AddAmt, columnVAT_Per, columnVAT_Amt, columnVAT_AddPer, columnVAT_AddAmt As Global.System.Data.DataColumn
        Private columnAdjustAmt, columnFreightAmt, columnSalesBillAmt, columnReceivedAmt, columnDueAmt, columnRemark1 As Global.System.Data.DataColumn
        Private columnRemark2, columnRemark3, columnReference, columnSalesDetailId, columnItemId, columnTItemCode As Global.System.Data.DataColumn
        Private columnTItemName, columnItemType, columnItemCategory, columnMfgName, columnQty, columnUOM As Global.System.Data.DataColumn
        Private columnSalesRate, columnItemTotal, columnRemark, columnImgPath, columnItemImage, columnPurchaseDetailId As Global.System.Data.DataColumn
        Private columnUId, columnSrNo, columnCustType, columnPcs, columnSys_Time, columnCurrUsr As Global.System.Data.DataColumn
        Private columnItemTot, columnDiscPer, columnDiscAmt, columnAQty, columnAUOM, columnTS_Id As Global.System.Data.DataColumn
        Private columnTS_Name, columnTS_Percent, columnTS_SurchargePercent, columnVATCST, columnCST_Per1, columnCST_Amt1 As Global.System.Data.DataColumn
        Private columnCST_AddPer1, columnCST_AddAmt1, columnVAT_Per1, columnVAT_Amt1, columnVAT_AddPer1, columnVAT_AddAmt1 As Global.System.Data.DataColumn
        Private columnGSTNo, columnLength, columnWidth, columnSqMtr, columnHSNCode, columnTaxPer As Global.System.Data.DataColumn
        Private columnISalesRate, columnCalcType, columnSqft, columnItemAmt, columnL1, columnL2 As Global.System.Data.DataColumn
        Private columnW1, columnW2, columnB1, columnB2, columnB3, columnB4 As Global.System.Data.DataColumn
        Private columnB1Rate, columnB2Rate, columnB3Rate, columnB4Rate, columnB1RunningFt, columnB2RunningFt As Global.System.Data.DataColumn
        Private columnB3RunningFt, columnB4RunningFt, columnB1Charge, columnB2Charge, columnB3Charge, columnB4Charge As Global.System.Data.DataColumn
        Private columnWork1, columnWork1Rate, columnWork1Total, columnWork2, columnWork2Rate, columnWork2Total As Global.System.Data.DataColumn
        Private columnSOId, columnConsigneeId, columnSOId1, columnSONo, columnSODate, columnPOId As Global.System.Data.DataColumn
        Private columnPONo, columnPODate, columnChallanId, columnChallanNo, columnChallanDate, columnReportNo As Global.System.Data.DataColumn
        Private columnReportDate, columnVendorCode, columnClient, columnGONo, columnServiceReportNo, columnJMSNo As Global.System.Data.DataColumn
        Private columnInvoiceSentTo, columnWorkArea, columnOtherNo1, columnOtherDate1, columnOtherNo2, columnOtherDate2 As Global.System.Data.DataColumn
        Private columnBillRemark1, columnBillRemark2, columnBillRemark3, columnBillRemark4, columnBillRemark5, columnBillRemark6 As Global.System.Data.DataColumn
        Private columnBillRemark, columnStatus, columnShippingChages, columnCODCharges, columnPFCharges, columnCId As Global.System.Data.DataColumn
        Private columnChId, columnChNo, columnChDate, columnLRId, columnLRNo, columnLRNumber As Global.System.Data.DataColumn
        Private columnLRDate, columnLRDt, columnVehicleId, columnVehicleNo, columnTransporterId, columnTransporter As Global.System.Data.DataColumn
        Private columnOrigin, columnDestination, columnCustRate, columnRETotal, columnExtraChargesTotal, columnTranRate As Global.System.Data.DataColumn
        Private columnTotalAmt As Global.System.Data.DataColumn

        ''' <summary>
        ''' Names the table View_CustInvoiceDetail_Syrodex_oLD and then runs InitializeColumns
        ''' between BeginInit and EndInit. It does not call InitVars itself.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_CustInvoiceDetail_Syrodex_oLD"
            Me.BeginInit
            Me.InitializeColumns
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies the identity of another table but runs neither InitializeColumns nor InitVars.
        ''' The result starts with no columns from this class.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' Builds a column with name, type, expression and MappingType in one call. A non-empty
        ''' expression makes the column computed and read-only, and the MappingType decides how the
        ''' column is written to XML.
        ''' </summary>
        Private Shared Function CreateColumn(ByVal columnName As String, ByVal dataType As Global.System.Type, ByVal expr As String, ByVal type As Global.System.Data.MappingType) As Global.System.Data.DataColumn
            Return New Global.System.Data.DataColumn(columnName, dataType, expr, type)
        End Function

        ''' <summary>
        ''' Adds the column to the given collection. The collection throws if a column with that
        ''' name is already there or if the column already belongs to a table.
        ''' </summary>
        Private Shared Sub AddColumn(ByVal columns As Global.System.Data.DataColumnCollection, ByVal column As Global.System.Data.DataColumn)
            columns.Add(column)
        End Sub

        ''' <summary>
        ''' MaxLength limits text length for the column. A value of -1, the DataColumn default,
        ''' means no limit.
        ''' </summary>
        Private Shared Sub SetMaxLength(ByVal column As Global.System.Data.DataColumn, ByVal length As Integer)
            column.MaxLength = length
        End Sub

        ''' <summary>
        ''' Returns the table's live column collection, so changes made through it change the table.
        ''' </summary>
        Private Shared Function GetColumns(ByVal table As Global.System.Data.DataTable) As Global.System.Data.DataColumnCollection
            Return table.Columns
        End Function

        ''' <summary>
        ''' Turns a runtime type handle back into its Type object by handing it to the framework's
        ''' Type.GetTypeFromHandle.
        ''' </summary>
        Private Shared Function GetTypeFromHandle(ByVal handle As Global.System.RuntimeTypeHandle) As Global.System.Type
            Return Global.System.Type.GetTypeFromHandle(handle)
        End Function

        ''' <summary>
        ''' Binds fields by position, not name. If the table has fewer than 175 columns, the indexer
        ''' throws at the first missing position. If the columns are in another order, fields bind
        ''' to the wrong columns without any error; for example, a column inserted at position 10
        ''' would give columnDiscAmt, at Columns(68), the column meant for columnDiscPer.
        ''' </summary>
        Friend Sub InitVars()
            ' Position 0 binds columnSalesId, and each later line moves up by one, ending with
            ' columnTotalAmt at position 174.
            Me.columnSalesId = MyBase.Columns(0)
            Me.columnSalesNo = MyBase.Columns(1)
            Me.columnSalesType = MyBase.Columns(2)
            Me.columnInvoiceNo = MyBase.Columns(3)
            Me.columnInvoiceNumber = MyBase.Columns(4)
            Me.columnSalesAcType = MyBase.Columns(5)
            Me.columnTIRINo = MyBase.Columns(6)
            Me.columnTIRINumber = MyBase.Columns(7)
            Me.columnLedgerId = MyBase.Columns(8)
            Me.columnLedgerCode = MyBase.Columns(9)
            Me.columnLedgerName = MyBase.Columns(10)
            Me.columnCustName = MyBase.Columns(11)
            Me.columnCustAdd = MyBase.Columns(12)
            Me.columnAddress1 = MyBase.Columns(13)
            Me.columnAddress2 = MyBase.Columns(14)
            Me.columnCity = MyBase.Columns(15)
            Me.columnPinCode = MyBase.Columns(16)
            Me.columnState = MyBase.Columns(17)
            Me.columnCountry = MyBase.Columns(18)
            Me.columnPhoneNo = MyBase.Columns(19)
            Me.columnMobileNo = MyBase.Columns(20)
            Me.columnFaxNo = MyBase.Columns(21)
            Me.columnEMail = MyBase.Columns(22)
            Me.columnPANNo = MyBase.Columns(23)
            Me.columnSalesInvoiceDate = MyBase.Columns(24)
            Me.columnCreditdays = MyBase.Columns(25)
            Me.columnSalesDueDate = MyBase.Columns(26)
            Me.columnMaterialAmt = MyBase.Columns(27)
            Me.columnCST_Per = MyBase.Columns(28)
            Me.columnCST_Amt = MyBase.Columns(29)
            Me.columnCST_AddPer = MyBase.Columns(30)
            Me.columnCST_AddAmt = MyBase.Columns(31)
            Me.columnVAT_Per = MyBase.Columns(32)
            Me.columnVAT_Amt = MyBase.Columns(33)
            Me.columnVAT_AddPer = MyBase.Columns(34)
            Me.columnVAT_AddAmt = MyBase.Columns(35)
            Me.columnAdjustAmt = MyBase.Columns(36)
            Me.columnFreightAmt = MyBase.Columns(37)
            Me.columnSalesBillAmt = MyBase.Columns(38)
            Me.columnReceivedAmt = MyBase.Columns(39)
            Me.columnDueAmt = MyBase.Columns(40)
            Me.columnRemark1 = MyBase.Columns(41)
            Me.columnRemark2 = MyBase.Columns(42)
            Me.columnRemark3 = MyBase.Columns(43)
            Me.columnReference = MyBase.Columns(44)
            ' Position 45 binds columnSalesDetailId. From here the item-level fields follow:
            ' ItemId at 46 through PurchaseDetailId at 59.
            Me.columnSalesDetailId = MyBase.Columns(45)
            Me.columnItemId = MyBase.Columns(46)
            Me.columnTItemCode = MyBase.Columns(47)
            Me.columnTItemName = MyBase.Columns(48)
            Me.columnItemType = MyBase.Columns(49)
            Me.columnItemCategory = MyBase.Columns(50)
            Me.columnMfgName = MyBase.Columns(51)
            Me.columnQty = MyBase.Columns(52)
            Me.columnUOM = MyBase.Columns(53)
            Me.columnSalesRate = MyBase.Columns(54)
            Me.columnItemTotal = MyBase.Columns(55)
            Me.columnRemark = MyBase.Columns(56)
            Me.columnImgPath = MyBase.Columns(57)
            Me.columnItemImage = MyBase.Columns(58)
            Me.columnPurchaseDetailId = MyBase.Columns(59)
            Me.columnUId = MyBase.Columns(60)
            Me.columnSrNo = MyBase.Columns(61)
            Me.columnCustType = MyBase.Columns(62)
            Me.columnPcs = MyBase.Columns(63)
            Me.columnSys_Time = MyBase.Columns(64)
            Me.columnCurrUsr = MyBase.Columns(65)
            Me.columnItemTot = MyBase.Columns(66)
            Me.columnDiscPer = MyBase.Columns(67)
            Me.columnDiscAmt = MyBase.Columns(68)
            Me.columnAQty = MyBase.Columns(69)
            Me.columnAUOM = MyBase.Columns(70)
            Me.columnTS_Id = MyBase.Columns(71)
            Me.columnTS_Name = MyBase.Columns(72)
            Me.columnTS_Percent = MyBase.Columns(73)
            Me.columnTS_SurchargePercent = MyBase.Columns(74)
            Me.columnVATCST = MyBase.Columns(75)
            Me.columnCST_Per1 = MyBase.Columns(76)
            Me.columnCST_Amt1 = MyBase.Columns(77)
            Me.columnCST_AddPer1 = MyBase.Columns(78)
            Me.columnCST_AddAmt1 = MyBase.Columns(79)
            Me.columnVAT_Per1 = MyBase.Columns(80)
            Me.columnVAT_Amt1 = MyBase.Columns(81)
            Me.columnVAT_AddPer1 = MyBase.Columns(82)
            Me.columnVAT_AddAmt1 = MyBase.Columns(83)
            Me.columnGSTNo = MyBase.Columns(84)
            Me.columnLength = MyBase.Columns(85)
            Me.columnWidth = MyBase.Columns(86)
            Me.columnSqMtr = MyBase.Columns(87)
            Me.columnHSNCode = MyBase.Columns(88)
            Me.columnTaxPer = MyBase.Columns(89)
            Me.columnISalesRate = MyBase.Columns(90)
            Me.columnCalcType = MyBase.Columns(91)
            Me.columnSqft = MyBase.Columns(92)
            Me.columnItemAmt = MyBase.Columns(93)
            Me.columnL1 = MyBase.Columns(94)
            Me.columnL2 = MyBase.Columns(95)
            Me.columnW1 = MyBase.Columns(96)
            Me.columnW2 = MyBase.Columns(97)
            Me.columnB1 = MyBase.Columns(98)
            Me.columnB2 = MyBase.Columns(99)
            Me.columnB3 = MyBase.Columns(100)
            Me.columnB4 = MyBase.Columns(101)
            Me.columnB1Rate = MyBase.Columns(102)
            Me.columnB2Rate = MyBase.Columns(103)
            Me.columnB3Rate = MyBase.Columns(104)
            Me.columnB4Rate = MyBase.Columns(105)
            Me.columnB1RunningFt = MyBase.Columns(106)
            Me.columnB2RunningFt = MyBase.Columns(107)
            Me.columnB3RunningFt = MyBase.Columns(108)
            Me.columnB4RunningFt = MyBase.Columns(109)
            Me.columnB1Charge = MyBase.Columns(110)
            Me.columnB2Charge = MyBase.Columns(111)
            Me.columnB3Charge = MyBase.Columns(112)
            Me.columnB4Charge = MyBase.Columns(113)
            Me.columnWork1 = MyBase.Columns(114)
            Me.columnWork1Rate = MyBase.Columns(115)
            Me.columnWork1Total = MyBase.Columns(116)
            Me.columnWork2 = MyBase.Columns(117)
            Me.columnWork2Rate = MyBase.Columns(118)
            Me.columnWork2Total = MyBase.Columns(119)
            ' Positions 120 to 127 bind the SO and PO fields: SOId, ConsigneeId, SOId1, SONo,
            ' SODate, POId, PONo and PODate.
            Me.columnSOId = MyBase.Columns(120)
            Me.columnConsigneeId = MyBase.Columns(121)
            Me.columnSOId1 = MyBase.Columns(122)
            Me.columnSONo = MyBase.Columns(123)
            Me.columnSODate = MyBase.Columns(124)
            Me.columnPOId = MyBase.Columns(125)
            Me.columnPONo = MyBase.Columns(126)
            Me.columnPODate = MyBase.Columns(127)
            Me.columnChallanId = MyBase.Columns(128)
            Me.columnChallanNo = MyBase.Columns(129)
            Me.columnChallanDate = MyBase.Columns(130)
            Me.columnReportNo = MyBase.Columns(131)
            Me.columnReportDate = MyBase.Columns(132)
            Me.columnVendorCode = MyBase.Columns(133)
            Me.columnClient = MyBase.Columns(134)
            Me.columnGONo = MyBase.Columns(135)
            Me.columnServiceReportNo = MyBase.Columns(136)
            Me.columnJMSNo = MyBase.Columns(137)
            Me.columnInvoiceSentTo = MyBase.Columns(138)
            Me.columnWorkArea = MyBase.Columns(139)
            Me.columnOtherNo1 = MyBase.Columns(140)
            Me.columnOtherDate1 = MyBase.Columns(141)
            Me.columnOtherNo2 = MyBase.Columns(142)
            Me.columnOtherDate2 = MyBase.Columns(143)
            Me.columnBillRemark1 = MyBase.Columns(144)
            Me.columnBillRemark2 = MyBase.Columns(145)
            Me.columnBillRemark3 = MyBase.Columns(146)
            Me.columnBillRemark4 = MyBase.Columns(147)
            Me.columnBillRemark5 = MyBase.Columns(148)
            Me.columnBillRemark6 = MyBase.Columns(149)
            Me.columnBillRemark = MyBase.Columns(150)
            Me.columnStatus = MyBase.Columns(151)
            Me.columnShippingChages = MyBase.Columns(152)
            Me.columnCODCharges = MyBase.Columns(153)
            Me.columnPFCharges = MyBase.Columns(154)
            Me.columnCId = MyBase.Columns(155)
            Me.columnChId = MyBase.Columns(156)
            Me.columnChNo = MyBase.Columns(157)
            Me.columnChDate = MyBase.Columns(158)
            Me.columnLRId = MyBase.Columns(159)
            Me.columnLRNo = MyBase.Columns(160)
            Me.columnLRNumber = MyBase.Columns(161)
            Me.columnLRDate = MyBase.Columns(162)
            Me.columnLRDt = MyBase.Columns(163)
            Me.columnVehicleId = MyBase.Columns(164)
            Me.columnVehicleNo = MyBase.Columns(165)
            Me.columnTransporterId = MyBase.Columns(166)
            Me.columnTransporter = MyBase.Columns(167)
            Me.columnOrigin = MyBase.Columns(168)
            Me.columnDestination = MyBase.Columns(169)
            Me.columnCustRate = MyBase.Columns(170)
            Me.columnRETotal = MyBase.Columns(171)
            Me.columnExtraChargesTotal = MyBase.Columns(172)
            Me.columnTranRate = MyBase.Columns(173)
            ' The last index, 174, sets the minimum column count. A table with exactly 174 columns
            ' throws at this line, and one with fewer throws earlier.
            Me.columnTotalAmt = MyBase.Columns(174)
        End Sub

        ''' <summary>
        ''' Every row of this table is a RecordRow, whose constructor casts the table back to
        ''' ColumnIndexes.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RecordRow(builder)
        End Function

        ''' <summary>
        ''' Names RecordRow, matching NewRowFromBuilder, so typed row arrays and created rows share
        ''' one class.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RecordRow)
        End Function

        ''' <summary>
        ''' RealValue01Column returns columnDiscAmt, bound from position 68. The accessors below
        ''' continue through positions 69 to 126 in steps of one, ending with TextValue18Column on
        ''' PONo at 126.
        ''' </summary>
        Friend ReadOnly Property RealValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscAmt
            End Get
        End Property

        Friend ReadOnly Property RealValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAQty
            End Get
        End Property

        Friend ReadOnly Property TextValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUOM
            End Get
        End Property

        ''' <summary>
        ''' CountValue01Column returns columnTS_Id, bound from position 71. TextValue02Column takes
        ''' TS_Name at 72.
        ''' </summary>
        Friend ReadOnly Property CountValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Id
            End Get
        End Property

        Friend ReadOnly Property TextValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Name
            End Get
        End Property

        Friend ReadOnly Property RealValue03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Percent
            End Get
        End Property

        Friend ReadOnly Property RealValue04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_SurchargePercent
            End Get
        End Property

        Friend ReadOnly Property TextValue03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATCST
            End Get
        End Property

        ''' <summary>
        ''' RealValue05Column to RealValue12Column return the eight fields ending in 1, bound from
        ''' positions 76 to 83.
        ''' </summary>
        Friend ReadOnly Property RealValue05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Per1
            End Get
        End Property

        Friend ReadOnly Property RealValue06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Amt1
            End Get
        End Property

        Friend ReadOnly Property RealValue07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddPer1
            End Get
        End Property

        Friend ReadOnly Property RealValue08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddAmt1
            End Get
        End Property

        Friend ReadOnly Property RealValue09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Per1
            End Get
        End Property

        Friend ReadOnly Property RealValue10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Amt1
            End Get
        End Property

        Friend ReadOnly Property RealValue11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddPer1
            End Get
        End Property

        Friend ReadOnly Property RealValue12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddAmt1
            End Get
        End Property

        ''' <summary>
        ''' TextValue04Column returns columnGSTNo from position 84. RealValue13Column to
        ''' RealValue15Column take Length, Width and SqMtr at 85 to 87.
        ''' </summary>
        Friend ReadOnly Property TextValue04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTNo
            End Get
        End Property

        Friend ReadOnly Property RealValue13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLength
            End Get
        End Property

        Friend ReadOnly Property RealValue14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property

        Friend ReadOnly Property RealValue15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSqMtr
            End Get
        End Property

        Friend ReadOnly Property TextValue05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHSNCode
            End Get
        End Property

        Friend ReadOnly Property RealValue16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxPer
            End Get
        End Property

        Friend ReadOnly Property RealValue17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnISalesRate
            End Get
        End Property

        Friend ReadOnly Property TextValue06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcType
            End Get
        End Property

        Friend ReadOnly Property RealValue18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSqft
            End Get
        End Property

        Friend ReadOnly Property RealValue19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemAmt
            End Get
        End Property

        ''' <summary>
        ''' TextValue07Column to TextValue14Column return L1, L2, W1, W2 and B1 to B4 from positions
        ''' 94 to 101.
        ''' </summary>
        Friend ReadOnly Property TextValue07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnL1
            End Get
        End Property

        Friend ReadOnly Property TextValue08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnL2
            End Get
        End Property

        Friend ReadOnly Property TextValue09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnW1
            End Get
        End Property

        Friend ReadOnly Property TextValue10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnW2
            End Get
        End Property

        Friend ReadOnly Property TextValue11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1
            End Get
        End Property

        Friend ReadOnly Property TextValue12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2
            End Get
        End Property

        Friend ReadOnly Property TextValue13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB3
            End Get
        End Property

        Friend ReadOnly Property TextValue14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB4
            End Get
        End Property

        ''' <summary>
        ''' RealValue20Column to RealValue31Column cover positions 102 to 113: the Rate, RunningFt
        ''' and Charge fields for B1 to B4.
        ''' </summary>
        Friend ReadOnly Property RealValue20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1Rate
            End Get
        End Property

        Friend ReadOnly Property RealValue21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2Rate
            End Get
        End Property

        Friend ReadOnly Property RealValue22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB3Rate
            End Get
        End Property

        Friend ReadOnly Property RealValue23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB4Rate
            End Get
        End Property

        Friend ReadOnly Property RealValue24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1RunningFt
            End Get
        End Property

        Friend ReadOnly Property RealValue25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2RunningFt
            End Get
        End Property

        Friend ReadOnly Property RealValue26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB3RunningFt
            End Get
        End Property

        Friend ReadOnly Property RealValue27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB4RunningFt
            End Get
        End Property

        Friend ReadOnly Property RealValue28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1Charge
            End Get
        End Property

        Friend ReadOnly Property RealValue29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB2Charge
            End Get
        End Property

        Friend ReadOnly Property RealValue30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB3Charge
            End Get
        End Property

        Friend ReadOnly Property RealValue31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnB4Charge
            End Get
        End Property

        ''' <summary>
        ''' TextValue15Column returns Work1 from position 114. RealValue32Column and
        ''' RealValue33Column return Work1Rate and Work1Total from 115 and 116.
        ''' </summary>
        Friend ReadOnly Property TextValue15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork1
            End Get
        End Property

        Friend ReadOnly Property RealValue32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork1Rate
            End Get
        End Property

        Friend ReadOnly Property RealValue33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork1Total
            End Get
        End Property

        Friend ReadOnly Property TextValue16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork2
            End Get
        End Property

        Friend ReadOnly Property RealValue34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork2Rate
            End Get
        End Property

        Friend ReadOnly Property RealValue35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork2Total
            End Get
        End Property

        ''' <summary>
        ''' CountValue02Column to CountValue04Column return SOId, ConsigneeId and SOId1 from
        ''' positions 120 to 122.
        ''' </summary>
        Friend ReadOnly Property CountValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOId
            End Get
        End Property

        Friend ReadOnly Property CountValue03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsigneeId
            End Get
        End Property

        Friend ReadOnly Property CountValue04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOId1
            End Get
        End Property

        Friend ReadOnly Property TextValue17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSONo
            End Get
        End Property

        ''' <summary>
        ''' DateValue01Column returns columnSODate from position 124, between SONo at 123 and POId
        ''' at 125.
        ''' </summary>
        Friend ReadOnly Property DateValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSODate
            End Get
        End Property

        Friend ReadOnly Property CountValue05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOId
            End Get
        End Property

        ''' <summary>
        ''' The last accessor here returns columnPONo from position 126. Fields bound after that
        ''' position have no accessor in this class.
        ''' </summary>
        Friend ReadOnly Property TextValue18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPONo
            End Get
        End Property
    End Class

    Partial Public Class ColumnIndexes2

        ''' <summary>
        ''' Names the table View_CustInvoiceDetail_Syrodex_Annexure and runs InitializeColumns2
        ''' between BeginInit and EndInit, without calling InitVars.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_CustInvoiceDetail_Syrodex_Annexure"
            Me.BeginInit
            Me.InitializeColumns2
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies only name, namespace and prefix and skips InitializeColumns2.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' Every row of this table is a SalesRow2, whose constructor casts the table back to
        ''' ColumnIndexes2.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalesRow2(builder)
        End Function

        ''' <summary>
        ''' Matches NewRowFromBuilder by naming SalesRow2, so typed arrays and rows agree.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalesRow2)
        End Function

        ''' <summary>
        ''' Double01Column to Text21Column each return one stored field. Numbering restarts for each
        ''' kind (Double, Text, Int, Binary, Date) and follows field order, so Int01Column comes
        ''' after Text04Column.
        ''' </summary>
        Friend ReadOnly Property Double01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustAmt
            End Get
        End Property

        Friend ReadOnly Property Double02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreightAmt
            End Get
        End Property

        Friend ReadOnly Property Double03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesBillAmt
            End Get
        End Property

        Friend ReadOnly Property Double04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceivedAmt
            End Get
        End Property

        Friend ReadOnly Property Double05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDueAmt
            End Get
        End Property

        ''' <summary>
        ''' Text01Column to Text03Column are Remark1 to Remark3 and Text04Column is Reference.
        ''' Text11Column returns the separate Remark field.
        ''' </summary>
        Friend ReadOnly Property Text01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark1
            End Get
        End Property

        Friend ReadOnly Property Text02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark2
            End Get
        End Property

        Friend ReadOnly Property Text03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark3
            End Get
        End Property

        Friend ReadOnly Property Text04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        ''' <summary>
        ''' Int01Column and Int02Column return SalesDetailId and ItemId. Int03Column to Int05Column
        ''' later return PurchaseDetailId, UId and SrNo.
        ''' </summary>
        Friend ReadOnly Property Int01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesDetailId
            End Get
        End Property

        Friend ReadOnly Property Int02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemId
            End Get
        End Property

        Friend ReadOnly Property Text05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTItemCode
            End Get
        End Property

        Friend ReadOnly Property Text06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTItemName
            End Get
        End Property

        Friend ReadOnly Property Text07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemType
            End Get
        End Property

        Friend ReadOnly Property Text08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCategory
            End Get
        End Property

        Friend ReadOnly Property Text09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMfgName
            End Get
        End Property

        Friend ReadOnly Property Double06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property

        Friend ReadOnly Property Text10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM
            End Get
        End Property

        Friend ReadOnly Property Double07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesRate
            End Get
        End Property

        Friend ReadOnly Property Double08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemTotal
            End Get
        End Property

        Friend ReadOnly Property Text11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark
            End Get
        End Property

        Friend ReadOnly Property Text12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnImgPath
            End Get
        End Property

        ''' <summary>
        ''' Binary01Column returns ItemImage. Text12Column, just before it, returns ImgPath, which
        ''' is a separate field.
        ''' </summary>
        Friend ReadOnly Property Binary01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemImage
            End Get
        End Property

        Friend ReadOnly Property Int03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDetailId
            End Get
        End Property

        Friend ReadOnly Property Int04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUId
            End Get
        End Property

        Friend ReadOnly Property Int05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSrNo
            End Get
        End Property

        Friend ReadOnly Property Text13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustType
            End Get
        End Property

        Friend ReadOnly Property Double09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPcs
            End Get
        End Property

        ''' <summary>
        ''' Date01Column returns Sys_Time, the only Date accessor in this class.
        ''' </summary>
        Friend ReadOnly Property Date01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSys_Time
            End Get
        End Property

        Friend ReadOnly Property Text14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrUsr
            End Get
        End Property

        Friend ReadOnly Property Double10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemTot
            End Get
        End Property

        Friend ReadOnly Property Double11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscPer
            End Get
        End Property

        Friend ReadOnly Property Double12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscAmt
            End Get
        End Property

        Friend ReadOnly Property Double13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAQty
            End Get
        End Property

        Friend ReadOnly Property Text15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUOM
            End Get
        End Property

        Friend ReadOnly Property Int06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Id
            End Get
        End Property

        Friend ReadOnly Property Text16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Name
            End Get
        End Property

        Friend ReadOnly Property Double14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Percent
            End Get
        End Property

        Friend ReadOnly Property Double15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_SurchargePercent
            End Get
        End Property

        Friend ReadOnly Property Text17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATCST
            End Get
        End Property

        ''' <summary>
        ''' Double16Column to Double23Column return the eight fields whose names end in 1, after
        ''' Text17Column on VATCST.
        ''' </summary>
        Friend ReadOnly Property Double16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Per1
            End Get
        End Property

        Friend ReadOnly Property Double17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Amt1
            End Get
        End Property

        Friend ReadOnly Property Double18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddPer1
            End Get
        End Property

        Friend ReadOnly Property Double19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddAmt1
            End Get
        End Property

        Friend ReadOnly Property Double20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Per1
            End Get
        End Property

        Friend ReadOnly Property Double21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Amt1
            End Get
        End Property

        Friend ReadOnly Property Double22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddPer1
            End Get
        End Property

        Friend ReadOnly Property Double23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddAmt1
            End Get
        End Property

        Friend ReadOnly Property Text18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTNo
            End Get
        End Property

        Friend ReadOnly Property Double24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLength
            End Get
        End Property

        Friend ReadOnly Property Double25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property

        Friend ReadOnly Property Double26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSqMtr
            End Get
        End Property

        Friend ReadOnly Property Text19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHSNCode
            End Get
        End Property

        Friend ReadOnly Property Double27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxPer
            End Get
        End Property

        Friend ReadOnly Property Double28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnISalesRate
            End Get
        End Property

        Friend ReadOnly Property Text20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcType
            End Get
        End Property

        Friend ReadOnly Property Double29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSqft
            End Get
        End Property

        Friend ReadOnly Property Double30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemAmt
            End Get
        End Property

        ''' <summary>
        ''' Text21Column on L1 is the last accessor here. The fields after L1 have no accessor in
        ''' this class.
        ''' </summary>
        Friend ReadOnly Property Text21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnL1
            End Get
        End Property
    End Class

    Partial Public Class RecordTable3

        ''' <summary>
        ''' These 178 fields are bound by name. Compared with ColumnIndexes, they add ReceivedAmt1,
        ''' DueAmt1, ReceiveDate, ContainerNo and SealNo, lack ExtraChargesTotal and TotalAmt, and
        ''' place TranRate before RETotal.
        ''' </summary>
        Private columnSalesId, columnSalesNo, columnSalesType, columnInvoiceNo, columnInvoiceNumber, columnSalesAcType As Global.System.Data.DataColumn
        Private columnTIRINo, columnTIRINumber, columnLedgerId, columnLedgerCode, columnLedgerName, columnCustName As Global.System.Data.DataColumn
        Private columnCustAdd, columnAddress1, columnAddress2, columnCity, columnPinCode, columnState As Global.System.Data.DataColumn
        Private columnCountry, columnPhoneNo, columnMobileNo, columnFaxNo, columnEMail, columnPANNo As Global.System.Data.DataColumn
        Private columnSalesInvoiceDate, columnCreditdays, columnSalesDueDate, columnMaterialAmt, columnCST_Per, columnCST_Amt As Global.System.Data.DataColumn
        Private columnCST_AddPer, columnCST_AddAmt, columnVAT_Per, columnVAT_Amt, columnVAT_AddPer, columnVAT_AddAmt As Global.System.Data.DataColumn
        Private columnAdjustAmt, columnFreightAmt, columnSalesBillAmt, columnReceivedAmt, columnDueAmt, columnRemark1 As Global.System.Data.DataColumn
        Private columnRemark2, columnRemark3, columnReference, columnSalesDetailId, columnItemId, columnTItemCode As Global.System.Data.DataColumn
        Private columnTItemName, columnItemType, columnItemCategory, columnMfgName, columnQty, columnUOM As Global.System.Data.DataColumn
        Private columnSalesRate, columnItemTotal, columnRemark, columnImgPath, columnItemImage, columnPurchaseDetailId As Global.System.Data.DataColumn
        Private columnUId, columnSrNo, columnCustType, columnPcs, columnSys_Time, columnCurrUsr As Global.System.Data.DataColumn
        Private columnItemTot, columnDiscPer, columnDiscAmt, columnAQty, columnAUOM, columnTS_Id As Global.System.Data.DataColumn
        Private columnTS_Name, columnTS_Percent, columnTS_SurchargePercent, columnVATCST, columnCST_Per1, columnCST_Amt1 As Global.System.Data.DataColumn
        Private columnCST_AddPer1, columnCST_AddAmt1, columnVAT_Per1, columnVAT_Amt1, columnVAT_AddPer1, columnVAT_AddAmt1 As Global.System.Data.DataColumn
        Private columnGSTNo, columnLength, columnWidth, columnSqMtr, columnHSNCode, columnTaxPer As Global.System.Data.DataColumn
        Private columnISalesRate, columnCalcType, columnSqft, columnItemAmt, columnL1, columnL2 As Global.System.Data.DataColumn
        Private columnW1, columnW2, columnB1, columnB2, columnB3, columnB4 As Global.System.Data.DataColumn
        Private columnB1Rate, columnB2Rate, columnB3Rate, columnB4Rate, columnB1RunningFt, columnB2RunningFt As Global.System.Data.DataColumn
        Private columnB3RunningFt, columnB4RunningFt, columnB1Charge, columnB2Charge, columnB3Charge, columnB4Charge As Global.System.Data.DataColumn
        Private columnWork1, columnWork1Rate, columnWork1Total, columnWork2, columnWork2Rate, columnWork2Total As Global.System.Data.DataColumn
        Private columnSOId, columnConsigneeId, columnSOId1, columnSONo, columnSODate, columnPOId As Global.System.Data.DataColumn
        Private columnPONo, columnPODate, columnChallanId, columnChallanNo, columnChallanDate, columnReportNo As Global.System.Data.DataColumn
        Private columnReportDate, columnVendorCode, columnClient, columnGONo, columnServiceReportNo, columnJMSNo As Global.System.Data.DataColumn
        Private columnInvoiceSentTo, columnWorkArea, columnOtherNo1, columnOtherDate1, columnOtherNo2, columnOtherDate2 As Global.System.Data.DataColumn
        Private columnBillRemark1, columnBillRemark2, columnBillRemark3, columnBillRemark4, columnBillRemark5, columnBillRemark6 As Global.System.Data.DataColumn
        Private columnBillRemark, columnStatus, columnShippingChages, columnCODCharges, columnPFCharges, columnCId As Global.System.Data.DataColumn
        Private columnChId, columnChNo, columnChDate, columnLRId, columnLRNo, columnLRNumber As Global.System.Data.DataColumn
        Private columnLRDate, columnLRDt, columnVehicleId, columnVehicleNo, columnTransporterId, columnTransporter As Global.System.Data.DataColumn
        Private columnOrigin, columnDestination, columnCustRate, columnTranRate, columnReceivedAmt1, columnDueAmt1 As Global.System.Data.DataColumn
        Private columnRETotal, columnReceiveDate, columnContainerNo, columnSealNo As Global.System.Data.DataColumn

        ''' <summary>
        ''' Names the table View_CustInvoiceDetail_Syrodex and runs InitializeColumns between
        ''' BeginInit and EndInit, without calling InitVars.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_CustInvoiceDetail_Syrodex"
            Me.BeginInit
            Me.InitializeColumns
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies only identity and does not run InitializeColumns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' Binds each field by looking up its column name. A name with no column yields Nothing
        ''' rather than an exception, so a missing column shows up only when a caller uses that
        ''' field. Column order does not matter. The binding is a snapshot: columns added, removed
        ''' or replaced later are not reflected until InitVars runs again.
        ''' </summary>
        Friend Sub InitVars()
            ' Each of the 178 lookups stands alone, so one missing name leaves only its own field
            ' Nothing and the rest still bind.
            Me.columnSalesId = MyBase.Columns("SalesId")
            Me.columnSalesNo = MyBase.Columns("SalesNo")
            Me.columnSalesType = MyBase.Columns("SalesType")
            Me.columnInvoiceNo = MyBase.Columns("InvoiceNo")
            Me.columnInvoiceNumber = MyBase.Columns("InvoiceNumber")
            Me.columnSalesAcType = MyBase.Columns("SalesAcType")
            Me.columnTIRINo = MyBase.Columns("TIRINo")
            Me.columnTIRINumber = MyBase.Columns("TIRINumber")
            Me.columnLedgerId = MyBase.Columns("LedgerId")
            Me.columnLedgerCode = MyBase.Columns("LedgerCode")
            Me.columnLedgerName = MyBase.Columns("LedgerName")
            Me.columnCustName = MyBase.Columns("CustName")
            Me.columnCustAdd = MyBase.Columns("CustAdd")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnPinCode = MyBase.Columns("PinCode")
            Me.columnState = MyBase.Columns("State")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnPhoneNo = MyBase.Columns("PhoneNo")
            Me.columnMobileNo = MyBase.Columns("MobileNo")
            Me.columnFaxNo = MyBase.Columns("FaxNo")
            Me.columnEMail = MyBase.Columns("EMail")
            Me.columnPANNo = MyBase.Columns("PANNo")
            Me.columnSalesInvoiceDate = MyBase.Columns("SalesInvoiceDate")
            Me.columnCreditdays = MyBase.Columns("Creditdays")
            Me.columnSalesDueDate = MyBase.Columns("SalesDueDate")
            Me.columnMaterialAmt = MyBase.Columns("MaterialAmt")
            Me.columnCST_Per = MyBase.Columns("CST_Per")
            Me.columnCST_Amt = MyBase.Columns("CST_Amt")
            Me.columnCST_AddPer = MyBase.Columns("CST_AddPer")
            Me.columnCST_AddAmt = MyBase.Columns("CST_AddAmt")
            Me.columnVAT_Per = MyBase.Columns("VAT_Per")
            Me.columnVAT_Amt = MyBase.Columns("VAT_Amt")
            Me.columnVAT_AddPer = MyBase.Columns("VAT_AddPer")
            Me.columnVAT_AddAmt = MyBase.Columns("VAT_AddAmt")
            Me.columnAdjustAmt = MyBase.Columns("AdjustAmt")
            Me.columnFreightAmt = MyBase.Columns("FreightAmt")
            Me.columnSalesBillAmt = MyBase.Columns("SalesBillAmt")
            Me.columnReceivedAmt = MyBase.Columns("ReceivedAmt")
            Me.columnDueAmt = MyBase.Columns("DueAmt")
            Me.columnRemark1 = MyBase.Columns("Remark1")
            Me.columnRemark2 = MyBase.Columns("Remark2")
            Me.columnRemark3 = MyBase.Columns("Remark3")
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnSalesDetailId = MyBase.Columns("SalesDetailId")
            Me.columnItemId = MyBase.Columns("ItemId")
            Me.columnTItemCode = MyBase.Columns("TItemCode")
            Me.columnTItemName = MyBase.Columns("TItemName")
            Me.columnItemType = MyBase.Columns("ItemType")
            Me.columnItemCategory = MyBase.Columns("ItemCategory")
            Me.columnMfgName = MyBase.Columns("MfgName")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnUOM = MyBase.Columns("UOM")
            Me.columnSalesRate = MyBase.Columns("SalesRate")
            Me.columnItemTotal = MyBase.Columns("ItemTotal")
            Me.columnRemark = MyBase.Columns("Remark")
            Me.columnImgPath = MyBase.Columns("ImgPath")
            Me.columnItemImage = MyBase.Columns("ItemImage")
            Me.columnPurchaseDetailId = MyBase.Columns("PurchaseDetailId")
            Me.columnUId = MyBase.Columns("UId")
            Me.columnSrNo = MyBase.Columns("SrNo")
            Me.columnCustType = MyBase.Columns("CustType")
            Me.columnPcs = MyBase.Columns("Pcs")
            Me.columnSys_Time = MyBase.Columns("Sys_Time")
            Me.columnCurrUsr = MyBase.Columns("CurrUsr")
            Me.columnItemTot = MyBase.Columns("ItemTot")
            Me.columnDiscPer = MyBase.Columns("DiscPer")
            Me.columnDiscAmt = MyBase.Columns("DiscAmt")
            Me.columnAQty = MyBase.Columns("AQty")
            Me.columnAUOM = MyBase.Columns("AUOM")
            Me.columnTS_Id = MyBase.Columns("TS_Id")
            Me.columnTS_Name = MyBase.Columns("TS_Name")
            Me.columnTS_Percent = MyBase.Columns("TS_Percent")
            Me.columnTS_SurchargePercent = MyBase.Columns("TS_SurchargePercent")
            Me.columnVATCST = MyBase.Columns("VATCST")
            Me.columnCST_Per1 = MyBase.Columns("CST_Per1")
            Me.columnCST_Amt1 = MyBase.Columns("CST_Amt1")
            Me.columnCST_AddPer1 = MyBase.Columns("CST_AddPer1")
            Me.columnCST_AddAmt1 = MyBase.Columns("CST_AddAmt1")
            Me.columnVAT_Per1 = MyBase.Columns("VAT_Per1")
            Me.columnVAT_Amt1 = MyBase.Columns("VAT_Amt1")
            Me.columnVAT_AddPer1 = MyBase.Columns("VAT_AddPer1")
            Me.columnVAT_AddAmt1 = MyBase.Columns("VAT_AddAmt1")
            Me.columnGSTNo = MyBase.Columns("GSTNo")
            Me.columnLength = MyBase.Columns("Length")
            Me.columnWidth = MyBase.Columns("Width")
            Me.columnSqMtr = MyBase.Columns("SqMtr")
            Me.columnHSNCode = MyBase.Columns("HSNCode")
            Me.columnTaxPer = MyBase.Columns("TaxPer")
            Me.columnISalesRate = MyBase.Columns("ISalesRate")
            Me.columnCalcType = MyBase.Columns("CalcType")
            Me.columnSqft = MyBase.Columns("Sqft")
            Me.columnItemAmt = MyBase.Columns("ItemAmt")
            Me.columnL1 = MyBase.Columns("L1")
            Me.columnL2 = MyBase.Columns("L2")
            Me.columnW1 = MyBase.Columns("W1")
            Me.columnW2 = MyBase.Columns("W2")
            Me.columnB1 = MyBase.Columns("B1")
            Me.columnB2 = MyBase.Columns("B2")
            Me.columnB3 = MyBase.Columns("B3")
            Me.columnB4 = MyBase.Columns("B4")
            Me.columnB1Rate = MyBase.Columns("B1Rate")
            Me.columnB2Rate = MyBase.Columns("B2Rate")
            Me.columnB3Rate = MyBase.Columns("B3Rate")
            Me.columnB4Rate = MyBase.Columns("B4Rate")
            Me.columnB1RunningFt = MyBase.Columns("B1RunningFt")
            Me.columnB2RunningFt = MyBase.Columns("B2RunningFt")
            Me.columnB3RunningFt = MyBase.Columns("B3RunningFt")
            Me.columnB4RunningFt = MyBase.Columns("B4RunningFt")
            Me.columnB1Charge = MyBase.Columns("B1Charge")
            Me.columnB2Charge = MyBase.Columns("B2Charge")
            Me.columnB3Charge = MyBase.Columns("B3Charge")
            Me.columnB4Charge = MyBase.Columns("B4Charge")
            Me.columnWork1 = MyBase.Columns("Work1")
            Me.columnWork1Rate = MyBase.Columns("Work1Rate")
            Me.columnWork1Total = MyBase.Columns("Work1Total")
            Me.columnWork2 = MyBase.Columns("Work2")
            Me.columnWork2Rate = MyBase.Columns("Work2Rate")
            Me.columnWork2Total = MyBase.Columns("Work2Total")
            Me.columnSOId = MyBase.Columns("SOId")
            Me.columnConsigneeId = MyBase.Columns("ConsigneeId")
            Me.columnSOId1 = MyBase.Columns("SOId1")
            Me.columnSONo = MyBase.Columns("SONo")
            Me.columnSODate = MyBase.Columns("SODate")
            Me.columnPOId = MyBase.Columns("POId")
            Me.columnPONo = MyBase.Columns("PONo")
            Me.columnPODate = MyBase.Columns("PODate")
            Me.columnChallanId = MyBase.Columns("ChallanId")
            Me.columnChallanNo = MyBase.Columns("ChallanNo")
            Me.columnChallanDate = MyBase.Columns("ChallanDate")
            Me.columnReportNo = MyBase.Columns("ReportNo")
            Me.columnReportDate = MyBase.Columns("ReportDate")
            Me.columnVendorCode = MyBase.Columns("VendorCode")
            Me.columnClient = MyBase.Columns("Client")
            Me.columnGONo = MyBase.Columns("GONo")
            Me.columnServiceReportNo = MyBase.Columns("ServiceReportNo")
            Me.columnJMSNo = MyBase.Columns("JMSNo")
            Me.columnInvoiceSentTo = MyBase.Columns("InvoiceSentTo")
            Me.columnWorkArea = MyBase.Columns("WorkArea")
            Me.columnOtherNo1 = MyBase.Columns("OtherNo1")
            Me.columnOtherDate1 = MyBase.Columns("OtherDate1")
            Me.columnOtherNo2 = MyBase.Columns("OtherNo2")
            Me.columnOtherDate2 = MyBase.Columns("OtherDate2")
            Me.columnBillRemark1 = MyBase.Columns("BillRemark1")
            Me.columnBillRemark2 = MyBase.Columns("BillRemark2")
            Me.columnBillRemark3 = MyBase.Columns("BillRemark3")
            Me.columnBillRemark4 = MyBase.Columns("BillRemark4")
            Me.columnBillRemark5 = MyBase.Columns("BillRemark5")
            Me.columnBillRemark6 = MyBase.Columns("BillRemark6")
            Me.columnBillRemark = MyBase.Columns("BillRemark")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnShippingChages = MyBase.Columns("ShippingChages")
            Me.columnCODCharges = MyBase.Columns("CODCharges")
            Me.columnPFCharges = MyBase.Columns("PFCharges")
            Me.columnCId = MyBase.Columns("CId")
            Me.columnChId = MyBase.Columns("ChId")
            Me.columnChNo = MyBase.Columns("ChNo")
            Me.columnChDate = MyBase.Columns("ChDate")
            Me.columnLRId = MyBase.Columns("LRId")
            Me.columnLRNo = MyBase.Columns("LRNo")
            Me.columnLRNumber = MyBase.Columns("LRNumber")
            Me.columnLRDate = MyBase.Columns("LRDate")
            Me.columnLRDt = MyBase.Columns("LRDt")
            Me.columnVehicleId = MyBase.Columns("VehicleId")
            Me.columnVehicleNo = MyBase.Columns("VehicleNo")
            Me.columnTransporterId = MyBase.Columns("TransporterId")
            Me.columnTransporter = MyBase.Columns("Transporter")
            Me.columnOrigin = MyBase.Columns("Origin")
            Me.columnDestination = MyBase.Columns("Destination")
            Me.columnCustRate = MyBase.Columns("CustRate")
            ' TranRate is bound here even though it is declared among the later fields. Binding by
            ' name makes declaration order irrelevant.
            Me.columnTranRate = MyBase.Columns("TranRate")
            Me.columnReceivedAmt1 = MyBase.Columns("ReceivedAmt1")
            Me.columnDueAmt1 = MyBase.Columns("DueAmt1")
            Me.columnRETotal = MyBase.Columns("RETotal")
            Me.columnReceiveDate = MyBase.Columns("ReceiveDate")
            Me.columnContainerNo = MyBase.Columns("ContainerNo")
            ' The last lookup, SealNo, is one of the five fields that ColumnIndexes does not
            ' declare.
            Me.columnSealNo = MyBase.Columns("SealNo")
        End Sub

        ''' <summary>
        ''' Every row of this table is a SalesInvoiceRow, whose constructor casts the table back to
        ''' RecordTable3.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalesInvoiceRow(builder)
        End Function

        ''' <summary>
        ''' Names SalesInvoiceRow, matching NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalesInvoiceRow)
        End Function

        ''' <summary>
        ''' The 60 accessors from ccor to ccqy return fields that InitVars filled by name. They run
        ''' in declaration order from DueAmt to B2. Any of them returns Nothing if its column was
        ''' absent when InitVars ran.
        ''' </summary>
        Friend ReadOnly Property ccor() As Global.System.Data.DataColumn
            Get
                Return Me.columnDueAmt
            End Get
        End Property

        Friend ReadOnly Property ccos() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark1
            End Get
        End Property

        Friend ReadOnly Property ccot() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark2
            End Get
        End Property

        Friend ReadOnly Property ccou() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark3
            End Get
        End Property

        Friend ReadOnly Property ccov() As Global.System.Data.DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        Friend ReadOnly Property ccow() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesDetailId
            End Get
        End Property

        Friend ReadOnly Property ccox() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemId
            End Get
        End Property

        Friend ReadOnly Property ccoy() As Global.System.Data.DataColumn
            Get
                Return Me.columnTItemCode
            End Get
        End Property

        Friend ReadOnly Property ccoz() As Global.System.Data.DataColumn
            Get
                Return Me.columnTItemName
            End Get
        End Property

        Friend ReadOnly Property ccpa() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemType
            End Get
        End Property

        Friend ReadOnly Property ccpb() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemCategory
            End Get
        End Property

        Friend ReadOnly Property ccpc() As Global.System.Data.DataColumn
            Get
                Return Me.columnMfgName
            End Get
        End Property

        Friend ReadOnly Property ccpd() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property

        Friend ReadOnly Property ccpe() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM
            End Get
        End Property

        Friend ReadOnly Property ccpf() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesRate
            End Get
        End Property

        Friend ReadOnly Property ccpg() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemTotal
            End Get
        End Property

        ''' <summary>
        ''' ccph returns the Remark field, which is distinct from Remark1 on ccos.
        ''' </summary>
        Friend ReadOnly Property ccph() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark
            End Get
        End Property

        Friend ReadOnly Property ccpi() As Global.System.Data.DataColumn
            Get
                Return Me.columnImgPath
            End Get
        End Property

        ''' <summary>
        ''' ccpj returns ItemImage and ccpi returns ImgPath, two separate fields.
        ''' </summary>
        Friend ReadOnly Property ccpj() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemImage
            End Get
        End Property

        Friend ReadOnly Property ccpk() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDetailId
            End Get
        End Property

        Friend ReadOnly Property ccpl() As Global.System.Data.DataColumn
            Get
                Return Me.columnUId
            End Get
        End Property

        Friend ReadOnly Property ccpm() As Global.System.Data.DataColumn
            Get
                Return Me.columnSrNo
            End Get
        End Property

        Friend ReadOnly Property ccpn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustType
            End Get
        End Property

        Friend ReadOnly Property ccpo() As Global.System.Data.DataColumn
            Get
                Return Me.columnPcs
            End Get
        End Property

        ''' <summary>
        ''' ccpp returns Sys_Time and ccpq returns CurrUsr, looked up under those exact names.
        ''' </summary>
        Friend ReadOnly Property ccpp() As Global.System.Data.DataColumn
            Get
                Return Me.columnSys_Time
            End Get
        End Property

        Friend ReadOnly Property ccpq() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrUsr
            End Get
        End Property

        Friend ReadOnly Property ccpr() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemTot
            End Get
        End Property

        Friend ReadOnly Property ccps() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscPer
            End Get
        End Property

        Friend ReadOnly Property ccpt() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscAmt
            End Get
        End Property

        Friend ReadOnly Property ccpu() As Global.System.Data.DataColumn
            Get
                Return Me.columnAQty
            End Get
        End Property

        Friend ReadOnly Property ccpv() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUOM
            End Get
        End Property

        Friend ReadOnly Property ccpw() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Id
            End Get
        End Property

        Friend ReadOnly Property ccpx() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Name
            End Get
        End Property

        Friend ReadOnly Property ccpy() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Percent
            End Get
        End Property

        Friend ReadOnly Property ccpz() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_SurchargePercent
            End Get
        End Property

        Friend ReadOnly Property ccqa() As Global.System.Data.DataColumn
            Get
                Return Me.columnVATCST
            End Get
        End Property

        ''' <summary>
        ''' ccqb to ccqi return the eight fields whose names end in 1, after ccqa on VATCST.
        ''' </summary>
        Friend ReadOnly Property ccqb() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Per1
            End Get
        End Property

        Friend ReadOnly Property ccqc() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Amt1
            End Get
        End Property

        Friend ReadOnly Property ccqd() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddPer1
            End Get
        End Property

        Friend ReadOnly Property ccqe() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddAmt1
            End Get
        End Property

        Friend ReadOnly Property ccqf() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Per1
            End Get
        End Property

        Friend ReadOnly Property ccqg() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Amt1
            End Get
        End Property

        Friend ReadOnly Property ccqh() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddPer1
            End Get
        End Property

        Friend ReadOnly Property ccqi() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddAmt1
            End Get
        End Property

        Friend ReadOnly Property ccqj() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTNo
            End Get
        End Property

        Friend ReadOnly Property ccqk() As Global.System.Data.DataColumn
            Get
                Return Me.columnLength
            End Get
        End Property

        Friend ReadOnly Property ccql() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property

        Friend ReadOnly Property ccqm() As Global.System.Data.DataColumn
            Get
                Return Me.columnSqMtr
            End Get
        End Property

        Friend ReadOnly Property ccqn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHSNCode
            End Get
        End Property

        Friend ReadOnly Property ccqo() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxPer
            End Get
        End Property

        Friend ReadOnly Property ccqp() As Global.System.Data.DataColumn
            Get
                Return Me.columnISalesRate
            End Get
        End Property

        Friend ReadOnly Property ccqq() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalcType
            End Get
        End Property

        Friend ReadOnly Property ccqr() As Global.System.Data.DataColumn
            Get
                Return Me.columnSqft
            End Get
        End Property

        Friend ReadOnly Property ccqs() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemAmt
            End Get
        End Property

        Friend ReadOnly Property ccqt() As Global.System.Data.DataColumn
            Get
                Return Me.columnL1
            End Get
        End Property

        Friend ReadOnly Property ccqu() As Global.System.Data.DataColumn
            Get
                Return Me.columnL2
            End Get
        End Property

        Friend ReadOnly Property ccqv() As Global.System.Data.DataColumn
            Get
                Return Me.columnW1
            End Get
        End Property

        Friend ReadOnly Property ccqw() As Global.System.Data.DataColumn
            Get
                Return Me.columnW2
            End Get
        End Property

        Friend ReadOnly Property ccqx() As Global.System.Data.DataColumn
            Get
                Return Me.columnB1
            End Get
        End Property

        Friend ReadOnly Property ccqy() As Global.System.Data.DataColumn
            Get
                ' ccqy on B2 is the last accessor. B3 onward are bound by InitVars but have no
                ' accessor here.
                Return Me.columnB2
            End Get
        End Property
    End Class

    Partial Public Class ColumnMap

        ''' <summary>
        ''' These 138 fields are bound by name in InitVars. ChallanDataTable declares the same 138
        ''' names in the same order.
        ''' </summary>
        Private columnChId, columnChNo, columnChDate, columnChDt, columnLRId, columnLRNo As Global.System.Data.DataColumn
        Private columnLRNumber, columnLRDate, columnLRDt, columnVehicleId, columnVehicleNo, columnVehicleType As Global.System.Data.DataColumn
        Private columnOwnerId, columnLRType, columnTransporterId, columnTransporter, columnTAddress1, columnTAddress2 As Global.System.Data.DataColumn
        Private columnTCity, columnTPinCode, columnTState, columnTCountry, columnTPhoneNo, columnTMobileNo As Global.System.Data.DataColumn
        Private columnTEMail, columnTGSTNo, columnTPANNo, columnCustomerId, columnCustomer, columnCAddress1 As Global.System.Data.DataColumn
        Private columnCAddress2, columnCCity, columnCPinCode, columnCState, columnCCountry, columnCPhoneNo As Global.System.Data.DataColumn
        Private columnCMobileNo, columnCEMail, columnCGSTNo, columnCPANNo, columnOrigin, columnDestination As Global.System.Data.DataColumn
        Private columnTS_Id, columnTS_Id_T, columnCustRate, columnTranRate, columnConsignorId, columnConsignor As Global.System.Data.DataColumn
        Private columnSAddress1, columnSAddress2, columnSCity, columnSPinCode, columnSState, columnSCountry As Global.System.Data.DataColumn
        Private columnSPhoneNo, columnSMobileNo, columnSEMail, columnSGSTNo, columnSPANNo, columnConsigneeId As Global.System.Data.DataColumn
        Private columnConsignee, columnRAddress1, columnRAddress2, columnRCity, columnRPinCode, columnRState As Global.System.Data.DataColumn
        Private columnRCountry, columnRPhoneNo, columnRMobileNo, columnREMail, columnRGSTNo, columnRPANNo As Global.System.Data.DataColumn
        Private columnRECommission, columnREChallanRTO, columnREDetention, columnREUnionCharges, columnREOther1, columnREOther2 As Global.System.Data.DataColumn
        Private columnREOther3, columnREOther4, columnREOther5, columnExtraCharge2, columnExtraCharge3, columnExtraCharge4 As Global.System.Data.DataColumn
        Private columnExtraCharge5, columnOtherAddAmt, columnOtherLessAmt, columnItemRemark1, columnItemRemark2, columnUnit As Global.System.Data.DataColumn
        Private columnLoadWeight, columnVehicleOwner, columnOAddress1, columnOAddress2, columnOCity, columnOPinCode As Global.System.Data.DataColumn
        Private columnOState, columnOCountry, columnOPhoneNo, columnOMobileNo, columnOGSTNo, columnOPANNo As Global.System.Data.DataColumn
        Private columnCId, columnRETotal, columnRETotal_T, columnCST_Per, columnTaxableAmt, columnTaxableAmt_T As Global.System.Data.DataColumn
        Private columnCST_Amt, columnCST_AddPer, columnCST_AddAmt, columnVAT_Per, columnVAT_Amt, columnVAT_AddPer As Global.System.Data.DataColumn
        Private columnVAT_AddAmt, columnExtraCharge1, columnExtraChargesTotal, columnTotalAmt, columnReceivedAmt, columnDueAmt As Global.System.Data.DataColumn
        Private columnCST_Per_T, columnCST_Amt_T, columnCST_AddPer_T, columnCST_AddAmt_T, columnVAT_Per_T, columnVAT_Amt_T As Global.System.Data.DataColumn
        Private columnVAT_AddPer_T, columnVAT_AddAmt_T, columnExtraChargesTotal_T, columnTotalAmt_T, columnPaidAmt, columnDueAmt_T As Global.System.Data.DataColumn
        Private columnReceiveDate, columnReceiveDt, columnContainerNo, columnSealNo, columnGSTLiability, columnFreightCondition As Global.System.Data.DataColumn

        ''' <summary>
        ''' Names the table View_ChallanEntry and runs InitChallanEntryColumns between BeginInit and
        ''' EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_ChallanEntry"
            Me.BeginInit
            Me.InitChallanEntryColumns
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies only identity and skips InitChallanEntryColumns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' Binds every field by column name, like RecordTable3. Missing names leave fields Nothing,
        ''' column order does not matter, and later schema changes need another call to be
        ''' reflected.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnChId = MyBase.Columns("ChId")
            Me.columnChNo = MyBase.Columns("ChNo")
            Me.columnChDate = MyBase.Columns("ChDate")
            ' ChDt is looked up separately from ChDate, so the two bind different fields. LRDt and
            ' LRDate below work the same way.
            Me.columnChDt = MyBase.Columns("ChDt")
            Me.columnLRId = MyBase.Columns("LRId")
            Me.columnLRNo = MyBase.Columns("LRNo")
            Me.columnLRNumber = MyBase.Columns("LRNumber")
            Me.columnLRDate = MyBase.Columns("LRDate")
            Me.columnLRDt = MyBase.Columns("LRDt")
            Me.columnVehicleId = MyBase.Columns("VehicleId")
            Me.columnVehicleNo = MyBase.Columns("VehicleNo")
            Me.columnVehicleType = MyBase.Columns("VehicleType")
            Me.columnOwnerId = MyBase.Columns("OwnerId")
            Me.columnLRType = MyBase.Columns("LRType")
            Me.columnTransporterId = MyBase.Columns("TransporterId")
            Me.columnTransporter = MyBase.Columns("Transporter")
            Me.columnTAddress1 = MyBase.Columns("TAddress1")
            Me.columnTAddress2 = MyBase.Columns("TAddress2")
            Me.columnTCity = MyBase.Columns("TCity")
            Me.columnTPinCode = MyBase.Columns("TPinCode")
            Me.columnTState = MyBase.Columns("TState")
            Me.columnTCountry = MyBase.Columns("TCountry")
            Me.columnTPhoneNo = MyBase.Columns("TPhoneNo")
            Me.columnTMobileNo = MyBase.Columns("TMobileNo")
            Me.columnTEMail = MyBase.Columns("TEMail")
            Me.columnTGSTNo = MyBase.Columns("TGSTNo")
            Me.columnTPANNo = MyBase.Columns("TPANNo")
            Me.columnCustomerId = MyBase.Columns("CustomerId")
            Me.columnCustomer = MyBase.Columns("Customer")
            Me.columnCAddress1 = MyBase.Columns("CAddress1")
            Me.columnCAddress2 = MyBase.Columns("CAddress2")
            Me.columnCCity = MyBase.Columns("CCity")
            Me.columnCPinCode = MyBase.Columns("CPinCode")
            Me.columnCState = MyBase.Columns("CState")
            Me.columnCCountry = MyBase.Columns("CCountry")
            Me.columnCPhoneNo = MyBase.Columns("CPhoneNo")
            Me.columnCMobileNo = MyBase.Columns("CMobileNo")
            Me.columnCEMail = MyBase.Columns("CEMail")
            Me.columnCGSTNo = MyBase.Columns("CGSTNo")
            Me.columnCPANNo = MyBase.Columns("CPANNo")
            Me.columnOrigin = MyBase.Columns("Origin")
            Me.columnDestination = MyBase.Columns("Destination")
            Me.columnTS_Id = MyBase.Columns("TS_Id")
            ' TS_Id_T is its own column, separate from TS_Id. The _T names below likewise bind
            ' fields distinct from their unsuffixed partners.
            Me.columnTS_Id_T = MyBase.Columns("TS_Id_T")
            Me.columnCustRate = MyBase.Columns("CustRate")
            Me.columnTranRate = MyBase.Columns("TranRate")
            Me.columnConsignorId = MyBase.Columns("ConsignorId")
            Me.columnConsignor = MyBase.Columns("Consignor")
            Me.columnSAddress1 = MyBase.Columns("SAddress1")
            Me.columnSAddress2 = MyBase.Columns("SAddress2")
            Me.columnSCity = MyBase.Columns("SCity")
            Me.columnSPinCode = MyBase.Columns("SPinCode")
            Me.columnSState = MyBase.Columns("SState")
            Me.columnSCountry = MyBase.Columns("SCountry")
            Me.columnSPhoneNo = MyBase.Columns("SPhoneNo")
            Me.columnSMobileNo = MyBase.Columns("SMobileNo")
            Me.columnSEMail = MyBase.Columns("SEMail")
            Me.columnSGSTNo = MyBase.Columns("SGSTNo")
            Me.columnSPANNo = MyBase.Columns("SPANNo")
            Me.columnConsigneeId = MyBase.Columns("ConsigneeId")
            Me.columnConsignee = MyBase.Columns("Consignee")
            Me.columnRAddress1 = MyBase.Columns("RAddress1")
            Me.columnRAddress2 = MyBase.Columns("RAddress2")
            Me.columnRCity = MyBase.Columns("RCity")
            Me.columnRPinCode = MyBase.Columns("RPinCode")
            Me.columnRState = MyBase.Columns("RState")
            Me.columnRCountry = MyBase.Columns("RCountry")
            Me.columnRPhoneNo = MyBase.Columns("RPhoneNo")
            Me.columnRMobileNo = MyBase.Columns("RMobileNo")
            Me.columnREMail = MyBase.Columns("REMail")
            Me.columnRGSTNo = MyBase.Columns("RGSTNo")
            Me.columnRPANNo = MyBase.Columns("RPANNo")
            Me.columnRECommission = MyBase.Columns("RECommission")
            Me.columnREChallanRTO = MyBase.Columns("REChallanRTO")
            Me.columnREDetention = MyBase.Columns("REDetention")
            Me.columnREUnionCharges = MyBase.Columns("REUnionCharges")
            Me.columnREOther1 = MyBase.Columns("REOther1")
            Me.columnREOther2 = MyBase.Columns("REOther2")
            Me.columnREOther3 = MyBase.Columns("REOther3")
            Me.columnREOther4 = MyBase.Columns("REOther4")
            Me.columnREOther5 = MyBase.Columns("REOther5")
            Me.columnExtraCharge2 = MyBase.Columns("ExtraCharge2")
            Me.columnExtraCharge3 = MyBase.Columns("ExtraCharge3")
            Me.columnExtraCharge4 = MyBase.Columns("ExtraCharge4")
            Me.columnExtraCharge5 = MyBase.Columns("ExtraCharge5")
            Me.columnOtherAddAmt = MyBase.Columns("OtherAddAmt")
            Me.columnOtherLessAmt = MyBase.Columns("OtherLessAmt")
            Me.columnItemRemark1 = MyBase.Columns("ItemRemark1")
            Me.columnItemRemark2 = MyBase.Columns("ItemRemark2")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnLoadWeight = MyBase.Columns("LoadWeight")
            Me.columnVehicleOwner = MyBase.Columns("VehicleOwner")
            Me.columnOAddress1 = MyBase.Columns("OAddress1")
            Me.columnOAddress2 = MyBase.Columns("OAddress2")
            Me.columnOCity = MyBase.Columns("OCity")
            Me.columnOPinCode = MyBase.Columns("OPinCode")
            Me.columnOState = MyBase.Columns("OState")
            Me.columnOCountry = MyBase.Columns("OCountry")
            Me.columnOPhoneNo = MyBase.Columns("OPhoneNo")
            Me.columnOMobileNo = MyBase.Columns("OMobileNo")
            Me.columnOGSTNo = MyBase.Columns("OGSTNo")
            Me.columnOPANNo = MyBase.Columns("OPANNo")
            Me.columnCId = MyBase.Columns("CId")
            ' RETotal and RETotal_T bind two fields. Metric15Column and Metric16Column return
            ' them.
            Me.columnRETotal = MyBase.Columns("RETotal")
            Me.columnRETotal_T = MyBase.Columns("RETotal_T")
            Me.columnCST_Per = MyBase.Columns("CST_Per")
            Me.columnTaxableAmt = MyBase.Columns("TaxableAmt")
            Me.columnTaxableAmt_T = MyBase.Columns("TaxableAmt_T")
            Me.columnCST_Amt = MyBase.Columns("CST_Amt")
            Me.columnCST_AddPer = MyBase.Columns("CST_AddPer")
            Me.columnCST_AddAmt = MyBase.Columns("CST_AddAmt")
            Me.columnVAT_Per = MyBase.Columns("VAT_Per")
            Me.columnVAT_Amt = MyBase.Columns("VAT_Amt")
            Me.columnVAT_AddPer = MyBase.Columns("VAT_AddPer")
            Me.columnVAT_AddAmt = MyBase.Columns("VAT_AddAmt")
            Me.columnExtraCharge1 = MyBase.Columns("ExtraCharge1")
            Me.columnExtraChargesTotal = MyBase.Columns("ExtraChargesTotal")
            Me.columnTotalAmt = MyBase.Columns("TotalAmt")
            Me.columnReceivedAmt = MyBase.Columns("ReceivedAmt")
            Me.columnDueAmt = MyBase.Columns("DueAmt")
            Me.columnCST_Per_T = MyBase.Columns("CST_Per_T")
            Me.columnCST_Amt_T = MyBase.Columns("CST_Amt_T")
            Me.columnCST_AddPer_T = MyBase.Columns("CST_AddPer_T")
            Me.columnCST_AddAmt_T = MyBase.Columns("CST_AddAmt_T")
            Me.columnVAT_Per_T = MyBase.Columns("VAT_Per_T")
            Me.columnVAT_Amt_T = MyBase.Columns("VAT_Amt_T")
            Me.columnVAT_AddPer_T = MyBase.Columns("VAT_AddPer_T")
            Me.columnVAT_AddAmt_T = MyBase.Columns("VAT_AddAmt_T")
            Me.columnExtraChargesTotal_T = MyBase.Columns("ExtraChargesTotal_T")
            Me.columnTotalAmt_T = MyBase.Columns("TotalAmt_T")
            Me.columnPaidAmt = MyBase.Columns("PaidAmt")
            Me.columnDueAmt_T = MyBase.Columns("DueAmt_T")
            Me.columnReceiveDate = MyBase.Columns("ReceiveDate")
            Me.columnReceiveDt = MyBase.Columns("ReceiveDt")
            Me.columnContainerNo = MyBase.Columns("ContainerNo")
            Me.columnSealNo = MyBase.Columns("SealNo")
            Me.columnGSTLiability = MyBase.Columns("GSTLiability")
            ' FreightCondition is the last of the 138 lookups.
            Me.columnFreightCondition = MyBase.Columns("FreightCondition")
        End Sub

        ''' <summary>
        ''' These are events of this class, separate from DataTable's own RowChanging, RowChanged
        ''' and RowDeleted. A handler receives a ChallanEntryRowChangeEvent carrying the row and the
        ''' DataRowAction, and it runs only when code raises the event with RaiseEvent.
        ''' </summary>
        Public Event View_ChallanEntryRowChanging As ChallanEntryRowChangeEventHandler
        Public Event View_ChallanEntryRowChanged As ChallanEntryRowChangeEventHandler
        Public Event View_ChallanEntryRowDeleted As ChallanEntryRowChangeEventHandler

        ''' <summary>
        ''' cczu to cdae return the eleven fields prefixed T, from TAddress1 to TPANNo.
        ''' </summary>
        Friend ReadOnly Property cczu() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAddress1
            End Get
        End Property

        Friend ReadOnly Property cczv() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAddress2
            End Get
        End Property

        Friend ReadOnly Property cczw() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCity
            End Get
        End Property

        Friend ReadOnly Property cczx() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPinCode
            End Get
        End Property

        Friend ReadOnly Property cczy() As Global.System.Data.DataColumn
            Get
                Return Me.columnTState
            End Get
        End Property

        Friend ReadOnly Property cczz() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCountry
            End Get
        End Property

        Friend ReadOnly Property cdaa() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPhoneNo
            End Get
        End Property

        Friend ReadOnly Property cdab() As Global.System.Data.DataColumn
            Get
                Return Me.columnTMobileNo
            End Get
        End Property

        Friend ReadOnly Property cdac() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEMail
            End Get
        End Property

        Friend ReadOnly Property cdad() As Global.System.Data.DataColumn
            Get
                Return Me.columnTGSTNo
            End Get
        End Property

        Friend ReadOnly Property cdae() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPANNo
            End Get
        End Property

        ''' <summary>
        ''' cdaf to cdar return CustomerId, Customer and the eleven fields prefixed C, thirteen in
        ''' all.
        ''' </summary>
        Friend ReadOnly Property cdaf() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerId
            End Get
        End Property

        Friend ReadOnly Property cdag() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer
            End Get
        End Property

        Friend ReadOnly Property cdah() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAddress1
            End Get
        End Property

        Friend ReadOnly Property cdai() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAddress2
            End Get
        End Property

        Friend ReadOnly Property cdaj() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCity
            End Get
        End Property

        Friend ReadOnly Property cdak() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPinCode
            End Get
        End Property

        Friend ReadOnly Property cdal() As Global.System.Data.DataColumn
            Get
                Return Me.columnCState
            End Get
        End Property

        Friend ReadOnly Property cdam() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCountry
            End Get
        End Property

        Friend ReadOnly Property cdan() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPhoneNo
            End Get
        End Property

        Friend ReadOnly Property cdao() As Global.System.Data.DataColumn
            Get
                Return Me.columnCMobileNo
            End Get
        End Property

        Friend ReadOnly Property cdap() As Global.System.Data.DataColumn
            Get
                Return Me.columnCEMail
            End Get
        End Property

        Friend ReadOnly Property cdaq() As Global.System.Data.DataColumn
            Get
                Return Me.columnCGSTNo
            End Get
        End Property

        Friend ReadOnly Property cdar() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPANNo
            End Get
        End Property

        ''' <summary>
        ''' cdas and cdat return Origin and Destination. cdau and cdav return TS_Id and TS_Id_T, and
        ''' cdaw and cdax return CustRate and TranRate.
        ''' </summary>
        Friend ReadOnly Property cdas() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrigin
            End Get
        End Property

        Friend ReadOnly Property cdat() As Global.System.Data.DataColumn
            Get
                Return Me.columnDestination
            End Get
        End Property

        Friend ReadOnly Property cdau() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Id
            End Get
        End Property

        Friend ReadOnly Property cdav() As Global.System.Data.DataColumn
            Get
                Return Me.columnTS_Id_T
            End Get
        End Property

        Friend ReadOnly Property cdaw() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustRate
            End Get
        End Property

        Friend ReadOnly Property cdax() As Global.System.Data.DataColumn
            Get
                Return Me.columnTranRate
            End Get
        End Property

        ''' <summary>
        ''' cday to cdbk return ConsignorId, Consignor and the eleven fields prefixed S.
        ''' </summary>
        Friend ReadOnly Property cday() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsignorId
            End Get
        End Property

        Friend ReadOnly Property cdaz() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsignor
            End Get
        End Property

        Friend ReadOnly Property cdba() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAddress1
            End Get
        End Property

        Friend ReadOnly Property cdbb() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAddress2
            End Get
        End Property

        Friend ReadOnly Property cdbc() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCity
            End Get
        End Property

        Friend ReadOnly Property cdbd() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPinCode
            End Get
        End Property

        Friend ReadOnly Property cdbe() As Global.System.Data.DataColumn
            Get
                Return Me.columnSState
            End Get
        End Property

        Friend ReadOnly Property cdbf() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCountry
            End Get
        End Property

        Friend ReadOnly Property cdbg() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPhoneNo
            End Get
        End Property

        Friend ReadOnly Property cdbh() As Global.System.Data.DataColumn
            Get
                Return Me.columnSMobileNo
            End Get
        End Property

        Friend ReadOnly Property cdbi() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEMail
            End Get
        End Property

        Friend ReadOnly Property cdbj() As Global.System.Data.DataColumn
            Get
                Return Me.columnSGSTNo
            End Get
        End Property

        Friend ReadOnly Property cdbk() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPANNo
            End Get
        End Property

        ''' <summary>
        ''' The brackets are needed because CDbl is a Visual Basic conversion keyword and Visual
        ''' Basic names ignore case, so cdbl could not be declared bare.
        ''' </summary>
        Friend ReadOnly Property [cdbl]() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsigneeId
            End Get
        End Property

        Friend ReadOnly Property cdbm() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsignee
            End Get
        End Property

        ''' <summary>
        ''' cdbn to cdbx return the eleven fields prefixed R, following ConsigneeId and Consignee on
        ''' cdbl and cdbm.
        ''' </summary>
        Friend ReadOnly Property cdbn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRAddress1
            End Get
        End Property

        Friend ReadOnly Property cdbo() As Global.System.Data.DataColumn
            Get
                Return Me.columnRAddress2
            End Get
        End Property

        Friend ReadOnly Property cdbp() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCity
            End Get
        End Property

        Friend ReadOnly Property cdbq() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPinCode
            End Get
        End Property

        Friend ReadOnly Property cdbr() As Global.System.Data.DataColumn
            Get
                Return Me.columnRState
            End Get
        End Property

        Friend ReadOnly Property cdbs() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCountry
            End Get
        End Property

        Friend ReadOnly Property cdbt() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPhoneNo
            End Get
        End Property

        Friend ReadOnly Property cdbu() As Global.System.Data.DataColumn
            Get
                Return Me.columnRMobileNo
            End Get
        End Property

        Friend ReadOnly Property cdbv() As Global.System.Data.DataColumn
            Get
                Return Me.columnREMail
            End Get
        End Property

        Friend ReadOnly Property cdbw() As Global.System.Data.DataColumn
            Get
                Return Me.columnRGSTNo
            End Get
        End Property

        Friend ReadOnly Property cdbx() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPANNo
            End Get
        End Property

        ''' <summary>
        ''' cdby and cdbz return RECommission and REChallanRTO. Metric01Column to Metric07Column
        ''' continue with REDetention, REUnionCharges and REOther1 to REOther5.
        ''' </summary>
        Friend ReadOnly Property cdby() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECommission
            End Get
        End Property

        Friend ReadOnly Property cdbz() As Global.System.Data.DataColumn
            Get
                Return Me.columnREChallanRTO
            End Get
        End Property

        Friend ReadOnly Property Metric01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREDetention
            End Get
        End Property

        Friend ReadOnly Property Metric02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREUnionCharges
            End Get
        End Property

        Friend ReadOnly Property Metric03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREOther1
            End Get
        End Property

        Friend ReadOnly Property Metric04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREOther2
            End Get
        End Property

        Friend ReadOnly Property Metric05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREOther3
            End Get
        End Property

        Friend ReadOnly Property Metric06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREOther4
            End Get
        End Property

        Friend ReadOnly Property Metric07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREOther5
            End Get
        End Property

        ''' <summary>
        ''' Metric08Column to Metric11Column return ExtraCharge2 to ExtraCharge5. ExtraCharge1 comes
        ''' much later, on Metric27Column, because the numbering follows field order, not the digit
        ''' in the name.
        ''' </summary>
        Friend ReadOnly Property Metric08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtraCharge2
            End Get
        End Property

        Friend ReadOnly Property Metric09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtraCharge3
            End Get
        End Property

        Friend ReadOnly Property Metric10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtraCharge4
            End Get
        End Property

        Friend ReadOnly Property Metric11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtraCharge5
            End Get
        End Property

        ''' <summary>
        ''' Metric12Column and Metric13Column return OtherAddAmt and OtherLessAmt.
        ''' </summary>
        Friend ReadOnly Property Metric12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherAddAmt
            End Get
        End Property

        Friend ReadOnly Property Metric13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherLessAmt
            End Get
        End Property

        ''' <summary>
        ''' Label01Column to Label03Column return ItemRemark1, ItemRemark2 and Unit. Metric14Column
        ''' on LoadWeight then breaks the Label run.
        ''' </summary>
        Friend ReadOnly Property Label01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemRemark1
            End Get
        End Property

        Friend ReadOnly Property Label02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemRemark2
            End Get
        End Property

        Friend ReadOnly Property Label03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit
            End Get
        End Property

        Friend ReadOnly Property Metric14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoadWeight
            End Get
        End Property

        ''' <summary>
        ''' Label04Column to Label14Column return VehicleOwner and the ten fields prefixed O, from
        ''' OAddress1 to OPANNo.
        ''' </summary>
        Friend ReadOnly Property Label04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVehicleOwner
            End Get
        End Property

        Friend ReadOnly Property Label05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAddress1
            End Get
        End Property

        Friend ReadOnly Property Label06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAddress2
            End Get
        End Property

        Friend ReadOnly Property Label07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCity
            End Get
        End Property

        Friend ReadOnly Property Label08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPinCode
            End Get
        End Property

        Friend ReadOnly Property Label09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOState
            End Get
        End Property

        Friend ReadOnly Property Label10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCountry
            End Get
        End Property

        Friend ReadOnly Property Label11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPhoneNo
            End Get
        End Property

        Friend ReadOnly Property Label12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOMobileNo
            End Get
        End Property

        Friend ReadOnly Property Label13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOGSTNo
            End Get
        End Property

        Friend ReadOnly Property Label14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPANNo
            End Get
        End Property

        ''' <summary>
        ''' ScoreColumn returns the CId field; the accessor's name and the field's name differ.
        ''' </summary>
        Friend ReadOnly Property ScoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCId
            End Get
        End Property

        ''' <summary>
        ''' Metric15Column and Metric16Column return RETotal and RETotal_T. Metric17Column returns
        ''' CST_Per, and Metric18Column and Metric19Column return TaxableAmt and TaxableAmt_T.
        ''' </summary>
        Friend ReadOnly Property Metric15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRETotal
            End Get
        End Property

        Friend ReadOnly Property Metric16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRETotal_T
            End Get
        End Property

        Friend ReadOnly Property Metric17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Per
            End Get
        End Property

        Friend ReadOnly Property Metric18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxableAmt
            End Get
        End Property

        Friend ReadOnly Property Metric19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxableAmt_T
            End Get
        End Property

        ''' <summary>
        ''' Metric20Column to Metric26Column return the unsuffixed CST_Amt, CST_AddPer, CST_AddAmt,
        ''' VAT_Per, VAT_Amt, VAT_AddPer and VAT_AddAmt.
        ''' </summary>
        Friend ReadOnly Property Metric20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Amt
            End Get
        End Property

        Friend ReadOnly Property Metric21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddPer
            End Get
        End Property

        Friend ReadOnly Property Metric22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddAmt
            End Get
        End Property

        Friend ReadOnly Property Metric23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Per
            End Get
        End Property

        Friend ReadOnly Property Metric24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Amt
            End Get
        End Property

        Friend ReadOnly Property Metric25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddPer
            End Get
        End Property

        Friend ReadOnly Property Metric26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddAmt
            End Get
        End Property

        ''' <summary>
        ''' Metric27Column to Metric31Column return ExtraCharge1, ExtraChargesTotal, TotalAmt,
        ''' ReceivedAmt and DueAmt.
        ''' </summary>
        Friend ReadOnly Property Metric27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtraCharge1
            End Get
        End Property

        Friend ReadOnly Property Metric28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtraChargesTotal
            End Get
        End Property

        Friend ReadOnly Property Metric29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmt
            End Get
        End Property

        Friend ReadOnly Property Metric30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceivedAmt
            End Get
        End Property

        Friend ReadOnly Property Metric31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDueAmt
            End Get
        End Property

        ''' <summary>
        ''' Metric32Column to Metric39Column return the eight CST and VAT fields with the _T suffix.
        ''' </summary>
        Friend ReadOnly Property Metric32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Per_T
            End Get
        End Property

        Friend ReadOnly Property Metric33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Amt_T
            End Get
        End Property

        Friend ReadOnly Property Metric34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddPer_T
            End Get
        End Property

        Friend ReadOnly Property Metric35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_AddAmt_T
            End Get
        End Property

        Friend ReadOnly Property Metric36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Per_T
            End Get
        End Property

        Friend ReadOnly Property Metric37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_Amt_T
            End Get
        End Property

        Friend ReadOnly Property Metric38Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddPer_T
            End Get
        End Property

        Friend ReadOnly Property Metric39Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVAT_AddAmt_T
            End Get
        End Property

        ''' <summary>
        ''' Metric40Column to Metric43Column return ExtraChargesTotal_T, TotalAmt_T, PaidAmt and
        ''' DueAmt_T. PaidAmt has no suffix yet sits inside this run.
        ''' </summary>
        Friend ReadOnly Property Metric40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtraChargesTotal_T
            End Get
        End Property

        Friend ReadOnly Property Metric41Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmt_T
            End Get
        End Property

        Friend ReadOnly Property Metric42Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidAmt
            End Get
        End Property

        Friend ReadOnly Property Metric43Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDueAmt_T
            End Get
        End Property
    End Class

    Partial Public Class LorryReceiptDataTable

        ''' <summary>
        ''' Names the table View_LRPrint and runs InitializeColumns between BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_LRPrint"
            Me.BeginInit
            Me.InitializeColumns
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies only identity and skips InitializeColumns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' cdjb to cdlh return stored fields, starting at SEMail. Like the other field accessors,
        ''' they hand back references without any lookup.
        ''' </summary>
        Friend ReadOnly Property cdjb() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEMail
            End Get
        End Property

        Friend ReadOnly Property cdjc() As Global.System.Data.DataColumn
            Get
                Return Me.columnSGSTNo
            End Get
        End Property

        Friend ReadOnly Property cdjd() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPANNo
            End Get
        End Property

        Friend ReadOnly Property cdje() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsigneeId
            End Get
        End Property

        Friend ReadOnly Property cdjf() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsignee
            End Get
        End Property

        Friend ReadOnly Property cdjg() As Global.System.Data.DataColumn
            Get
                Return Me.columnRAddress1
            End Get
        End Property

        Friend ReadOnly Property cdjh() As Global.System.Data.DataColumn
            Get
                Return Me.columnRAddress2
            End Get
        End Property

        Friend ReadOnly Property cdji() As Global.System.Data.DataColumn
            Get
                Return Me.columnRCity
            End Get
        End Property

        ''' <summary>
        ''' Here cdjj returns RState before cdjk returns RPinCode, the reverse of ColumnMap, where
        ''' RPinCode comes first. Code that moves values between these tables must match fields by
        ''' what each accessor returns, not by position.
        ''' </summary>
        Friend ReadOnly Property cdjj() As Global.System.Data.DataColumn
            Get
                Return Me.columnRState
            End Get
        End Property

        Friend ReadOnly Property cdjk() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPinCode
            End Get
        End Property

        Friend ReadOnly Property cdjl() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPhoneNo
            End Get
        End Property

        Friend ReadOnly Property cdjm() As Global.System.Data.DataColumn
            Get
                Return Me.columnRMobileNo
            End Get
        End Property

        Friend ReadOnly Property cdjn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREMail
            End Get
        End Property

        Friend ReadOnly Property cdjo() As Global.System.Data.DataColumn
            Get
                Return Me.columnRGSTNo
            End Get
        End Property

        Friend ReadOnly Property cdjp() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPANNo
            End Get
        End Property

        ''' <summary>
        ''' cdjq to cdkb return the customer fields. CState on cdjv comes before CPinCode on cdjw,
        ''' the same swap as in the R fields.
        ''' </summary>
        Friend ReadOnly Property cdjq() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerId
            End Get
        End Property

        Friend ReadOnly Property cdjr() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer
            End Get
        End Property

        Friend ReadOnly Property cdjs() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAddress1
            End Get
        End Property

        Friend ReadOnly Property cdjt() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAddress2
            End Get
        End Property

        Friend ReadOnly Property cdju() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCity
            End Get
        End Property

        Friend ReadOnly Property cdjv() As Global.System.Data.DataColumn
            Get
                Return Me.columnCState
            End Get
        End Property

        Friend ReadOnly Property cdjw() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPinCode
            End Get
        End Property

        Friend ReadOnly Property cdjx() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPhoneNo
            End Get
        End Property

        Friend ReadOnly Property cdjy() As Global.System.Data.DataColumn
            Get
                Return Me.columnCMobileNo
            End Get
        End Property

        Friend ReadOnly Property cdjz() As Global.System.Data.DataColumn
            Get
                Return Me.columnCEMail
            End Get
        End Property

        Friend ReadOnly Property cdka() As Global.System.Data.DataColumn
            Get
                Return Me.columnCGSTNo
            End Get
        End Property

        Friend ReadOnly Property cdkb() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPANNo
            End Get
        End Property

        ''' <summary>
        ''' cdkc to cdkn return TransporterId, Transporter and the T fields, again with TState
        ''' before TPinCode.
        ''' </summary>
        Friend ReadOnly Property cdkc() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransporterId
            End Get
        End Property

        Friend ReadOnly Property cdkd() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransporter
            End Get
        End Property

        Friend ReadOnly Property cdke() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAddress1
            End Get
        End Property

        Friend ReadOnly Property cdkf() As Global.System.Data.DataColumn
            Get
                Return Me.columnTAddress2
            End Get
        End Property

        Friend ReadOnly Property cdkg() As Global.System.Data.DataColumn
            Get
                Return Me.columnTCity
            End Get
        End Property

        Friend ReadOnly Property cdkh() As Global.System.Data.DataColumn
            Get
                Return Me.columnTState
            End Get
        End Property

        Friend ReadOnly Property cdki() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPinCode
            End Get
        End Property

        Friend ReadOnly Property cdkj() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPhoneNo
            End Get
        End Property

        Friend ReadOnly Property cdkk() As Global.System.Data.DataColumn
            Get
                Return Me.columnTMobileNo
            End Get
        End Property

        Friend ReadOnly Property cdkl() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEMail
            End Get
        End Property

        Friend ReadOnly Property cdkm() As Global.System.Data.DataColumn
            Get
                Return Me.columnTGSTNo
            End Get
        End Property

        Friend ReadOnly Property cdkn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPANNo
            End Get
        End Property

        Friend ReadOnly Property cdko() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrigin
            End Get
        End Property

        Friend ReadOnly Property cdkp() As Global.System.Data.DataColumn
            Get
                Return Me.columnDestination
            End Get
        End Property

        Friend ReadOnly Property cdkq() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemRemark1
            End Get
        End Property

        Friend ReadOnly Property cdkr() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemRemark2
            End Get
        End Property

        Friend ReadOnly Property cdks() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnit
            End Get
        End Property

        Friend ReadOnly Property cdkt() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoadWeight
            End Get
        End Property

        ''' <summary>
        ''' cdku and cdkv return GrossWeight and TareWeight, right after LoadWeight on cdkt.
        ''' </summary>
        Friend ReadOnly Property cdku() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossWeight
            End Get
        End Property

        Friend ReadOnly Property cdkv() As Global.System.Data.DataColumn
            Get
                Return Me.columnTareWeight
            End Get
        End Property

        Friend ReadOnly Property cdkw() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustRate
            End Get
        End Property

        Friend ReadOnly Property cdkx() As Global.System.Data.DataColumn
            Get
                Return Me.columnTranRate
            End Get
        End Property

        ''' <summary>
        ''' cdky and cdkz return CustTotal and TranTotal, after the two rate fields on cdkw and
        ''' cdkx.
        ''' </summary>
        Friend ReadOnly Property cdky() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustTotal
            End Get
        End Property

        Friend ReadOnly Property cdkz() As Global.System.Data.DataColumn
            Get
                Return Me.columnTranTotal
            End Get
        End Property

        Friend ReadOnly Property cdla() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvancePaid
            End Get
        End Property

        Friend ReadOnly Property cdlb() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTLiability
            End Get
        End Property

        Friend ReadOnly Property cdlc() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreightCondition
            End Get
        End Property

        Friend ReadOnly Property cdld() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreightAdviceStatus
            End Get
        End Property

        Friend ReadOnly Property cdle() As Global.System.Data.DataColumn
            Get
                Return Me.columnTranBillStatus
            End Get
        End Property

        Friend ReadOnly Property cdlf() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustBillStatus
            End Get
        End Property

        Friend ReadOnly Property cdlg() As Global.System.Data.DataColumn
            Get
                Return Me.columnCId
            End Get
        End Property

        Friend ReadOnly Property cdlh() As Global.System.Data.DataColumn
            Get
                Return Me.columnOwnerId
            End Get
        End Property

        ''' <summary>
        ''' TextValue012Column onward return VehicleOwner, OPANNo and OGSTNo before the O address
        ''' fields. This order differs from ColumnMap's Label run.
        ''' </summary>
        Friend ReadOnly Property TextValue012Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVehicleOwner
            End Get
        End Property

        Friend ReadOnly Property TextValue022Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPANNo
            End Get
        End Property

        Friend ReadOnly Property TextValue032Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOGSTNo
            End Get
        End Property

        Friend ReadOnly Property TextValue042Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAddress1
            End Get
        End Property

        Friend ReadOnly Property TextValue052Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAddress2
            End Get
        End Property

        Friend ReadOnly Property TextValue062Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCity
            End Get
        End Property

        Friend ReadOnly Property TextValue072Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOState
            End Get
        End Property

        Friend ReadOnly Property TextValue082Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOMobileNo
            End Get
        End Property

        Friend ReadOnly Property TextValue092Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemName
            End Get
        End Property

        ''' <summary>
        ''' MeasureValue01Column returns Qty. TextValue102Column returns Expr1, and
        ''' MeasureValue02Column and MeasureValue03Column return ActualWeight and ChargeWeight.
        ''' </summary>
        Friend ReadOnly Property MeasureValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property

        Friend ReadOnly Property TextValue102Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr1
            End Get
        End Property

        Friend ReadOnly Property MeasureValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnActualWeight
            End Get
        End Property

        Friend ReadOnly Property MeasureValue03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnChargeWeight
            End Get
        End Property

        Friend ReadOnly Property MeasureValue04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatePer
            End Get
        End Property

        Friend ReadOnly Property MeasureValue05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmt
            End Get
        End Property

        Friend ReadOnly Property MeasureValue06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRatePer
            End Get
        End Property

        Friend ReadOnly Property MeasureValue07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTTotalAmt
            End Get
        End Property

        Friend ReadOnly Property MeasureValue08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnloadWeight
            End Get
        End Property

        ''' <summary>
        ''' DateValue01Column returns InvDate and DateValue02Column returns EWayBillDate, with
        ''' EWayBillNo on TextValue112Column between them.
        ''' </summary>
        Friend ReadOnly Property DateValue01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvDate
            End Get
        End Property

        Friend ReadOnly Property TextValue112Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEWayBillNo
            End Get
        End Property

        Friend ReadOnly Property DateValue02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEWayBillDate
            End Get
        End Property

        Friend ReadOnly Property TextValue122Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvValue
            End Get
        End Property

        Friend ReadOnly Property TextValue132Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefLRNo
            End Get
        End Property

        Friend ReadOnly Property TextValue142Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvNumber
            End Get
        End Property

        ''' <summary>
        ''' TextValue152Column to TextValue262Column return CName, Add1, Add2, City, State, Pincode,
        ''' Country, PhNo, EMail, PANNo, CSTTinNo and GSTTinNo. These are a set of fields separate
        ''' from the C-prefixed customer fields.
        ''' </summary>
        Friend ReadOnly Property TextValue152Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCName
            End Get
        End Property

        Friend ReadOnly Property TextValue162Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd1
            End Get
        End Property

        Friend ReadOnly Property TextValue172Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdd2
            End Get
        End Property

        Friend ReadOnly Property TextValue182Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property

        Friend ReadOnly Property TextValue192Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property

        Friend ReadOnly Property TextValue202Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPincode
            End Get
        End Property

        Friend ReadOnly Property TextValue212Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property

        Friend ReadOnly Property TextValue222Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhNo
            End Get
        End Property

        Friend ReadOnly Property TextValue232Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMail
            End Get
        End Property

        Friend ReadOnly Property TextValue242Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPANNo
            End Get
        End Property

        Friend ReadOnly Property TextValue252Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTTinNo
            End Get
        End Property

        Friend ReadOnly Property TextValue262Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGSTTinNo
            End Get
        End Property

        ''' <summary>
        ''' TextValue272Column to TextValue332Column return TC1 to TC7 in order.
        ''' </summary>
        Friend ReadOnly Property TextValue272Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTC1
            End Get
        End Property

        Friend ReadOnly Property TextValue282Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTC2
            End Get
        End Property

        Friend ReadOnly Property TextValue292Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTC3
            End Get
        End Property

        Friend ReadOnly Property TextValue302Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTC4
            End Get
        End Property

        Friend ReadOnly Property TextValue312Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTC5
            End Get
        End Property

        Friend ReadOnly Property TextValue322Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTC6
            End Get
        End Property

        Friend ReadOnly Property TextValue332Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTC7
            End Get
        End Property

        ''' <summary>
        ''' TextValue342Column to TextValue372Column return BankName, BankAcNo, BranchCode and
        ''' IFSCCode.
        ''' </summary>
        Friend ReadOnly Property TextValue342Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankName
            End Get
        End Property

        Friend ReadOnly Property TextValue352Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankAcNo
            End Get
        End Property

        Friend ReadOnly Property TextValue362Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranchCode
            End Get
        End Property

        Friend ReadOnly Property TextValue372Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIFSCCode
            End Get
        End Property

        ''' <summary>
        ''' TextValue382Column and TextValue392Column return InsuranceCompany and PolicyNo, and
        ''' MeasureValue09Column returns PremiumAmt.
        ''' </summary>
        Friend ReadOnly Property TextValue382Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsuranceCompany
            End Get
        End Property

        Friend ReadOnly Property TextValue392Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPolicyNo
            End Get
        End Property

        Friend ReadOnly Property MeasureValue09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPremiumAmt
            End Get
        End Property

        Friend ReadOnly Property TextValue402Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemark
            End Get
        End Property

        Friend ReadOnly Property TextValue412Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRegisteredAt
            End Get
        End Property

        Friend ReadOnly Property TextValue422Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEngineNo
            End Get
        End Property

        Friend ReadOnly Property TextValue432Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnChassisNo
            End Get
        End Property

        Friend ReadOnly Property TextValue442Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property

        Friend ReadOnly Property TextValue452Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelNo
            End Get
        End Property

        Friend ReadOnly Property MeasureValue10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreightRate
            End Get
        End Property

        Friend ReadOnly Property MeasureValue11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHamali
            End Get
        End Property

        ''' <summary>
        ''' MeasureValue12Column on StCharge is the last accessor, after FreightRate and Hamali.
        ''' </summary>
        Friend ReadOnly Property MeasureValue12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStCharge
            End Get
        End Property
    End Class

    Partial Public Class ChallanDataTable

        ''' <summary>
        ''' The same 138 field names as ColumnMap, in the same order.
        ''' </summary>
        Private columnChId, columnChNo, columnChDate, columnChDt, columnLRId, columnLRNo As Global.System.Data.DataColumn
        Private columnLRNumber, columnLRDate, columnLRDt, columnVehicleId, columnVehicleNo, columnVehicleType As Global.System.Data.DataColumn
        Private columnOwnerId, columnLRType, columnTransporterId, columnTransporter, columnTAddress1, columnTAddress2 As Global.System.Data.DataColumn
        Private columnTCity, columnTPinCode, columnTState, columnTCountry, columnTPhoneNo, columnTMobileNo As Global.System.Data.DataColumn
        Private columnTEMail, columnTGSTNo, columnTPANNo, columnCustomerId, columnCustomer, columnCAddress1 As Global.System.Data.DataColumn
        Private columnCAddress2, columnCCity, columnCPinCode, columnCState, columnCCountry, columnCPhoneNo As Global.System.Data.DataColumn
        Private columnCMobileNo, columnCEMail, columnCGSTNo, columnCPANNo, columnOrigin, columnDestination As Global.System.Data.DataColumn
        Private columnTS_Id, columnTS_Id_T, columnCustRate, columnTranRate, columnConsignorId, columnConsignor As Global.System.Data.DataColumn
        Private columnSAddress1, columnSAddress2, columnSCity, columnSPinCode, columnSState, columnSCountry As Global.System.Data.DataColumn
        Private columnSPhoneNo, columnSMobileNo, columnSEMail, columnSGSTNo, columnSPANNo, columnConsigneeId As Global.System.Data.DataColumn
        Private columnConsignee, columnRAddress1, columnRAddress2, columnRCity, columnRPinCode, columnRState As Global.System.Data.DataColumn
        Private columnRCountry, columnRPhoneNo, columnRMobileNo, columnREMail, columnRGSTNo, columnRPANNo As Global.System.Data.DataColumn
        Private columnRECommission, columnREChallanRTO, columnREDetention, columnREUnionCharges, columnREOther1, columnREOther2 As Global.System.Data.DataColumn
        Private columnREOther3, columnREOther4, columnREOther5, columnExtraCharge2, columnExtraCharge3, columnExtraCharge4 As Global.System.Data.DataColumn
        Private columnExtraCharge5, columnOtherAddAmt, columnOtherLessAmt, columnItemRemark1, columnItemRemark2, columnUnit As Global.System.Data.DataColumn
        Private columnLoadWeight, columnVehicleOwner, columnOAddress1, columnOAddress2, columnOCity, columnOPinCode As Global.System.Data.DataColumn
        Private columnOState, columnOCountry, columnOPhoneNo, columnOMobileNo, columnOGSTNo, columnOPANNo As Global.System.Data.DataColumn
        Private columnCId, columnRETotal, columnRETotal_T, columnCST_Per, columnTaxableAmt, columnTaxableAmt_T As Global.System.Data.DataColumn
        Private columnCST_Amt, columnCST_AddPer, columnCST_AddAmt, columnVAT_Per, columnVAT_Amt, columnVAT_AddPer As Global.System.Data.DataColumn
        Private columnVAT_AddAmt, columnExtraCharge1, columnExtraChargesTotal, columnTotalAmt, columnReceivedAmt, columnDueAmt As Global.System.Data.DataColumn
        Private columnCST_Per_T, columnCST_Amt_T, columnCST_AddPer_T, columnCST_AddAmt_T, columnVAT_Per_T, columnVAT_Amt_T As Global.System.Data.DataColumn
        Private columnVAT_AddPer_T, columnVAT_AddAmt_T, columnExtraChargesTotal_T, columnTotalAmt_T, columnPaidAmt, columnDueAmt_T As Global.System.Data.DataColumn
        Private columnReceiveDate, columnReceiveDt, columnContainerNo, columnSealNo, columnGSTLiability, columnFreightCondition As Global.System.Data.DataColumn

        ''' <summary>
        ''' Names the table View_ChallanEntry_National and calls this table's own InitClass, not the
        ''' DataSet's, between BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_ChallanEntry_National"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies only identity and skips InitClass.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' The lookups match ColumnMap.InitVars line for line, so both tables bind the same 138
        ''' names with the same results for missing ones.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnChId = MyBase.Columns("ChId")
            Me.columnChNo = MyBase.Columns("ChNo")
            Me.columnChDate = MyBase.Columns("ChDate")
            Me.columnChDt = MyBase.Columns("ChDt")
            Me.columnLRId = MyBase.Columns("LRId")
            Me.columnLRNo = MyBase.Columns("LRNo")
            Me.columnLRNumber = MyBase.Columns("LRNumber")
            Me.columnLRDate = MyBase.Columns("LRDate")
            Me.columnLRDt = MyBase.Columns("LRDt")
            Me.columnVehicleId = MyBase.Columns("VehicleId")
            Me.columnVehicleNo = MyBase.Columns("VehicleNo")
            Me.columnVehicleType = MyBase.Columns("VehicleType")
            Me.columnOwnerId = MyBase.Columns("OwnerId")
            Me.columnLRType = MyBase.Columns("LRType")
            Me.columnTransporterId = MyBase.Columns("TransporterId")
            Me.columnTransporter = MyBase.Columns("Transporter")
            Me.columnTAddress1 = MyBase.Columns("TAddress1")
            Me.columnTAddress2 = MyBase.Columns("TAddress2")
            Me.columnTCity = MyBase.Columns("TCity")
            Me.columnTPinCode = MyBase.Columns("TPinCode")
            Me.columnTState = MyBase.Columns("TState")
            Me.columnTCountry = MyBase.Columns("TCountry")
            Me.columnTPhoneNo = MyBase.Columns("TPhoneNo")
            Me.columnTMobileNo = MyBase.Columns("TMobileNo")
            Me.columnTEMail = MyBase.Columns("TEMail")
            Me.columnTGSTNo = MyBase.Columns("TGSTNo")
            Me.columnTPANNo = MyBase.Columns("TPANNo")
            Me.columnCustomerId = MyBase.Columns("CustomerId")
            Me.columnCustomer = MyBase.Columns("Customer")
            Me.columnCAddress1 = MyBase.Columns("CAddress1")
            Me.columnCAddress2 = MyBase.Columns("CAddress2")
            Me.columnCCity = MyBase.Columns("CCity")
            Me.columnCPinCode = MyBase.Columns("CPinCode")
            Me.columnCState = MyBase.Columns("CState")
            Me.columnCCountry = MyBase.Columns("CCountry")
            Me.columnCPhoneNo = MyBase.Columns("CPhoneNo")
            Me.columnCMobileNo = MyBase.Columns("CMobileNo")
            Me.columnCEMail = MyBase.Columns("CEMail")
            Me.columnCGSTNo = MyBase.Columns("CGSTNo")
            Me.columnCPANNo = MyBase.Columns("CPANNo")
            Me.columnOrigin = MyBase.Columns("Origin")
            Me.columnDestination = MyBase.Columns("Destination")
            Me.columnTS_Id = MyBase.Columns("TS_Id")
            Me.columnTS_Id_T = MyBase.Columns("TS_Id_T")
            Me.columnCustRate = MyBase.Columns("CustRate")
            Me.columnTranRate = MyBase.Columns("TranRate")
            Me.columnConsignorId = MyBase.Columns("ConsignorId")
            Me.columnConsignor = MyBase.Columns("Consignor")
            Me.columnSAddress1 = MyBase.Columns("SAddress1")
            Me.columnSAddress2 = MyBase.Columns("SAddress2")
            Me.columnSCity = MyBase.Columns("SCity")
            Me.columnSPinCode = MyBase.Columns("SPinCode")
            Me.columnSState = MyBase.Columns("SState")
            Me.columnSCountry = MyBase.Columns("SCountry")
            Me.columnSPhoneNo = MyBase.Columns("SPhoneNo")
            Me.columnSMobileNo = MyBase.Columns("SMobileNo")
            Me.columnSEMail = MyBase.Columns("SEMail")
            Me.columnSGSTNo = MyBase.Columns("SGSTNo")
            Me.columnSPANNo = MyBase.Columns("SPANNo")
            Me.columnConsigneeId = MyBase.Columns("ConsigneeId")
            Me.columnConsignee = MyBase.Columns("Consignee")
            Me.columnRAddress1 = MyBase.Columns("RAddress1")
            Me.columnRAddress2 = MyBase.Columns("RAddress2")
            Me.columnRCity = MyBase.Columns("RCity")
            Me.columnRPinCode = MyBase.Columns("RPinCode")
            Me.columnRState = MyBase.Columns("RState")
            Me.columnRCountry = MyBase.Columns("RCountry")
            Me.columnRPhoneNo = MyBase.Columns("RPhoneNo")
            Me.columnRMobileNo = MyBase.Columns("RMobileNo")
            Me.columnREMail = MyBase.Columns("REMail")
            Me.columnRGSTNo = MyBase.Columns("RGSTNo")
            Me.columnRPANNo = MyBase.Columns("RPANNo")
            Me.columnRECommission = MyBase.Columns("RECommission")
            Me.columnREChallanRTO = MyBase.Columns("REChallanRTO")
            Me.columnREDetention = MyBase.Columns("REDetention")
            Me.columnREUnionCharges = MyBase.Columns("REUnionCharges")
            Me.columnREOther1 = MyBase.Columns("REOther1")
            Me.columnREOther2 = MyBase.Columns("REOther2")
            Me.columnREOther3 = MyBase.Columns("REOther3")
            Me.columnREOther4 = MyBase.Columns("REOther4")
            Me.columnREOther5 = MyBase.Columns("REOther5")
            Me.columnExtraCharge2 = MyBase.Columns("ExtraCharge2")
            Me.columnExtraCharge3 = MyBase.Columns("ExtraCharge3")
            Me.columnExtraCharge4 = MyBase.Columns("ExtraCharge4")
            Me.columnExtraCharge5 = MyBase.Columns("ExtraCharge5")
            Me.columnOtherAddAmt = MyBase.Columns("OtherAddAmt")
            Me.columnOtherLessAmt = MyBase.Columns("OtherLessAmt")
            Me.columnItemRemark1 = MyBase.Columns("ItemRemark1")
            Me.columnItemRemark2 = MyBase.Columns("ItemRemark2")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnLoadWeight = MyBase.Columns("LoadWeight")
            Me.columnVehicleOwner = MyBase.Columns("VehicleOwner")
            Me.columnOAddress1 = MyBase.Columns("OAddress1")
            Me.columnOAddress2 = MyBase.Columns("OAddress2")
            Me.columnOCity = MyBase.Columns("OCity")
            Me.columnOPinCode = MyBase.Columns("OPinCode")
            Me.columnOState = MyBase.Columns("OState")
            Me.columnOCountry = MyBase.Columns("OCountry")
            Me.columnOPhoneNo = MyBase.Columns("OPhoneNo")
            Me.columnOMobileNo = MyBase.Columns("OMobileNo")
            Me.columnOGSTNo = MyBase.Columns("OGSTNo")
            Me.columnOPANNo = MyBase.Columns("OPANNo")
            Me.columnCId = MyBase.Columns("CId")
            Me.columnRETotal = MyBase.Columns("RETotal")
            Me.columnRETotal_T = MyBase.Columns("RETotal_T")
            Me.columnCST_Per = MyBase.Columns("CST_Per")
            Me.columnTaxableAmt = MyBase.Columns("TaxableAmt")
            Me.columnTaxableAmt_T = MyBase.Columns("TaxableAmt_T")
            Me.columnCST_Amt = MyBase.Columns("CST_Amt")
            Me.columnCST_AddPer = MyBase.Columns("CST_AddPer")
            Me.columnCST_AddAmt = MyBase.Columns("CST_AddAmt")
            Me.columnVAT_Per = MyBase.Columns("VAT_Per")
            Me.columnVAT_Amt = MyBase.Columns("VAT_Amt")
            Me.columnVAT_AddPer = MyBase.Columns("VAT_AddPer")
            Me.columnVAT_AddAmt = MyBase.Columns("VAT_AddAmt")
            Me.columnExtraCharge1 = MyBase.Columns("ExtraCharge1")
            Me.columnExtraChargesTotal = MyBase.Columns("ExtraChargesTotal")
            Me.columnTotalAmt = MyBase.Columns("TotalAmt")
            Me.columnReceivedAmt = MyBase.Columns("ReceivedAmt")
            Me.columnDueAmt = MyBase.Columns("DueAmt")
            Me.columnCST_Per_T = MyBase.Columns("CST_Per_T")
            Me.columnCST_Amt_T = MyBase.Columns("CST_Amt_T")
            Me.columnCST_AddPer_T = MyBase.Columns("CST_AddPer_T")
            Me.columnCST_AddAmt_T = MyBase.Columns("CST_AddAmt_T")
            Me.columnVAT_Per_T = MyBase.Columns("VAT_Per_T")
            Me.columnVAT_Amt_T = MyBase.Columns("VAT_Amt_T")
            Me.columnVAT_AddPer_T = MyBase.Columns("VAT_AddPer_T")
            Me.columnVAT_AddAmt_T = MyBase.Columns("VAT_AddAmt_T")
            Me.columnExtraChargesTotal_T = MyBase.Columns("ExtraChargesTotal_T")
            Me.columnTotalAmt_T = MyBase.Columns("TotalAmt_T")
            Me.columnPaidAmt = MyBase.Columns("PaidAmt")
            Me.columnDueAmt_T = MyBase.Columns("DueAmt_T")
            Me.columnReceiveDate = MyBase.Columns("ReceiveDate")
            Me.columnReceiveDt = MyBase.Columns("ReceiveDt")
            Me.columnContainerNo = MyBase.Columns("ContainerNo")
            Me.columnSealNo = MyBase.Columns("SealNo")
            Me.columnGSTLiability = MyBase.Columns("GSTLiability")
            Me.columnFreightCondition = MyBase.Columns("FreightCondition")
        End Sub

        ''' <summary>
        ''' Typed by ChallanRowChangeEventHandler, whose arguments carry a ChallanRow. ColumnMap's
        ''' events carry a ChallanEntryRow instead.
        ''' </summary>
        Public Event View_ChallanEntry_NationalRowChanged As ChallanRowChangeEventHandler
    End Class

    ''' <summary>The table of RecordRow2: src holds neither its class nor its columns, so it takes the columns its row reads, under the row's names.</summary>
    Public Class RecordTable2
        Inherits Global.System.Data.TypedTableBase(Of RecordRow2)

        ''' <summary>
        ''' Names the table View_TransportInvoice_Syrodex, then InitClass creates its 59 columns
        ''' between BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_TransportInvoice_Syrodex"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies identity without running InitClass, so the table has no columns and every
        ''' accessor below returns Nothing for it.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' Adds 59 columns in a fixed order: 47 String TextValue columns, 3 Integer CountValue
        ''' columns and 9 Double AmountValue columns, interleaved. The order fixes each index; for
        ''' example, CountValue01 is the sixth column, index 5, and AmountValue01 is index 20. A
        ''' value stored in a cell is converted to the column type, so text that does not parse as a
        ''' number is rejected by a Count or Amount column.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("TextValue01", GetType(String))
            MyBase.Columns.Add("TextValue02", GetType(String))
            MyBase.Columns.Add("TextValue03", GetType(String))
            MyBase.Columns.Add("TextValue04", GetType(String))
            MyBase.Columns.Add("TextValue05", GetType(String))
            MyBase.Columns.Add("CountValue01", GetType(Integer))
            MyBase.Columns.Add("TextValue06", GetType(String))
            MyBase.Columns.Add("TextValue07", GetType(String))
            MyBase.Columns.Add("TextValue08", GetType(String))
            MyBase.Columns.Add("TextValue09", GetType(String))
            MyBase.Columns.Add("TextValue10", GetType(String))
            MyBase.Columns.Add("TextValue11", GetType(String))
            MyBase.Columns.Add("TextValue12", GetType(String))
            MyBase.Columns.Add("TextValue13", GetType(String))
            MyBase.Columns.Add("TextValue14", GetType(String))
            MyBase.Columns.Add("TextValue15", GetType(String))
            MyBase.Columns.Add("TextValue16", GetType(String))
            MyBase.Columns.Add("TextValue17", GetType(String))
            MyBase.Columns.Add("TextValue18", GetType(String))
            MyBase.Columns.Add("TextValue19", GetType(String))
            ' AmountValue01 to AmountValue03 and CountValue02 sit at indexes 20 to 23, between
            ' TextValue19 and TextValue20.
            MyBase.Columns.Add("AmountValue01", GetType(Double))
            MyBase.Columns.Add("AmountValue02", GetType(Double))
            MyBase.Columns.Add("AmountValue03", GetType(Double))
            MyBase.Columns.Add("CountValue02", GetType(Integer))
            MyBase.Columns.Add("TextValue20", GetType(String))
            MyBase.Columns.Add("TextValue21", GetType(String))
            MyBase.Columns.Add("TextValue22", GetType(String))
            MyBase.Columns.Add("TextValue23", GetType(String))
            MyBase.Columns.Add("TextValue24", GetType(String))
            MyBase.Columns.Add("TextValue25", GetType(String))
            MyBase.Columns.Add("TextValue26", GetType(String))
            MyBase.Columns.Add("TextValue27", GetType(String))
            MyBase.Columns.Add("TextValue28", GetType(String))
            MyBase.Columns.Add("TextValue29", GetType(String))
            MyBase.Columns.Add("TextValue30", GetType(String))
            MyBase.Columns.Add("TextValue31", GetType(String))
            ' CountValue03 is at index 36, between TextValue31 and TextValue32.
            MyBase.Columns.Add("CountValue03", GetType(Integer))
            MyBase.Columns.Add("TextValue32", GetType(String))
            MyBase.Columns.Add("TextValue33", GetType(String))
            MyBase.Columns.Add("TextValue34", GetType(String))
            MyBase.Columns.Add("TextValue35", GetType(String))
            MyBase.Columns.Add("TextValue36", GetType(String))
            MyBase.Columns.Add("TextValue37", GetType(String))
            MyBase.Columns.Add("TextValue38", GetType(String))
            MyBase.Columns.Add("TextValue39", GetType(String))
            MyBase.Columns.Add("TextValue40", GetType(String))
            MyBase.Columns.Add("TextValue41", GetType(String))
            MyBase.Columns.Add("TextValue42", GetType(String))
            MyBase.Columns.Add("TextValue43", GetType(String))
            MyBase.Columns.Add("TextValue44", GetType(String))
            MyBase.Columns.Add("TextValue45", GetType(String))
            MyBase.Columns.Add("TextValue46", GetType(String))
            ' AmountValue04 is at index 52 and TextValue47 at 53, then AmountValue05 to
            ' AmountValue09 fill indexes 54 to 58.
            MyBase.Columns.Add("AmountValue04", GetType(Double))
            MyBase.Columns.Add("TextValue47", GetType(String))
            MyBase.Columns.Add("AmountValue05", GetType(Double))
            MyBase.Columns.Add("AmountValue06", GetType(Double))
            MyBase.Columns.Add("AmountValue07", GetType(Double))
            MyBase.Columns.Add("AmountValue08", GetType(Double))
            MyBase.Columns.Add("AmountValue09", GetType(Double))
        End Sub

        ''' <summary>
        ''' Empty because no column is kept in a field. Each accessor looks its column up by name on
        ''' every call.
        ''' </summary>
        Friend Sub InitVars()
        End Sub

        ''' <summary>
        ''' Every row of this table is a RecordRow2, whose constructor casts the table back to
        ''' RecordTable2.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RecordRow2(builder)
        End Function

        ''' <summary>
        ''' Names RecordRow2, the same class as NewRowFromBuilder and the TypedTableBase type
        ''' argument.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RecordRow2)
        End Function

        ''' <summary>
        ''' cbyx to ccbd look up by name on every call, so they follow the current columns. A
        ''' removed or renamed column gives Nothing, and no rebinding is needed after a schema
        ''' change. cbyx returns TextValue01, index 0.
        ''' </summary>
        Friend ReadOnly Property cbyx() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue01")
            End Get
        End Property

        Friend ReadOnly Property cbyy() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue02")
            End Get
        End Property

        Friend ReadOnly Property cbyz() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue03")
            End Get
        End Property

        Friend ReadOnly Property cbza() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue04")
            End Get
        End Property

        Friend ReadOnly Property cbzb() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue05")
            End Get
        End Property

        ''' <summary>
        ''' cbzc returns CountValue01, the Integer column at index 5.
        ''' </summary>
        Friend ReadOnly Property cbzc() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("CountValue01")
            End Get
        End Property

        Friend ReadOnly Property cbzd() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue06")
            End Get
        End Property

        Friend ReadOnly Property cbze() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue07")
            End Get
        End Property

        Friend ReadOnly Property cbzf() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue08")
            End Get
        End Property

        Friend ReadOnly Property cbzg() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue09")
            End Get
        End Property

        Friend ReadOnly Property cbzh() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue10")
            End Get
        End Property

        Friend ReadOnly Property cbzi() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue11")
            End Get
        End Property

        Friend ReadOnly Property cbzj() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue12")
            End Get
        End Property

        Friend ReadOnly Property cbzk() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue13")
            End Get
        End Property

        Friend ReadOnly Property cbzl() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue14")
            End Get
        End Property

        Friend ReadOnly Property cbzm() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue15")
            End Get
        End Property

        Friend ReadOnly Property cbzn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue16")
            End Get
        End Property

        Friend ReadOnly Property cbzo() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue17")
            End Get
        End Property

        Friend ReadOnly Property cbzp() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue18")
            End Get
        End Property

        Friend ReadOnly Property cbzq() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue19")
            End Get
        End Property

        ''' <summary>
        ''' cbzr returns AmountValue01, the first Double column, at index 20.
        ''' </summary>
        Friend ReadOnly Property cbzr() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue01")
            End Get
        End Property

        Friend ReadOnly Property cbzs() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue02")
            End Get
        End Property

        Friend ReadOnly Property cbzt() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue03")
            End Get
        End Property

        ''' <summary>
        ''' cbzu returns CountValue02 at index 23.
        ''' </summary>
        Friend ReadOnly Property cbzu() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("CountValue02")
            End Get
        End Property

        Friend ReadOnly Property cbzv() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue20")
            End Get
        End Property

        Friend ReadOnly Property cbzw() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue21")
            End Get
        End Property

        Friend ReadOnly Property cbzx() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue22")
            End Get
        End Property

        Friend ReadOnly Property cbzy() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue23")
            End Get
        End Property

        Friend ReadOnly Property cbzz() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue24")
            End Get
        End Property

        Friend ReadOnly Property ccaa() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue25")
            End Get
        End Property

        Friend ReadOnly Property ccab() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue26")
            End Get
        End Property

        Friend ReadOnly Property ccac() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue27")
            End Get
        End Property

        Friend ReadOnly Property ccad() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue28")
            End Get
        End Property

        Friend ReadOnly Property ccae() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue29")
            End Get
        End Property

        Friend ReadOnly Property ccaf() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue30")
            End Get
        End Property

        Friend ReadOnly Property ccag() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue31")
            End Get
        End Property

        ''' <summary>
        ''' ccah returns CountValue03 at index 36.
        ''' </summary>
        Friend ReadOnly Property ccah() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("CountValue03")
            End Get
        End Property

        Friend ReadOnly Property ccai() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue32")
            End Get
        End Property

        Friend ReadOnly Property ccaj() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue33")
            End Get
        End Property

        Friend ReadOnly Property ccak() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue34")
            End Get
        End Property

        Friend ReadOnly Property ccal() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue35")
            End Get
        End Property

        Friend ReadOnly Property ccam() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue36")
            End Get
        End Property

        Friend ReadOnly Property ccan() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue37")
            End Get
        End Property

        Friend ReadOnly Property ccao() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue38")
            End Get
        End Property

        Friend ReadOnly Property ccap() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue39")
            End Get
        End Property

        Friend ReadOnly Property ccaq() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue40")
            End Get
        End Property

        Friend ReadOnly Property ccar() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue41")
            End Get
        End Property

        Friend ReadOnly Property ccas() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue42")
            End Get
        End Property

        Friend ReadOnly Property ccat() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue43")
            End Get
        End Property

        Friend ReadOnly Property ccau() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue44")
            End Get
        End Property

        Friend ReadOnly Property ccav() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue45")
            End Get
        End Property

        Friend ReadOnly Property ccaw() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue46")
            End Get
        End Property

        ''' <summary>
        ''' ccax returns AmountValue04 at index 52, and ccay returns TextValue47 at index 53.
        ''' </summary>
        Friend ReadOnly Property ccax() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue04")
            End Get
        End Property

        Friend ReadOnly Property ccay() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextValue47")
            End Get
        End Property

        Friend ReadOnly Property ccaz() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue05")
            End Get
        End Property

        Friend ReadOnly Property ccba() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue06")
            End Get
        End Property

        Friend ReadOnly Property ccbb() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue07")
            End Get
        End Property

        Friend ReadOnly Property ccbc() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue08")
            End Get
        End Property

        ''' <summary>
        ''' ccbd returns AmountValue09, the last column, at index 58.
        ''' </summary>
        Friend ReadOnly Property ccbd() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("AmountValue09")
            End Get
        End Property
    End Class

    ''' <summary>The table of RecordRow3: src holds neither its class nor its columns, so it takes the columns its row reads, under the row's names.</summary>
    Public Class ColumnIndexes3
        Inherits Global.System.Data.TypedTableBase(Of RecordRow3)

        ''' <summary>
        ''' Names the table View_CustInvoiceDetail_Privoto, then InitClass creates its 59 columns
        ''' between BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "View_CustInvoiceDetail_Privoto"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies identity without running InitClass, so the table has no columns and the accessors
        ''' below return Nothing.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
        End Sub

        ''' <summary>
        ''' Adds 59 columns: 34 Double Measure columns, 6 Integer Number columns, 16 String Text
        ''' columns, one Byte() Payload column and two Date Moment columns. The order fixes each
        ''' index; for example, TextSix is at 12 and MeasureSeven follows at 13.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("MeasureOne", GetType(Double))
            MyBase.Columns.Add("MeasureTwo", GetType(Double))
            MyBase.Columns.Add("MeasureThree", GetType(Double))
            MyBase.Columns.Add("MeasureFour", GetType(Double))
            MyBase.Columns.Add("MeasureFive", GetType(Double))
            MyBase.Columns.Add("MeasureSix", GetType(Double))
            MyBase.Columns.Add("NumberOne", GetType(Integer))
            MyBase.Columns.Add("TextOne", GetType(String))
            MyBase.Columns.Add("TextTwo", GetType(String))
            MyBase.Columns.Add("TextThree", GetType(String))
            MyBase.Columns.Add("TextFour", GetType(String))
            MyBase.Columns.Add("TextFive", GetType(String))
            MyBase.Columns.Add("TextSix", GetType(String))
            MyBase.Columns.Add("MeasureSeven", GetType(Double))
            MyBase.Columns.Add("MeasureEight", GetType(Double))
            MyBase.Columns.Add("TextSeven", GetType(String))
            MyBase.Columns.Add("MeasureNine", GetType(Double))
            MyBase.Columns.Add("MeasureTen", GetType(Double))
            MyBase.Columns.Add("TextEight", GetType(String))
            MyBase.Columns.Add("TextNine", GetType(String))
            ' Payload, at index 20, holds one whole byte array per row and is DBNull until a value
            ' is set.
            MyBase.Columns.Add("Payload", GetType(Byte()))
            MyBase.Columns.Add("NumberTwo", GetType(Integer))
            MyBase.Columns.Add("NumberThree", GetType(Integer))
            ' MomentOne is at index 23 and MomentTwo at 27. Both hold DateTime values.
            MyBase.Columns.Add("MomentOne", GetType(Date))
            MyBase.Columns.Add("NumberFour", GetType(Integer))
            MyBase.Columns.Add("NumberFive", GetType(Integer))
            MyBase.Columns.Add("TextTen", GetType(String))
            MyBase.Columns.Add("MomentTwo", GetType(Date))
            MyBase.Columns.Add("TextEleven", GetType(String))
            MyBase.Columns.Add("TextTwelve", GetType(String))
            MyBase.Columns.Add("NumberSix", GetType(Integer))
            MyBase.Columns.Add("TextThirteen", GetType(String))
            MyBase.Columns.Add("TextFourteen", GetType(String))
            MyBase.Columns.Add("TextFifteen", GetType(String))
            MyBase.Columns.Add("TextSixteen", GetType(String))
            ' MeasureEleven to MeasureThirtyFour, 24 Double columns at indexes 35 to 58, close the
            ' table.
            MyBase.Columns.Add("MeasureEleven", GetType(Double))
            MyBase.Columns.Add("MeasureTwelve", GetType(Double))
            MyBase.Columns.Add("MeasureThirteen", GetType(Double))
            MyBase.Columns.Add("MeasureFourteen", GetType(Double))
            MyBase.Columns.Add("MeasureFifteen", GetType(Double))
            MyBase.Columns.Add("MeasureSixteen", GetType(Double))
            MyBase.Columns.Add("MeasureSeventeen", GetType(Double))
            MyBase.Columns.Add("MeasureEighteen", GetType(Double))
            MyBase.Columns.Add("MeasureNineteen", GetType(Double))
            MyBase.Columns.Add("MeasureTwenty", GetType(Double))
            MyBase.Columns.Add("MeasureTwentyOne", GetType(Double))
            MyBase.Columns.Add("MeasureTwentyTwo", GetType(Double))
            MyBase.Columns.Add("MeasureTwentyThree", GetType(Double))
            MyBase.Columns.Add("MeasureTwentyFour", GetType(Double))
            MyBase.Columns.Add("MeasureTwentyFive", GetType(Double))
            MyBase.Columns.Add("MeasureTwentySix", GetType(Double))
            MyBase.Columns.Add("MeasureTwentySeven", GetType(Double))
            MyBase.Columns.Add("MeasureTwentyEight", GetType(Double))
            MyBase.Columns.Add("MeasureTwentyNine", GetType(Double))
            MyBase.Columns.Add("MeasureThirty", GetType(Double))
            MyBase.Columns.Add("MeasureThirtyOne", GetType(Double))
            MyBase.Columns.Add("MeasureThirtyTwo", GetType(Double))
            MyBase.Columns.Add("MeasureThirtyThree", GetType(Double))
            MyBase.Columns.Add("MeasureThirtyFour", GetType(Double))
        End Sub

        ''' <summary>
        ''' Empty because no column is kept in a field. Each accessor looks its column up by name on
        ''' every call.
        ''' </summary>
        Friend Sub InitVars()
        End Sub

        ''' <summary>
        ''' Every row of this table is a RecordRow3, whose constructor casts the table back to
        ''' ColumnIndexes3.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RecordRow3(builder)
        End Function

        ''' <summary>
        ''' Names RecordRow3, matching NewRowFromBuilder and the TypedTableBase type argument.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RecordRow3)
        End Function

        ''' <summary>
        ''' Each accessor below does a fresh lookup by name, so it follows the current columns and
        ''' returns Nothing for a name that is gone. MeasureOneColumn returns index 0.
        ''' </summary>
        Friend ReadOnly Property MeasureOneColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureOne")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwoColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwo")
            End Get
        End Property

        Friend ReadOnly Property MeasureThreeColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureThree")
            End Get
        End Property

        Friend ReadOnly Property MeasureFourColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureFour")
            End Get
        End Property

        Friend ReadOnly Property MeasureFiveColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureFive")
            End Get
        End Property

        Friend ReadOnly Property MeasureSixColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureSix")
            End Get
        End Property

        ''' <summary>
        ''' NumberOneColumn returns the first Integer column, at index 6.
        ''' </summary>
        Friend ReadOnly Property NumberOneColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("NumberOne")
            End Get
        End Property

        Friend ReadOnly Property TextOneColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextOne")
            End Get
        End Property

        Friend ReadOnly Property TextTwoColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextTwo")
            End Get
        End Property

        Friend ReadOnly Property TextThreeColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextThree")
            End Get
        End Property

        Friend ReadOnly Property TextFourColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextFour")
            End Get
        End Property

        Friend ReadOnly Property TextFiveColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextFive")
            End Get
        End Property

        Friend ReadOnly Property TextSixColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextSix")
            End Get
        End Property

        Friend ReadOnly Property MeasureSevenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureSeven")
            End Get
        End Property

        Friend ReadOnly Property MeasureEightColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureEight")
            End Get
        End Property

        Friend ReadOnly Property TextSevenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextSeven")
            End Get
        End Property

        Friend ReadOnly Property MeasureNineColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureNine")
            End Get
        End Property

        Friend ReadOnly Property MeasureTenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTen")
            End Get
        End Property

        Friend ReadOnly Property TextEightColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextEight")
            End Get
        End Property

        Friend ReadOnly Property TextNineColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextNine")
            End Get
        End Property

        ''' <summary>
        ''' PayloadColumn returns the Byte() column at index 20.
        ''' </summary>
        Friend ReadOnly Property PayloadColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("Payload")
            End Get
        End Property

        Friend ReadOnly Property NumberTwoColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("NumberTwo")
            End Get
        End Property

        Friend ReadOnly Property NumberThreeColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("NumberThree")
            End Get
        End Property

        ''' <summary>
        ''' MomentOneColumn returns the first Date column, at index 23.
        ''' </summary>
        Friend ReadOnly Property MomentOneColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MomentOne")
            End Get
        End Property

        Friend ReadOnly Property NumberFourColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("NumberFour")
            End Get
        End Property

        Friend ReadOnly Property NumberFiveColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("NumberFive")
            End Get
        End Property

        Friend ReadOnly Property TextTenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextTen")
            End Get
        End Property

        Friend ReadOnly Property MomentTwoColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MomentTwo")
            End Get
        End Property

        Friend ReadOnly Property TextElevenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextEleven")
            End Get
        End Property

        Friend ReadOnly Property TextTwelveColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextTwelve")
            End Get
        End Property

        Friend ReadOnly Property NumberSixColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("NumberSix")
            End Get
        End Property

        Friend ReadOnly Property TextThirteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextThirteen")
            End Get
        End Property

        Friend ReadOnly Property TextFourteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextFourteen")
            End Get
        End Property

        Friend ReadOnly Property TextFifteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextFifteen")
            End Get
        End Property

        Friend ReadOnly Property TextSixteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("TextSixteen")
            End Get
        End Property

        Friend ReadOnly Property MeasureElevenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureEleven")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwelveColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwelve")
            End Get
        End Property

        Friend ReadOnly Property MeasureThirteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureThirteen")
            End Get
        End Property

        Friend ReadOnly Property MeasureFourteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureFourteen")
            End Get
        End Property

        Friend ReadOnly Property MeasureFifteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureFifteen")
            End Get
        End Property

        Friend ReadOnly Property MeasureSixteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureSixteen")
            End Get
        End Property

        Friend ReadOnly Property MeasureSeventeenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureSeventeen")
            End Get
        End Property

        Friend ReadOnly Property MeasureEighteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureEighteen")
            End Get
        End Property

        Friend ReadOnly Property MeasureNineteenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureNineteen")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentyColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwenty")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentyOneColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentyOne")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentyTwoColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentyTwo")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentyThreeColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentyThree")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentyFourColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentyFour")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentyFiveColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentyFive")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentySixColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentySix")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentySevenColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentySeven")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentyEightColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentyEight")
            End Get
        End Property

        Friend ReadOnly Property MeasureTwentyNineColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureTwentyNine")
            End Get
        End Property

        Friend ReadOnly Property MeasureThirtyColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureThirty")
            End Get
        End Property

        Friend ReadOnly Property MeasureThirtyOneColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureThirtyOne")
            End Get
        End Property

        Friend ReadOnly Property MeasureThirtyTwoColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureThirtyTwo")
            End Get
        End Property

        Friend ReadOnly Property MeasureThirtyThreeColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureThirtyThree")
            End Get
        End Property

        ''' <summary>
        ''' MeasureThirtyFourColumn returns the last column, at index 58.
        ''' </summary>
        Friend ReadOnly Property MeasureThirtyFourColumn() As Global.System.Data.DataColumn
            Get
                Return MyBase.Columns("MeasureThirtyFour")
            End Get
        End Property
    End Class

    Partial Public Class SalesRow

        ''' <summary>
        ''' The base constructor attaches the row to its table, so Me.Table is usable on the next
        ''' line. DataRowBuilder has no public constructor, so rows of this class are made only
        ''' through a table's row factory.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table, cast to RecordTable, once at construction. The cast throws
            ' InvalidCastException if the row belongs to a table of another class, which
            ' RecordTable.NewRowFromBuilder rules out for the rows it creates.
            Me._columns = CType(Me.Table,RecordTable)
        End Sub
    End Class

    Partial Public Class RecordRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as ColumnIndexes. ColumnIndexes.NewRowFromBuilder creates
            ' RecordRow, so the cast holds for its rows.
            Me._columnIndexes = CType(Me.Table,ColumnIndexes)
        End Sub
    End Class

    Partial Public Class SalesRow2

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as ColumnIndexes2. The cast holds for rows made by
            ' ColumnIndexes2.NewRowFromBuilder.
            Me._columnIndexes = CType(Me.Table,ColumnIndexes2)
        End Sub
    End Class

    Partial Public Class SalesInvoiceRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as RecordTable3. The cast holds for rows made by
            ' RecordTable3.NewRowFromBuilder.
            Me._valueTable = CType(Me.Table,RecordTable3)
        End Sub
    End Class

    Partial Public Class ChallanEntryRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as ColumnMap. A ChallanEntryRow built for a table of any
            ' other class fails here with InvalidCastException.
            Me._columns = CType(Me.Table,ColumnMap)
        End Sub
    End Class

    Partial Public Class LorryReceiptRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as LorryReceiptDataTable, under the same cast rule as the
            ' other row classes.
            Me._columnIndexes = CType(Me.Table,LorryReceiptDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' A plain DataRow subclass that caches no table. Its values are read through DataRow's own
    ''' indexers.
    ''' </summary>
    Public Class ChallanRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Partial Public Class RecordRow2

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as RecordTable2. The cast holds for rows made by
            ' RecordTable2.NewRowFromBuilder.
            Me._table = CType(Me.Table,RecordTable2)
        End Sub
    End Class

    Partial Public Class RecordRow3

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as ColumnIndexes3. The cast holds for rows made by
            ' ColumnIndexes3.NewRowFromBuilder.
            Me._columnIndexes = CType(Me.Table,ColumnIndexes3)
        End Sub
    End Class

    ''' <summary>
    ''' The handler signature for ColumnMap's three row events: sender plus a
    ''' ChallanEntryRowChangeEvent.
    ''' </summary>
    Public Delegate Sub ChallanEntryRowChangeEventHandler(ByVal sender As Object, ByVal e As ChallanEntryRowChangeEvent)

    ''' <summary>
    ''' Event arguments that pair a ChallanEntryRow with the DataRowAction that happened to it. Both
    ''' values are fixed at construction.
    ''' </summary>
    Public Class ChallanEntryRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The row the event is about, stored as passed, including Nothing.
        ''' </summary>
        Private eventRow As ChallanEntryRow

        ''' <summary>
        ''' The kind of change, such as Add, Change or Delete, as given by the code that raises the
        ''' event.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both arguments unchecked, so a Nothing row is kept as Nothing.
        ''' </summary>
        Public Sub New(ByVal row As ChallanEntryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class

    ''' <summary>
    ''' The handler signature for ChallanDataTable's row event: sender plus a ChallanRowChangeEvent.
    ''' </summary>
    Public Delegate Sub ChallanRowChangeEventHandler(ByVal sender As Object, ByVal e As ChallanRowChangeEvent)

    ''' <summary>
    ''' Event arguments that pair a ChallanRow with a DataRowAction. They have the same shape as
    ''' ChallanEntryRowChangeEvent, but the row type differs.
    ''' </summary>
    Public Class ChallanRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ChallanRow

        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row and action unchecked, so both are fixed from construction on.
        ''' </summary>
        Public Sub New(ByVal row As ChallanRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
End Class
