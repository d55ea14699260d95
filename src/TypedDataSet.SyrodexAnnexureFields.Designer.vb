Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ColumnIndexes2
        Inherits Global.System.Data.TypedTableBase(Of SalesRow2)
        
        Private columnSalesId As Global.System.Data.DataColumn
        
        Private columnSalesNo As Global.System.Data.DataColumn
        
        Private columnSalesType As Global.System.Data.DataColumn
        
        Private columnInvoiceNo As Global.System.Data.DataColumn
        
        Private columnInvoiceNumber As Global.System.Data.DataColumn
        
        Private columnSalesAcType As Global.System.Data.DataColumn
        
        Private columnTIRINo As Global.System.Data.DataColumn
        
        Private columnTIRINumber As Global.System.Data.DataColumn
        
        Private columnLedgerId As Global.System.Data.DataColumn
        
        Private columnLedgerCode As Global.System.Data.DataColumn
        
        Private columnLedgerName As Global.System.Data.DataColumn
        
        Private columnCustName As Global.System.Data.DataColumn
        
        Private columnCustAdd As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnPinCode As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnPhoneNo As Global.System.Data.DataColumn
        
        Private columnMobileNo As Global.System.Data.DataColumn
        
        Private columnFaxNo As Global.System.Data.DataColumn
        
        Private columnEMail As Global.System.Data.DataColumn
        
        Private columnPANNo As Global.System.Data.DataColumn
        
        Private columnSalesInvoiceDate As Global.System.Data.DataColumn
        
        Private columnCreditdays As Global.System.Data.DataColumn
        
        Private columnSalesDueDate As Global.System.Data.DataColumn
        
        Private columnMaterialAmt As Global.System.Data.DataColumn
        
        Private columnCST_Per As Global.System.Data.DataColumn
        
        Private columnCST_Amt As Global.System.Data.DataColumn
        
        Private columnCST_AddPer As Global.System.Data.DataColumn
        
        Private columnCST_AddAmt As Global.System.Data.DataColumn
        
        Private columnVAT_Per As Global.System.Data.DataColumn
        
        Private columnVAT_Amt As Global.System.Data.DataColumn
        
        Private columnVAT_AddPer As Global.System.Data.DataColumn
        
        Private columnVAT_AddAmt As Global.System.Data.DataColumn
        
        Private columnAdjustAmt As Global.System.Data.DataColumn
        
        Private columnFreightAmt As Global.System.Data.DataColumn
        
        Private columnSalesBillAmt As Global.System.Data.DataColumn
        
        Private columnReceivedAmt As Global.System.Data.DataColumn
        
        Private columnDueAmt As Global.System.Data.DataColumn
        
        Private columnRemark1 As Global.System.Data.DataColumn
        
        Private columnRemark2 As Global.System.Data.DataColumn
        
        Private columnRemark3 As Global.System.Data.DataColumn
        
        Private columnReference As Global.System.Data.DataColumn
        
        Private columnSalesDetailId As Global.System.Data.DataColumn
        
        Private columnItemId As Global.System.Data.DataColumn
        
        Private columnTItemCode As Global.System.Data.DataColumn
        
        Private columnTItemName As Global.System.Data.DataColumn
        
        Private columnItemType As Global.System.Data.DataColumn
        
        Private columnItemCategory As Global.System.Data.DataColumn
        
        Private columnMfgName As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnUOM As Global.System.Data.DataColumn
        
        Private columnSalesRate As Global.System.Data.DataColumn
        
        Private columnItemTotal As Global.System.Data.DataColumn
        
        Private columnRemark As Global.System.Data.DataColumn
        
        Private columnImgPath As Global.System.Data.DataColumn
        
        Private columnItemImage As Global.System.Data.DataColumn
        
        Private columnPurchaseDetailId As Global.System.Data.DataColumn
        
        Private columnUId As Global.System.Data.DataColumn
        
        Private columnSrNo As Global.System.Data.DataColumn
        
        Private columnCustType As Global.System.Data.DataColumn
        
        Private columnPcs As Global.System.Data.DataColumn
        
        Private columnSys_Time As Global.System.Data.DataColumn
        
        Private columnCurrUsr As Global.System.Data.DataColumn
        
        Private columnItemTot As Global.System.Data.DataColumn
        
        Private columnDiscPer As Global.System.Data.DataColumn
        
        Private columnDiscAmt As Global.System.Data.DataColumn
        
        Private columnAQty As Global.System.Data.DataColumn
        
        Private columnAUOM As Global.System.Data.DataColumn
        
        Private columnTS_Id As Global.System.Data.DataColumn
        
        Private columnTS_Name As Global.System.Data.DataColumn
        
        Private columnTS_Percent As Global.System.Data.DataColumn
        
        Private columnTS_SurchargePercent As Global.System.Data.DataColumn
        
        Private columnVATCST As Global.System.Data.DataColumn
        
        Private columnCST_Per1 As Global.System.Data.DataColumn
        
        Private columnCST_Amt1 As Global.System.Data.DataColumn
        
        Private columnCST_AddPer1 As Global.System.Data.DataColumn
        
        Private columnCST_AddAmt1 As Global.System.Data.DataColumn
        
        Private columnVAT_Per1 As Global.System.Data.DataColumn
        
        Private columnVAT_Amt1 As Global.System.Data.DataColumn
        
        Private columnVAT_AddPer1 As Global.System.Data.DataColumn
        
        Private columnVAT_AddAmt1 As Global.System.Data.DataColumn
        
        Private columnGSTNo As Global.System.Data.DataColumn
        
        Private columnLength As Global.System.Data.DataColumn
        
        Private columnWidth As Global.System.Data.DataColumn
        
        Private columnSqMtr As Global.System.Data.DataColumn
        
        Private columnHSNCode As Global.System.Data.DataColumn
        
        Private columnTaxPer As Global.System.Data.DataColumn
        
        Private columnISalesRate As Global.System.Data.DataColumn
        
        Private columnCalcType As Global.System.Data.DataColumn
        
        Private columnSqft As Global.System.Data.DataColumn
        
        Private columnItemAmt As Global.System.Data.DataColumn
        
        Private columnL1 As Global.System.Data.DataColumn
        
        Private columnL2 As Global.System.Data.DataColumn
        
        Private columnW1 As Global.System.Data.DataColumn
        
        Private columnW2 As Global.System.Data.DataColumn
        
        Private columnB1 As Global.System.Data.DataColumn
        
        Private columnB2 As Global.System.Data.DataColumn
        
        Private columnB3 As Global.System.Data.DataColumn
        
        Private columnB4 As Global.System.Data.DataColumn
        
        Private columnB1Rate As Global.System.Data.DataColumn
        
        Private columnB2Rate As Global.System.Data.DataColumn
        
        Private columnB3Rate As Global.System.Data.DataColumn
        
        Private columnB4Rate As Global.System.Data.DataColumn
        
        Private columnB1RunningFt As Global.System.Data.DataColumn
        
        Private columnB2RunningFt As Global.System.Data.DataColumn
        
        Private columnB3RunningFt As Global.System.Data.DataColumn
        
        Private columnB4RunningFt As Global.System.Data.DataColumn
        
        Private columnB1Charge As Global.System.Data.DataColumn
        
        Private columnB2Charge As Global.System.Data.DataColumn
        
        Private columnB3Charge As Global.System.Data.DataColumn
        
        Private columnB4Charge As Global.System.Data.DataColumn
        
        Private columnWork1 As Global.System.Data.DataColumn
        
        Private columnWork1Rate As Global.System.Data.DataColumn
        
        Private columnWork1Total As Global.System.Data.DataColumn
        
        Private columnWork2 As Global.System.Data.DataColumn
        
        Private columnWork2Rate As Global.System.Data.DataColumn
        
        Private columnWork2Total As Global.System.Data.DataColumn
        
        Private columnSOId As Global.System.Data.DataColumn
        
        Private columnConsigneeId As Global.System.Data.DataColumn
        
        Private columnSOId1 As Global.System.Data.DataColumn
        
        Private columnSONo As Global.System.Data.DataColumn
        
        Private columnSODate As Global.System.Data.DataColumn
        
        Private columnPOId As Global.System.Data.DataColumn
        
        Private columnPONo As Global.System.Data.DataColumn
        
        Private columnPODate As Global.System.Data.DataColumn
        
        Private columnChallanId As Global.System.Data.DataColumn
        
        Private columnChallanNo As Global.System.Data.DataColumn
        
        Private columnChallanDate As Global.System.Data.DataColumn
        
        Private columnReportNo As Global.System.Data.DataColumn
        
        Private columnReportDate As Global.System.Data.DataColumn
        
        Private columnVendorCode As Global.System.Data.DataColumn
        
        Private columnClient As Global.System.Data.DataColumn
        
        Private columnGONo As Global.System.Data.DataColumn
        
        Private columnServiceReportNo As Global.System.Data.DataColumn
        
        Private columnJMSNo As Global.System.Data.DataColumn
        
        Private columnInvoiceSentTo As Global.System.Data.DataColumn
        
        Private columnWorkArea As Global.System.Data.DataColumn
        
        Private columnOtherNo1 As Global.System.Data.DataColumn
        
        Private columnOtherDate1 As Global.System.Data.DataColumn
        
        Private columnOtherNo2 As Global.System.Data.DataColumn
        
        Private columnOtherDate2 As Global.System.Data.DataColumn
        
        Private columnBillRemark1 As Global.System.Data.DataColumn
        
        Private columnBillRemark2 As Global.System.Data.DataColumn
        
        Private columnBillRemark3 As Global.System.Data.DataColumn
        
        Private columnBillRemark4 As Global.System.Data.DataColumn
        
        Private columnBillRemark5 As Global.System.Data.DataColumn
        
        Private columnBillRemark6 As Global.System.Data.DataColumn
        
        Private columnBillRemark As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnShippingChages As Global.System.Data.DataColumn
        
        Private columnCODCharges As Global.System.Data.DataColumn
        
        Private columnPFCharges As Global.System.Data.DataColumn
        
        Private columnCId As Global.System.Data.DataColumn
        
        Private columnChId As Global.System.Data.DataColumn
        
        Private columnChNo As Global.System.Data.DataColumn
        
        Private columnChDate As Global.System.Data.DataColumn
        
        Private columnLRId As Global.System.Data.DataColumn
        
        Private columnLRNo As Global.System.Data.DataColumn
        
        Private columnLRNumber As Global.System.Data.DataColumn
        
        Private columnLRDate As Global.System.Data.DataColumn
        
        Private columnLRDt As Global.System.Data.DataColumn
        
        Private columnVehicleId As Global.System.Data.DataColumn
        
        Private columnVehicleNo As Global.System.Data.DataColumn
        
        Private columnTransporterId As Global.System.Data.DataColumn
        
        Private columnTransporter As Global.System.Data.DataColumn
        
        Private columnOrigin As Global.System.Data.DataColumn
        
        Private columnDestination As Global.System.Data.DataColumn
        
        Private columnCustRate As Global.System.Data.DataColumn
        
        Private columnTranRate As Global.System.Data.DataColumn
        
        Private columnReceivedAmt1 As Global.System.Data.DataColumn
        
        Private columnDueAmt1 As Global.System.Data.DataColumn
        
        Private columnRETotal As Global.System.Data.DataColumn
        
        Private columnItemName As Global.System.Data.DataColumn
        
        Private columnQty1 As Global.System.Data.DataColumn
        
        Private columnUnit As Global.System.Data.DataColumn
        
        Private columnActualWeight As Global.System.Data.DataColumn
        
        Private columnChargeWeight As Global.System.Data.DataColumn
        
        Private columnRatePer As Global.System.Data.DataColumn
        
        Private columnTotalAmt As Global.System.Data.DataColumn
        
        Private columnRefLRNo As Global.System.Data.DataColumn
        
        Private columnInvNumber As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitializeColumns()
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
            Me.columnTranRate = MyBase.Columns("TranRate")
            Me.columnReceivedAmt1 = MyBase.Columns("ReceivedAmt1")
            Me.columnDueAmt1 = MyBase.Columns("DueAmt1")
            Me.columnRETotal = MyBase.Columns("RETotal")
            Me.columnItemName = MyBase.Columns("ItemName")
            Me.columnQty1 = MyBase.Columns("Qty1")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnActualWeight = MyBase.Columns("ActualWeight")
            Me.columnChargeWeight = MyBase.Columns("ChargeWeight")
            Me.columnRatePer = MyBase.Columns("RatePer")
            Me.columnTotalAmt = MyBase.Columns("TotalAmt")
            Me.columnRefLRNo = MyBase.Columns("RefLRNo")
            Me.columnInvNumber = MyBase.Columns("InvNumber")
        End Sub
        
    End Class
    
End Class
