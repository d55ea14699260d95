Option Strict Off
Option Explicit On

Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        Me._schemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            Dim schemaReader As Global.System.Xml.XmlTextReader = New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
            schemaReader.XmlResolver = Nothing
            ds.ReadXmlSchema(schemaReader)
            If (Not (ds.Tables("CashReceipt")) Is Nothing) Then
                Me.Tables.Add(New CashReceiptTable(ds.Tables("CashReceipt")))
            End If
            If (Not (ds.Tables("ProWiseMonthlySales")) Is Nothing) Then
                Me.Tables.Add(New ProWiseMonthlySalesTable(ds.Tables("ProWiseMonthlySales")))
            End If
            If (Not (ds.Tables("ProWiseSales")) Is Nothing) Then
                Me.Tables.Add(New ProWiseSalesTable(ds.Tables("ProWiseSales")))
            End If
            If (Not (ds.Tables("InvoiceWiseSales")) Is Nothing) Then
                Me.Tables.Add(New InvoiceWiseSalesTable(ds.Tables("InvoiceWiseSales")))
            End If
            If (Not (ds.Tables("PartyProductWiseSales")) Is Nothing) Then
                Me.Tables.Add(New PartyProductWiseSalesTable(ds.Tables("PartyProductWiseSales")))
            End If
            If (Not (ds.Tables("MonthWiseSalesSummary")) Is Nothing) Then
                Me.Tables.Add(New MonthWiseSalesSummaryTable(ds.Tables("MonthWiseSalesSummary")))
            End If
            If (Not (ds.Tables("SalesTypeWiseSummary")) Is Nothing) Then
                Me.Tables.Add(New SalesTypeWiseSummaryTable(ds.Tables("SalesTypeWiseSummary")))
            End If
            If (Not (ds.Tables("PartyProductWisePurchase")) Is Nothing) Then
                Me.Tables.Add(New PartyProductWisePurchaseTable(ds.Tables("PartyProductWisePurchase")))
            End If
            If (Not (ds.Tables("ProWisePurchase")) Is Nothing) Then
                Me.Tables.Add(New ProWisePurchaseTable(ds.Tables("ProWisePurchase")))
            End If
            If (Not (ds.Tables("ProWiseMonthlyPurchase")) Is Nothing) Then
                Me.Tables.Add(New ProWiseMonthlyPurchaseTable(ds.Tables("ProWiseMonthlyPurchase")))
            End If
            If (Not (ds.Tables("LedgerSummary")) Is Nothing) Then
                Me.Tables.Add(New LedgerSummaryTable(ds.Tables("LedgerSummary")))
            End If
            If (Not (ds.Tables("View_LREntry")) Is Nothing) Then
                Me.Tables.Add(New ViewLrEntryTable(ds.Tables("View_LREntry")))
            End If
            If (Not (ds.Tables("View_FreightAdviceEntry")) Is Nothing) Then
                Me.Tables.Add(New ViewFreightAdviceEntryTable(ds.Tables("View_FreightAdviceEntry")))
            End If
            If (Not (ds.Tables("View_OutwardFreightPayment")) Is Nothing) Then
                Me.Tables.Add(New ViewOutwardFreightPaymentTable(ds.Tables("View_OutwardFreightPayment")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail")) Is Nothing) Then
                Me.Tables.Add(New RecordTable(ds.Tables("View_CustInvoiceDetail")))
            End If
            If (Not (ds.Tables("View_TripExpenses")) Is Nothing) Then
                Me.Tables.Add(New ViewTripExpensesTable(ds.Tables("View_TripExpenses")))
            End If
            If (Not (ds.Tables("View_TripExpenseTransaction")) Is Nothing) Then
                Me.Tables.Add(New ViewTripExpenseTransactionTable(ds.Tables("View_TripExpenseTransaction")))
            End If
            If (Not (ds.Tables("View_BankTransaction")) Is Nothing) Then
                Me.Tables.Add(New ViewBankTransactionTable(ds.Tables("View_BankTransaction")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail_Syrodex_oLD")) Is Nothing) Then
                Me.Tables.Add(New ColumnIndexes(ds.Tables("View_CustInvoiceDetail_Syrodex_oLD")))
            End If
            If (Not (ds.Tables("View_LedgerAcRpt")) Is Nothing) Then
                Me.Tables.Add(New ViewLedgerAcRptTable(ds.Tables("View_LedgerAcRpt")))
            End If
            If (Not (ds.Tables("View_BankTransactionRcvd")) Is Nothing) Then
                Me.Tables.Add(New ViewBankTransactionRcvdTable(ds.Tables("View_BankTransactionRcvd")))
            End If
            If (Not (ds.Tables("View_BankTransactionPaid")) Is Nothing) Then
                Me.Tables.Add(New ViewBankTransactionPaidTable(ds.Tables("View_BankTransactionPaid")))
            End If
            If (Not (ds.Tables("View_TDS_Paid")) Is Nothing) Then
                Me.Tables.Add(New ViewTdsPaidTable(ds.Tables("View_TDS_Paid")))
            End If
            If (Not (ds.Tables("View_TDS_Received")) Is Nothing) Then
                Me.Tables.Add(New ViewTdsReceivedTable(ds.Tables("View_TDS_Received")))
            End If
            If (Not (ds.Tables("LedgerAccountReport")) Is Nothing) Then
                Me.Tables.Add(New LedgerAccountReportTable(ds.Tables("LedgerAccountReport")))
            End If
            If (Not (ds.Tables("View_Sales")) Is Nothing) Then
                Me.Tables.Add(New ViewSalesTable(ds.Tables("View_Sales")))
            End If
            If (Not (ds.Tables("BalanceSheet_Summary")) Is Nothing) Then
                Me.Tables.Add(New BalanceSheetSummaryTable(ds.Tables("BalanceSheet_Summary")))
            End If
            If (Not (ds.Tables("BalanceSheet")) Is Nothing) Then
                Me.Tables.Add(New BalanceSheetTable(ds.Tables("BalanceSheet")))
            End If
            If (Not (ds.Tables("View_PurchaseMasterOtherNew")) Is Nothing) Then
                Me.Tables.Add(New ViewPurchaseMasterOtherNewTable(ds.Tables("View_PurchaseMasterOtherNew")))
            End If
            If (Not (ds.Tables("ProfitLoss")) Is Nothing) Then
                Me.Tables.Add(New ProfitLossTable(ds.Tables("ProfitLoss")))
            End If
            If (Not (ds.Tables("ProfitLoss_Summary")) Is Nothing) Then
                Me.Tables.Add(New ProfitLossSummaryTable(ds.Tables("ProfitLoss_Summary")))
            End If
            If (Not (ds.Tables("View_TransportInvoice_Syrodex")) Is Nothing) Then
                Me.Tables.Add(New RecordTable2(ds.Tables("View_TransportInvoice_Syrodex")))
            End If
            If (Not (ds.Tables("View_JVTransaction")) Is Nothing) Then
                Me.Tables.Add(New ViewJvTransactionTable(ds.Tables("View_JVTransaction")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail_Syrodex_Annexure")) Is Nothing) Then
                Me.Tables.Add(New ColumnIndexes2(ds.Tables("View_CustInvoiceDetail_Syrodex_Annexure")))
            End If
            If (Not (ds.Tables("View_BankTransaction4DaybookRpt")) Is Nothing) Then
                Me.Tables.Add(New ViewBankTransaction4DaybookRptTable(ds.Tables("View_BankTransaction4DaybookRpt")))
            End If
            If (Not (ds.Tables("View_TransportInvoice_Syrodex_Report")) Is Nothing) Then
                Me.Tables.Add(New ViewTransportInvoiceReportTable(ds.Tables("View_TransportInvoice_Syrodex_Report")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail_Syrodex")) Is Nothing) Then
                Me.Tables.Add(New RecordTable3(ds.Tables("View_CustInvoiceDetail_Syrodex")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail_Privoto")) Is Nothing) Then
                Me.Tables.Add(New ColumnIndexes3(ds.Tables("View_CustInvoiceDetail_Privoto")))
            End If
            If (Not (ds.Tables("View_ChallanEntry")) Is Nothing) Then
                Me.Tables.Add(New ColumnMap(ds.Tables("View_ChallanEntry")))
            End If
            If (Not (ds.Tables("View_LREntry_Syrodex")) Is Nothing) Then
                Me.Tables.Add(New PageTable(ds.Tables("View_LREntry_Syrodex")))
            End If
            If (Not (ds.Tables("View_LRPrint")) Is Nothing) Then
                Me.Tables.Add(New LorryReceiptDataTable(ds.Tables("View_LRPrint")))
            End If
            If (Not (ds.Tables("View_ChallanEntry_National")) Is Nothing) Then
                Me.Tables.Add(New ChallanDataTable(ds.Tables("View_ChallanEntry_National")))
            End If
            If (Not (ds.Tables("View_VehicleTransaction")) Is Nothing) Then
                Me.Tables.Add(New ViewVehicleTransactionTable(ds.Tables("View_VehicleTransaction")))
            End If
            If (Not (ds.Tables("View_VehicleDetail")) Is Nothing) Then
                Me.Tables.Add(New ViewVehicleDetailTable(ds.Tables("View_VehicleDetail")))
            End If
            If (Not (ds.Tables("View_Reminders")) Is Nothing) Then
                Me.Tables.Add(New ViewRemindersTable(ds.Tables("View_Reminders")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Dim ownSchemaReader As Global.System.Xml.XmlTextReader = New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
            ownSchemaReader.XmlResolver = Nothing
            Me.ReadXmlSchema(ownSchemaReader)
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As TypedDataSet = CType(MyBase.Clone,TypedDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("CashReceipt")) Is Nothing) Then
                Me.Tables.Add(New CashReceiptTable(ds.Tables("CashReceipt")))
            End If
            If (Not (ds.Tables("ProWiseMonthlySales")) Is Nothing) Then
                Me.Tables.Add(New ProWiseMonthlySalesTable(ds.Tables("ProWiseMonthlySales")))
            End If
            If (Not (ds.Tables("ProWiseSales")) Is Nothing) Then
                Me.Tables.Add(New ProWiseSalesTable(ds.Tables("ProWiseSales")))
            End If
            If (Not (ds.Tables("InvoiceWiseSales")) Is Nothing) Then
                Me.Tables.Add(New InvoiceWiseSalesTable(ds.Tables("InvoiceWiseSales")))
            End If
            If (Not (ds.Tables("PartyProductWiseSales")) Is Nothing) Then
                Me.Tables.Add(New PartyProductWiseSalesTable(ds.Tables("PartyProductWiseSales")))
            End If
            If (Not (ds.Tables("MonthWiseSalesSummary")) Is Nothing) Then
                Me.Tables.Add(New MonthWiseSalesSummaryTable(ds.Tables("MonthWiseSalesSummary")))
            End If
            If (Not (ds.Tables("SalesTypeWiseSummary")) Is Nothing) Then
                Me.Tables.Add(New SalesTypeWiseSummaryTable(ds.Tables("SalesTypeWiseSummary")))
            End If
            If (Not (ds.Tables("PartyProductWisePurchase")) Is Nothing) Then
                Me.Tables.Add(New PartyProductWisePurchaseTable(ds.Tables("PartyProductWisePurchase")))
            End If
            If (Not (ds.Tables("ProWisePurchase")) Is Nothing) Then
                Me.Tables.Add(New ProWisePurchaseTable(ds.Tables("ProWisePurchase")))
            End If
            If (Not (ds.Tables("ProWiseMonthlyPurchase")) Is Nothing) Then
                Me.Tables.Add(New ProWiseMonthlyPurchaseTable(ds.Tables("ProWiseMonthlyPurchase")))
            End If
            If (Not (ds.Tables("LedgerSummary")) Is Nothing) Then
                Me.Tables.Add(New LedgerSummaryTable(ds.Tables("LedgerSummary")))
            End If
            If (Not (ds.Tables("View_LREntry")) Is Nothing) Then
                Me.Tables.Add(New ViewLrEntryTable(ds.Tables("View_LREntry")))
            End If
            If (Not (ds.Tables("View_FreightAdviceEntry")) Is Nothing) Then
                Me.Tables.Add(New ViewFreightAdviceEntryTable(ds.Tables("View_FreightAdviceEntry")))
            End If
            If (Not (ds.Tables("View_OutwardFreightPayment")) Is Nothing) Then
                Me.Tables.Add(New ViewOutwardFreightPaymentTable(ds.Tables("View_OutwardFreightPayment")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail")) Is Nothing) Then
                Me.Tables.Add(New RecordTable(ds.Tables("View_CustInvoiceDetail")))
            End If
            If (Not (ds.Tables("View_TripExpenses")) Is Nothing) Then
                Me.Tables.Add(New ViewTripExpensesTable(ds.Tables("View_TripExpenses")))
            End If
            If (Not (ds.Tables("View_TripExpenseTransaction")) Is Nothing) Then
                Me.Tables.Add(New ViewTripExpenseTransactionTable(ds.Tables("View_TripExpenseTransaction")))
            End If
            If (Not (ds.Tables("View_BankTransaction")) Is Nothing) Then
                Me.Tables.Add(New ViewBankTransactionTable(ds.Tables("View_BankTransaction")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail_Syrodex_oLD")) Is Nothing) Then
                Me.Tables.Add(New ColumnIndexes(ds.Tables("View_CustInvoiceDetail_Syrodex_oLD")))
            End If
            If (Not (ds.Tables("View_LedgerAcRpt")) Is Nothing) Then
                Me.Tables.Add(New ViewLedgerAcRptTable(ds.Tables("View_LedgerAcRpt")))
            End If
            If (Not (ds.Tables("View_BankTransactionRcvd")) Is Nothing) Then
                Me.Tables.Add(New ViewBankTransactionRcvdTable(ds.Tables("View_BankTransactionRcvd")))
            End If
            If (Not (ds.Tables("View_BankTransactionPaid")) Is Nothing) Then
                Me.Tables.Add(New ViewBankTransactionPaidTable(ds.Tables("View_BankTransactionPaid")))
            End If
            If (Not (ds.Tables("View_TDS_Paid")) Is Nothing) Then
                Me.Tables.Add(New ViewTdsPaidTable(ds.Tables("View_TDS_Paid")))
            End If
            If (Not (ds.Tables("View_TDS_Received")) Is Nothing) Then
                Me.Tables.Add(New ViewTdsReceivedTable(ds.Tables("View_TDS_Received")))
            End If
            If (Not (ds.Tables("LedgerAccountReport")) Is Nothing) Then
                Me.Tables.Add(New LedgerAccountReportTable(ds.Tables("LedgerAccountReport")))
            End If
            If (Not (ds.Tables("View_Sales")) Is Nothing) Then
                Me.Tables.Add(New ViewSalesTable(ds.Tables("View_Sales")))
            End If
            If (Not (ds.Tables("BalanceSheet_Summary")) Is Nothing) Then
                Me.Tables.Add(New BalanceSheetSummaryTable(ds.Tables("BalanceSheet_Summary")))
            End If
            If (Not (ds.Tables("BalanceSheet")) Is Nothing) Then
                Me.Tables.Add(New BalanceSheetTable(ds.Tables("BalanceSheet")))
            End If
            If (Not (ds.Tables("View_PurchaseMasterOtherNew")) Is Nothing) Then
                Me.Tables.Add(New ViewPurchaseMasterOtherNewTable(ds.Tables("View_PurchaseMasterOtherNew")))
            End If
            If (Not (ds.Tables("ProfitLoss")) Is Nothing) Then
                Me.Tables.Add(New ProfitLossTable(ds.Tables("ProfitLoss")))
            End If
            If (Not (ds.Tables("ProfitLoss_Summary")) Is Nothing) Then
                Me.Tables.Add(New ProfitLossSummaryTable(ds.Tables("ProfitLoss_Summary")))
            End If
            If (Not (ds.Tables("View_TransportInvoice_Syrodex")) Is Nothing) Then
                Me.Tables.Add(New RecordTable2(ds.Tables("View_TransportInvoice_Syrodex")))
            End If
            If (Not (ds.Tables("View_JVTransaction")) Is Nothing) Then
                Me.Tables.Add(New ViewJvTransactionTable(ds.Tables("View_JVTransaction")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail_Syrodex_Annexure")) Is Nothing) Then
                Me.Tables.Add(New ColumnIndexes2(ds.Tables("View_CustInvoiceDetail_Syrodex_Annexure")))
            End If
            If (Not (ds.Tables("View_BankTransaction4DaybookRpt")) Is Nothing) Then
                Me.Tables.Add(New ViewBankTransaction4DaybookRptTable(ds.Tables("View_BankTransaction4DaybookRpt")))
            End If
            If (Not (ds.Tables("View_TransportInvoice_Syrodex_Report")) Is Nothing) Then
                Me.Tables.Add(New ViewTransportInvoiceReportTable(ds.Tables("View_TransportInvoice_Syrodex_Report")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail_Syrodex")) Is Nothing) Then
                Me.Tables.Add(New RecordTable3(ds.Tables("View_CustInvoiceDetail_Syrodex")))
            End If
            If (Not (ds.Tables("View_CustInvoiceDetail_Privoto")) Is Nothing) Then
                Me.Tables.Add(New ColumnIndexes3(ds.Tables("View_CustInvoiceDetail_Privoto")))
            End If
            If (Not (ds.Tables("View_ChallanEntry")) Is Nothing) Then
                Me.Tables.Add(New ColumnMap(ds.Tables("View_ChallanEntry")))
            End If
            If (Not (ds.Tables("View_LREntry_Syrodex")) Is Nothing) Then
                Me.Tables.Add(New PageTable(ds.Tables("View_LREntry_Syrodex")))
            End If
            If (Not (ds.Tables("View_LRPrint")) Is Nothing) Then
                Me.Tables.Add(New LorryReceiptDataTable(ds.Tables("View_LRPrint")))
            End If
            If (Not (ds.Tables("View_ChallanEntry_National")) Is Nothing) Then
                Me.Tables.Add(New ChallanDataTable(ds.Tables("View_ChallanEntry_National")))
            End If
            If (Not (ds.Tables("View_VehicleTransaction")) Is Nothing) Then
                Me.Tables.Add(New ViewVehicleTransactionTable(ds.Tables("View_VehicleTransaction")))
            End If
            If (Not (ds.Tables("View_VehicleDetail")) Is Nothing) Then
                Me.Tables.Add(New ViewVehicleDetailTable(ds.Tables("View_VehicleDetail")))
            End If
            If (Not (ds.Tables("View_Reminders")) Is Nothing) Then
                Me.Tables.Add(New ViewRemindersTable(ds.Tables("View_Reminders")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCashReceipt = CType(MyBase.Tables("CashReceipt"),CashReceiptTable)
        If (initTable = true) Then
            If (Not (Me.tableCashReceipt) Is Nothing) Then
                Me.tableCashReceipt.InitVars
            End If
        End If
        Me.tableProWiseMonthlySales = CType(MyBase.Tables("ProWiseMonthlySales"),ProWiseMonthlySalesTable)
        If (initTable = true) Then
            If (Not (Me.tableProWiseMonthlySales) Is Nothing) Then
                Me.tableProWiseMonthlySales.InitVars
            End If
        End If
        Me.tableProWiseSales = CType(MyBase.Tables("ProWiseSales"),ProWiseSalesTable)
        If (initTable = true) Then
            If (Not (Me.tableProWiseSales) Is Nothing) Then
                Me.tableProWiseSales.InitVars
            End If
        End If
        Me.tableInvoiceWiseSales = CType(MyBase.Tables("InvoiceWiseSales"),InvoiceWiseSalesTable)
        If (initTable = true) Then
            If (Not (Me.tableInvoiceWiseSales) Is Nothing) Then
                Me.tableInvoiceWiseSales.InitVars
            End If
        End If
        Me.tablePartyProductWiseSales = CType(MyBase.Tables("PartyProductWiseSales"),PartyProductWiseSalesTable)
        If (initTable = true) Then
            If (Not (Me.tablePartyProductWiseSales) Is Nothing) Then
                Me.tablePartyProductWiseSales.InitVars
            End If
        End If
        Me.tableMonthWiseSalesSummary = CType(MyBase.Tables("MonthWiseSalesSummary"),MonthWiseSalesSummaryTable)
        If (initTable = true) Then
            If (Not (Me.tableMonthWiseSalesSummary) Is Nothing) Then
                Me.tableMonthWiseSalesSummary.InitVars
            End If
        End If
        Me.tableSalesTypeWiseSummary = CType(MyBase.Tables("SalesTypeWiseSummary"),SalesTypeWiseSummaryTable)
        If (initTable = true) Then
            If (Not (Me.tableSalesTypeWiseSummary) Is Nothing) Then
                Me.tableSalesTypeWiseSummary.InitVars
            End If
        End If
        Me.tablePartyProductWisePurchase = CType(MyBase.Tables("PartyProductWisePurchase"),PartyProductWisePurchaseTable)
        If (initTable = true) Then
            If (Not (Me.tablePartyProductWisePurchase) Is Nothing) Then
                Me.tablePartyProductWisePurchase.InitVars
            End If
        End If
        Me.tableProWisePurchase = CType(MyBase.Tables("ProWisePurchase"),ProWisePurchaseTable)
        If (initTable = true) Then
            If (Not (Me.tableProWisePurchase) Is Nothing) Then
                Me.tableProWisePurchase.InitVars
            End If
        End If
        Me.tableProWiseMonthlyPurchase = CType(MyBase.Tables("ProWiseMonthlyPurchase"),ProWiseMonthlyPurchaseTable)
        If (initTable = true) Then
            If (Not (Me.tableProWiseMonthlyPurchase) Is Nothing) Then
                Me.tableProWiseMonthlyPurchase.InitVars
            End If
        End If
        Me.tableLedgerSummary = CType(MyBase.Tables("LedgerSummary"),LedgerSummaryTable)
        If (initTable = true) Then
            If (Not (Me.tableLedgerSummary) Is Nothing) Then
                Me.tableLedgerSummary.InitVars
            End If
        End If
        Me.tableView_LREntry = CType(MyBase.Tables("View_LREntry"),ViewLrEntryTable)
        If (initTable = true) Then
            If (Not (Me.tableView_LREntry) Is Nothing) Then
                Me.tableView_LREntry.InitVars
            End If
        End If
        Me.tableView_FreightAdviceEntry = CType(MyBase.Tables("View_FreightAdviceEntry"),ViewFreightAdviceEntryTable)
        If (initTable = true) Then
            If (Not (Me.tableView_FreightAdviceEntry) Is Nothing) Then
                Me.tableView_FreightAdviceEntry.InitVars
            End If
        End If
        Me.tableView_OutwardFreightPayment = CType(MyBase.Tables("View_OutwardFreightPayment"),ViewOutwardFreightPaymentTable)
        If (initTable = true) Then
            If (Not (Me.tableView_OutwardFreightPayment) Is Nothing) Then
                Me.tableView_OutwardFreightPayment.InitVars
            End If
        End If
        Me.tableView_CustInvoiceDetail = CType(MyBase.Tables("View_CustInvoiceDetail"),RecordTable)
        If (initTable = true) Then
            If (Not (Me.tableView_CustInvoiceDetail) Is Nothing) Then
                Me.tableView_CustInvoiceDetail.InitializeColumns
            End If
        End If
        Me.tableView_TripExpenses = CType(MyBase.Tables("View_TripExpenses"),ViewTripExpensesTable)
        If (initTable = true) Then
            If (Not (Me.tableView_TripExpenses) Is Nothing) Then
                Me.tableView_TripExpenses.InitVars
            End If
        End If
        Me.tableView_TripExpenseTransaction = CType(MyBase.Tables("View_TripExpenseTransaction"),ViewTripExpenseTransactionTable)
        If (initTable = true) Then
            If (Not (Me.tableView_TripExpenseTransaction) Is Nothing) Then
                Me.tableView_TripExpenseTransaction.InitVars
            End If
        End If
        Me.tableView_BankTransaction = CType(MyBase.Tables("View_BankTransaction"),ViewBankTransactionTable)
        If (initTable = true) Then
            If (Not (Me.tableView_BankTransaction) Is Nothing) Then
                Me.tableView_BankTransaction.InitVars
            End If
        End If
        Me.tableView_CustInvoiceDetail_Syrodex_oLD = CType(MyBase.Tables("View_CustInvoiceDetail_Syrodex_oLD"),ColumnIndexes)
        If (initTable = true) Then
            If (Not (Me.tableView_CustInvoiceDetail_Syrodex_oLD) Is Nothing) Then
                Me.tableView_CustInvoiceDetail_Syrodex_oLD.InitVars
            End If
        End If
        Me.tableView_LedgerAcRpt = CType(MyBase.Tables("View_LedgerAcRpt"),ViewLedgerAcRptTable)
        If (initTable = true) Then
            If (Not (Me.tableView_LedgerAcRpt) Is Nothing) Then
                Me.tableView_LedgerAcRpt.InitVars
            End If
        End If
        Me.tableView_BankTransactionRcvd = CType(MyBase.Tables("View_BankTransactionRcvd"),ViewBankTransactionRcvdTable)
        If (initTable = true) Then
            If (Not (Me.tableView_BankTransactionRcvd) Is Nothing) Then
                Me.tableView_BankTransactionRcvd.InitVars
            End If
        End If
        Me.tableView_BankTransactionPaid = CType(MyBase.Tables("View_BankTransactionPaid"),ViewBankTransactionPaidTable)
        If (initTable = true) Then
            If (Not (Me.tableView_BankTransactionPaid) Is Nothing) Then
                Me.tableView_BankTransactionPaid.InitVars
            End If
        End If
        Me.tableView_TDS_Paid = CType(MyBase.Tables("View_TDS_Paid"),ViewTdsPaidTable)
        If (initTable = true) Then
            If (Not (Me.tableView_TDS_Paid) Is Nothing) Then
                Me.tableView_TDS_Paid.InitVars
            End If
        End If
        Me.tableView_TDS_Received = CType(MyBase.Tables("View_TDS_Received"),ViewTdsReceivedTable)
        If (initTable = true) Then
            If (Not (Me.tableView_TDS_Received) Is Nothing) Then
                Me.tableView_TDS_Received.InitVars
            End If
        End If
        Me.tableLedgerAccountReport = CType(MyBase.Tables("LedgerAccountReport"),LedgerAccountReportTable)
        If (initTable = true) Then
            If (Not (Me.tableLedgerAccountReport) Is Nothing) Then
                Me.tableLedgerAccountReport.InitVars
            End If
        End If
        Me.tableView_Sales = CType(MyBase.Tables("View_Sales"),ViewSalesTable)
        If (initTable = true) Then
            If (Not (Me.tableView_Sales) Is Nothing) Then
                Me.tableView_Sales.InitVars
            End If
        End If
        Me.tableBalanceSheet_Summary = CType(MyBase.Tables("BalanceSheet_Summary"),BalanceSheetSummaryTable)
        If (initTable = true) Then
            If (Not (Me.tableBalanceSheet_Summary) Is Nothing) Then
                Me.tableBalanceSheet_Summary.InitVars
            End If
        End If
        Me.tableBalanceSheet = CType(MyBase.Tables("BalanceSheet"),BalanceSheetTable)
        If (initTable = true) Then
            If (Not (Me.tableBalanceSheet) Is Nothing) Then
                Me.tableBalanceSheet.InitVars
            End If
        End If
        Me.tableView_PurchaseMasterOtherNew = CType(MyBase.Tables("View_PurchaseMasterOtherNew"),ViewPurchaseMasterOtherNewTable)
        If (initTable = true) Then
            If (Not (Me.tableView_PurchaseMasterOtherNew) Is Nothing) Then
                Me.tableView_PurchaseMasterOtherNew.InitVars
            End If
        End If
        Me.tableProfitLoss = CType(MyBase.Tables("ProfitLoss"),ProfitLossTable)
        If (initTable = true) Then
            If (Not (Me.tableProfitLoss) Is Nothing) Then
                Me.tableProfitLoss.InitVars
            End If
        End If
        Me.tableProfitLoss_Summary = CType(MyBase.Tables("ProfitLoss_Summary"),ProfitLossSummaryTable)
        If (initTable = true) Then
            If (Not (Me.tableProfitLoss_Summary) Is Nothing) Then
                Me.tableProfitLoss_Summary.InitVars
            End If
        End If
        Me.tableView_TransportInvoice_Syrodex = CType(MyBase.Tables("View_TransportInvoice_Syrodex"),RecordTable2)
        If (initTable = true) Then
            If (Not (Me.tableView_TransportInvoice_Syrodex) Is Nothing) Then
                Me.tableView_TransportInvoice_Syrodex.InitVars
            End If
        End If
        Me.tableView_JVTransaction = CType(MyBase.Tables("View_JVTransaction"),ViewJvTransactionTable)
        If (initTable = true) Then
            If (Not (Me.tableView_JVTransaction) Is Nothing) Then
                Me.tableView_JVTransaction.InitVars
            End If
        End If
        Me.tableView_CustInvoiceDetail_Syrodex_Annexure = CType(MyBase.Tables("View_CustInvoiceDetail_Syrodex_Annexure"),ColumnIndexes2)
        If (initTable = true) Then
            If (Not (Me.tableView_CustInvoiceDetail_Syrodex_Annexure) Is Nothing) Then
                Me.tableView_CustInvoiceDetail_Syrodex_Annexure.InitializeColumns
            End If
        End If
        Me.tableView_BankTransaction4DaybookRpt = CType(MyBase.Tables("View_BankTransaction4DaybookRpt"),ViewBankTransaction4DaybookRptTable)
        If (initTable = true) Then
            If (Not (Me.tableView_BankTransaction4DaybookRpt) Is Nothing) Then
                Me.tableView_BankTransaction4DaybookRpt.InitVars
            End If
        End If
        Me.tableView_TransportInvoice_Syrodex_Report = CType(MyBase.Tables("View_TransportInvoice_Syrodex_Report"),ViewTransportInvoiceReportTable)
        If (initTable = true) Then
            If (Not (Me.tableView_TransportInvoice_Syrodex_Report) Is Nothing) Then
                Me.tableView_TransportInvoice_Syrodex_Report.InitVars
            End If
        End If
        Me.tableView_CustInvoiceDetail_Syrodex = CType(MyBase.Tables("View_CustInvoiceDetail_Syrodex"),RecordTable3)
        If (initTable = true) Then
            If (Not (Me.tableView_CustInvoiceDetail_Syrodex) Is Nothing) Then
                Me.tableView_CustInvoiceDetail_Syrodex.InitVars
            End If
        End If
        Me.tableView_CustInvoiceDetail_Privoto = CType(MyBase.Tables("View_CustInvoiceDetail_Privoto"),ColumnIndexes3)
        If (initTable = true) Then
            If (Not (Me.tableView_CustInvoiceDetail_Privoto) Is Nothing) Then
                Me.tableView_CustInvoiceDetail_Privoto.InitVars
            End If
        End If
        Me.tableView_ChallanEntry = CType(MyBase.Tables("View_ChallanEntry"),ColumnMap)
        If (initTable = true) Then
            If (Not (Me.tableView_ChallanEntry) Is Nothing) Then
                Me.tableView_ChallanEntry.InitVars
            End If
        End If
        Me.tableView_LREntry_Syrodex = CType(MyBase.Tables("View_LREntry_Syrodex"),PageTable)
        If (initTable = true) Then
            If (Not (Me.tableView_LREntry_Syrodex) Is Nothing) Then
                Me.tableView_LREntry_Syrodex.InitVars
            End If
        End If
        Me.tableView_LRPrint = CType(MyBase.Tables("View_LRPrint"),LorryReceiptDataTable)
        If (initTable = true) Then
            If (Not (Me.tableView_LRPrint) Is Nothing) Then
                Me.tableView_LRPrint.InitLorryReceiptColumns
            End If
        End If
        Me.tableView_ChallanEntry_National = CType(MyBase.Tables("View_ChallanEntry_National"),ChallanDataTable)
        If (initTable = true) Then
            If (Not (Me.tableView_ChallanEntry_National) Is Nothing) Then
                Me.tableView_ChallanEntry_National.InitVars
            End If
        End If
        Me.tableView_VehicleTransaction = CType(MyBase.Tables("View_VehicleTransaction"),ViewVehicleTransactionTable)
        If (initTable = true) Then
            If (Not (Me.tableView_VehicleTransaction) Is Nothing) Then
                Me.tableView_VehicleTransaction.InitVars
            End If
        End If
        Me.tableView_VehicleDetail = CType(MyBase.Tables("View_VehicleDetail"),ViewVehicleDetailTable)
        If (initTable = true) Then
            If (Not (Me.tableView_VehicleDetail) Is Nothing) Then
                Me.tableView_VehicleDetail.InitVars
            End If
        End If
        Me.tableView_Reminders = CType(MyBase.Tables("View_Reminders"),ViewRemindersTable)
        If (initTable = true) Then
            If (Not (Me.tableView_Reminders) Is Nothing) Then
                Me.tableView_Reminders.InitVars
            End If
        End If
    End Sub
    
End Class
