Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ColumnIndexes2
        Inherits Global.System.Data.TypedTableBase(Of SalesRow2)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitializeColumns2()
            Me.columnSalesId = New Global.System.Data.DataColumn("SalesId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesId)
            Me.columnSalesNo = New Global.System.Data.DataColumn("SalesNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesNo)
            Me.columnSalesType = New Global.System.Data.DataColumn("SalesType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesType)
            Me.columnInvoiceNo = New Global.System.Data.DataColumn("InvoiceNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNo)
            Me.columnInvoiceNumber = New Global.System.Data.DataColumn("InvoiceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNumber)
            Me.columnSalesAcType = New Global.System.Data.DataColumn("SalesAcType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesAcType)
            Me.columnTIRINo = New Global.System.Data.DataColumn("TIRINo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIRINo)
            Me.columnTIRINumber = New Global.System.Data.DataColumn("TIRINumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIRINumber)
            Me.columnLedgerId = New Global.System.Data.DataColumn("LedgerId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerId)
            Me.columnLedgerCode = New Global.System.Data.DataColumn("LedgerCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerCode)
            Me.columnLedgerName = New Global.System.Data.DataColumn("LedgerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLedgerName)
            Me.columnCustName = New Global.System.Data.DataColumn("CustName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustName)
            Me.columnCustAdd = New Global.System.Data.DataColumn("CustAdd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustAdd)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnPinCode = New Global.System.Data.DataColumn("PinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPinCode)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnPhoneNo = New Global.System.Data.DataColumn("PhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneNo)
            Me.columnMobileNo = New Global.System.Data.DataColumn("MobileNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobileNo)
            Me.columnFaxNo = New Global.System.Data.DataColumn("FaxNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFaxNo)
            Me.columnEMail = New Global.System.Data.DataColumn("EMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMail)
            Me.columnPANNo = New Global.System.Data.DataColumn("PANNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPANNo)
            Me.columnSalesInvoiceDate = New Global.System.Data.DataColumn("SalesInvoiceDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesInvoiceDate)
            Me.columnCreditdays = New Global.System.Data.DataColumn("Creditdays", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditdays)
            Me.columnSalesDueDate = New Global.System.Data.DataColumn("SalesDueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesDueDate)
            Me.columnMaterialAmt = New Global.System.Data.DataColumn("MaterialAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaterialAmt)
            Me.columnCST_Per = New Global.System.Data.DataColumn("CST_Per", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Per)
            Me.columnCST_Amt = New Global.System.Data.DataColumn("CST_Amt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Amt)
            Me.columnCST_AddPer = New Global.System.Data.DataColumn("CST_AddPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_AddPer)
            Me.columnCST_AddAmt = New Global.System.Data.DataColumn("CST_AddAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_AddAmt)
            Me.columnVAT_Per = New Global.System.Data.DataColumn("VAT_Per", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_Per)
            Me.columnVAT_Amt = New Global.System.Data.DataColumn("VAT_Amt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_Amt)
            Me.columnVAT_AddPer = New Global.System.Data.DataColumn("VAT_AddPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_AddPer)
            Me.columnVAT_AddAmt = New Global.System.Data.DataColumn("VAT_AddAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_AddAmt)
            Me.columnAdjustAmt = New Global.System.Data.DataColumn("AdjustAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustAmt)
            Me.columnFreightAmt = New Global.System.Data.DataColumn("FreightAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreightAmt)
            Me.columnSalesBillAmt = New Global.System.Data.DataColumn("SalesBillAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesBillAmt)
            Me.columnReceivedAmt = New Global.System.Data.DataColumn("ReceivedAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceivedAmt)
            Me.columnDueAmt = New Global.System.Data.DataColumn("DueAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueAmt)
            Me.columnRemark1 = New Global.System.Data.DataColumn("Remark1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark1)
            Me.columnRemark2 = New Global.System.Data.DataColumn("Remark2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark2)
            Me.columnRemark3 = New Global.System.Data.DataColumn("Remark3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark3)
            Me.columnReference = New Global.System.Data.DataColumn("Reference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnSalesDetailId = New Global.System.Data.DataColumn("SalesDetailId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesDetailId)
            Me.columnItemId = New Global.System.Data.DataColumn("ItemId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemId)
            Me.columnTItemCode = New Global.System.Data.DataColumn("TItemCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTItemCode)
            Me.columnTItemName = New Global.System.Data.DataColumn("TItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTItemName)
            Me.columnItemType = New Global.System.Data.DataColumn("ItemType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemType)
            Me.columnItemCategory = New Global.System.Data.DataColumn("ItemCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemCategory)
            Me.columnMfgName = New Global.System.Data.DataColumn("MfgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMfgName)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnUOM = New Global.System.Data.DataColumn("UOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM)
            Me.columnSalesRate = New Global.System.Data.DataColumn("SalesRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesRate)
            Me.columnItemTotal = New Global.System.Data.DataColumn("ItemTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemTotal)
            Me.columnRemark = New Global.System.Data.DataColumn("Remark", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark)
            Me.columnImgPath = New Global.System.Data.DataColumn("ImgPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImgPath)
            Me.columnItemImage = New Global.System.Data.DataColumn("ItemImage", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemImage)
            Me.columnPurchaseDetailId = New Global.System.Data.DataColumn("PurchaseDetailId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDetailId)
            Me.columnUId = New Global.System.Data.DataColumn("UId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUId)
            Me.columnSrNo = New Global.System.Data.DataColumn("SrNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSrNo)
            Me.columnCustType = New Global.System.Data.DataColumn("CustType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustType)
            Me.columnPcs = New Global.System.Data.DataColumn("Pcs", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPcs)
            Me.columnSys_Time = New Global.System.Data.DataColumn("Sys_Time", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSys_Time)
            Me.columnCurrUsr = New Global.System.Data.DataColumn("CurrUsr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrUsr)
            Me.columnItemTot = New Global.System.Data.DataColumn("ItemTot", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemTot)
            Me.columnDiscPer = New Global.System.Data.DataColumn("DiscPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscPer)
            Me.columnDiscAmt = New Global.System.Data.DataColumn("DiscAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscAmt)
            Me.columnAQty = New Global.System.Data.DataColumn("AQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAQty)
            Me.columnAUOM = New Global.System.Data.DataColumn("AUOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUOM)
            Me.columnTS_Id = New Global.System.Data.DataColumn("TS_Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTS_Id)
            Me.columnTS_Name = New Global.System.Data.DataColumn("TS_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTS_Name)
            Me.columnTS_Percent = New Global.System.Data.DataColumn("TS_Percent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTS_Percent)
            Me.columnTS_SurchargePercent = New Global.System.Data.DataColumn("TS_SurchargePercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTS_SurchargePercent)
            Me.columnVATCST = New Global.System.Data.DataColumn("VATCST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVATCST)
            Me.columnCST_Per1 = New Global.System.Data.DataColumn("CST_Per1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Per1)
            Me.columnCST_Amt1 = New Global.System.Data.DataColumn("CST_Amt1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Amt1)
            Me.columnCST_AddPer1 = New Global.System.Data.DataColumn("CST_AddPer1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_AddPer1)
            Me.columnCST_AddAmt1 = New Global.System.Data.DataColumn("CST_AddAmt1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_AddAmt1)
            Me.columnVAT_Per1 = New Global.System.Data.DataColumn("VAT_Per1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_Per1)
            Me.columnVAT_Amt1 = New Global.System.Data.DataColumn("VAT_Amt1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_Amt1)
            Me.columnVAT_AddPer1 = New Global.System.Data.DataColumn("VAT_AddPer1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_AddPer1)
            Me.columnVAT_AddAmt1 = New Global.System.Data.DataColumn("VAT_AddAmt1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_AddAmt1)
            Me.columnGSTNo = New Global.System.Data.DataColumn("GSTNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTNo)
            Me.columnLength = New Global.System.Data.DataColumn("Length", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLength)
            Me.columnWidth = New Global.System.Data.DataColumn("Width", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWidth)
            Me.columnSqMtr = New Global.System.Data.DataColumn("SqMtr", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSqMtr)
            Me.columnHSNCode = New Global.System.Data.DataColumn("HSNCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHSNCode)
            Me.columnTaxPer = New Global.System.Data.DataColumn("TaxPer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxPer)
            Me.columnISalesRate = New Global.System.Data.DataColumn("ISalesRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISalesRate)
            Me.columnCalcType = New Global.System.Data.DataColumn("CalcType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalcType)
            Me.columnSqft = New Global.System.Data.DataColumn("Sqft", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSqft)
            Me.columnItemAmt = New Global.System.Data.DataColumn("ItemAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemAmt)
            Me.columnL1 = New Global.System.Data.DataColumn("L1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnL1)
            Me.columnL2 = New Global.System.Data.DataColumn("L2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnL2)
            Me.columnW1 = New Global.System.Data.DataColumn("W1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnW1)
            Me.columnW2 = New Global.System.Data.DataColumn("W2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnW2)
            Me.columnB1 = New Global.System.Data.DataColumn("B1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB1)
            Me.columnB2 = New Global.System.Data.DataColumn("B2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB2)
            Me.columnB3 = New Global.System.Data.DataColumn("B3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB3)
            Me.columnB4 = New Global.System.Data.DataColumn("B4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB4)
            Me.columnB1Rate = New Global.System.Data.DataColumn("B1Rate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB1Rate)
            Me.columnB2Rate = New Global.System.Data.DataColumn("B2Rate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB2Rate)
            Me.columnB3Rate = New Global.System.Data.DataColumn("B3Rate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB3Rate)
            Me.columnB4Rate = New Global.System.Data.DataColumn("B4Rate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB4Rate)
            Me.columnB1RunningFt = New Global.System.Data.DataColumn("B1RunningFt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB1RunningFt)
            Me.columnB2RunningFt = New Global.System.Data.DataColumn("B2RunningFt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB2RunningFt)
            Me.columnB3RunningFt = New Global.System.Data.DataColumn("B3RunningFt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB3RunningFt)
            Me.columnB4RunningFt = New Global.System.Data.DataColumn("B4RunningFt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB4RunningFt)
            Me.columnB1Charge = New Global.System.Data.DataColumn("B1Charge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB1Charge)
            Me.columnB2Charge = New Global.System.Data.DataColumn("B2Charge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB2Charge)
            Me.columnB3Charge = New Global.System.Data.DataColumn("B3Charge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB3Charge)
            Me.columnB4Charge = New Global.System.Data.DataColumn("B4Charge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnB4Charge)
            Me.columnWork1 = New Global.System.Data.DataColumn("Work1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWork1)
            Me.columnWork1Rate = New Global.System.Data.DataColumn("Work1Rate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWork1Rate)
            Me.columnWork1Total = New Global.System.Data.DataColumn("Work1Total", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWork1Total)
            Me.columnWork2 = New Global.System.Data.DataColumn("Work2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWork2)
            Me.columnWork2Rate = New Global.System.Data.DataColumn("Work2Rate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWork2Rate)
            Me.columnWork2Total = New Global.System.Data.DataColumn("Work2Total", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWork2Total)
            Me.columnSOId = New Global.System.Data.DataColumn("SOId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSOId)
            Me.columnConsigneeId = New Global.System.Data.DataColumn("ConsigneeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsigneeId)
            Me.columnSOId1 = New Global.System.Data.DataColumn("SOId1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSOId1)
            Me.columnSONo = New Global.System.Data.DataColumn("SONo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSONo)
            Me.columnSODate = New Global.System.Data.DataColumn("SODate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSODate)
            Me.columnPOId = New Global.System.Data.DataColumn("POId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOId)
            Me.columnPONo = New Global.System.Data.DataColumn("PONo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPONo)
            Me.columnPODate = New Global.System.Data.DataColumn("PODate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPODate)
            Me.columnChallanId = New Global.System.Data.DataColumn("ChallanId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChallanId)
            Me.columnChallanNo = New Global.System.Data.DataColumn("ChallanNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChallanNo)
            Me.columnChallanDate = New Global.System.Data.DataColumn("ChallanDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChallanDate)
            Me.columnReportNo = New Global.System.Data.DataColumn("ReportNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportNo)
            Me.columnReportDate = New Global.System.Data.DataColumn("ReportDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportDate)
            Me.columnVendorCode = New Global.System.Data.DataColumn("VendorCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorCode)
            Me.columnClient = New Global.System.Data.DataColumn("Client", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClient)
            Me.columnGONo = New Global.System.Data.DataColumn("GONo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGONo)
            Me.columnServiceReportNo = New Global.System.Data.DataColumn("ServiceReportNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceReportNo)
            Me.columnJMSNo = New Global.System.Data.DataColumn("JMSNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJMSNo)
            Me.columnInvoiceSentTo = New Global.System.Data.DataColumn("InvoiceSentTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceSentTo)
            Me.columnWorkArea = New Global.System.Data.DataColumn("WorkArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkArea)
            Me.columnOtherNo1 = New Global.System.Data.DataColumn("OtherNo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherNo1)
            Me.columnOtherDate1 = New Global.System.Data.DataColumn("OtherDate1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherDate1)
            Me.columnOtherNo2 = New Global.System.Data.DataColumn("OtherNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherNo2)
            Me.columnOtherDate2 = New Global.System.Data.DataColumn("OtherDate2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherDate2)
            Me.columnBillRemark1 = New Global.System.Data.DataColumn("BillRemark1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillRemark1)
            Me.columnBillRemark2 = New Global.System.Data.DataColumn("BillRemark2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillRemark2)
            Me.columnBillRemark3 = New Global.System.Data.DataColumn("BillRemark3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillRemark3)
            Me.columnBillRemark4 = New Global.System.Data.DataColumn("BillRemark4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillRemark4)
            Me.columnBillRemark5 = New Global.System.Data.DataColumn("BillRemark5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillRemark5)
            Me.columnBillRemark6 = New Global.System.Data.DataColumn("BillRemark6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillRemark6)
            Me.columnBillRemark = New Global.System.Data.DataColumn("BillRemark", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillRemark)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnShippingChages = New Global.System.Data.DataColumn("ShippingChages", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingChages)
            Me.columnCODCharges = New Global.System.Data.DataColumn("CODCharges", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODCharges)
            Me.columnPFCharges = New Global.System.Data.DataColumn("PFCharges", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFCharges)
            Me.columnCId = New Global.System.Data.DataColumn("CId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCId)
            Me.columnChId = New Global.System.Data.DataColumn("ChId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChId)
            Me.columnChNo = New Global.System.Data.DataColumn("ChNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChNo)
            Me.columnChDate = New Global.System.Data.DataColumn("ChDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChDate)
            Me.columnLRId = New Global.System.Data.DataColumn("LRId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRId)
            Me.columnLRNo = New Global.System.Data.DataColumn("LRNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRNo)
            Me.columnLRNumber = New Global.System.Data.DataColumn("LRNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRNumber)
            Me.columnLRDate = New Global.System.Data.DataColumn("LRDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRDate)
            Me.columnLRDt = New Global.System.Data.DataColumn("LRDt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRDt)
            Me.columnVehicleId = New Global.System.Data.DataColumn("VehicleId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleId)
            Me.columnVehicleNo = New Global.System.Data.DataColumn("VehicleNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleNo)
            Me.columnTransporterId = New Global.System.Data.DataColumn("TransporterId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransporterId)
            Me.columnTransporter = New Global.System.Data.DataColumn("Transporter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransporter)
            Me.columnOrigin = New Global.System.Data.DataColumn("Origin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigin)
            Me.columnDestination = New Global.System.Data.DataColumn("Destination", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDestination)
            Me.columnCustRate = New Global.System.Data.DataColumn("CustRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustRate)
            Me.columnTranRate = New Global.System.Data.DataColumn("TranRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranRate)
            Me.columnReceivedAmt1 = New Global.System.Data.DataColumn("ReceivedAmt1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceivedAmt1)
            Me.columnDueAmt1 = New Global.System.Data.DataColumn("DueAmt1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueAmt1)
            Me.columnRETotal = New Global.System.Data.DataColumn("RETotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETotal)
            Me.columnItemName = New Global.System.Data.DataColumn("ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.columnQty1 = New Global.System.Data.DataColumn("Qty1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty1)
            Me.columnUnit = New Global.System.Data.DataColumn("Unit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnActualWeight = New Global.System.Data.DataColumn("ActualWeight", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualWeight)
            Me.columnChargeWeight = New Global.System.Data.DataColumn("ChargeWeight", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChargeWeight)
            Me.columnRatePer = New Global.System.Data.DataColumn("RatePer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatePer)
            Me.columnTotalAmt = New Global.System.Data.DataColumn("TotalAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmt)
            Me.columnRefLRNo = New Global.System.Data.DataColumn("RefLRNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefLRNo)
            Me.columnInvNumber = New Global.System.Data.DataColumn("InvNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvNumber)
            Me.columnSalesType.MaxLength = 20
            Me.columnInvoiceNumber.MaxLength = 20
            Me.columnSalesAcType.MaxLength = 20
            Me.columnTIRINumber.MaxLength = 20
            Me.columnLedgerCode.MaxLength = 10
            Me.columnLedgerName.MaxLength = 50
            Me.columnCustName.MaxLength = 50
            Me.columnCustAdd.MaxLength = 250
            Me.columnAddress1.MaxLength = 100
            Me.columnAddress2.MaxLength = 100
            Me.columnCity.MaxLength = 30
            Me.columnPinCode.MaxLength = 30
            Me.columnState.MaxLength = 30
            Me.columnCountry.MaxLength = 30
            Me.columnPhoneNo.MaxLength = 30
            Me.columnMobileNo.MaxLength = 30
            Me.columnFaxNo.MaxLength = 30
            Me.columnEMail.MaxLength = 100
            Me.columnPANNo.MaxLength = 50
            Me.columnRemark1.MaxLength = 100
            Me.columnRemark2.MaxLength = 100
            Me.columnRemark3.MaxLength = 100
            Me.columnReference.MaxLength = 50
            Me.columnTItemCode.MaxLength = 20
            Me.columnTItemName.MaxLength = 50
            Me.columnItemType.MaxLength = 50
            Me.columnItemCategory.MaxLength = 50
            Me.columnMfgName.MaxLength = 50
            Me.columnUOM.MaxLength = 5
            Me.columnRemark.MaxLength = 5000
            Me.columnImgPath.MaxLength = 500
            Me.columnCustType.MaxLength = 50
            Me.columnCurrUsr.MaxLength = 50
            Me.columnAUOM.MaxLength = 5
            Me.columnTS_Name.MaxLength = 50
            Me.columnVATCST.MaxLength = 50
            Me.columnGSTNo.MaxLength = 50
            Me.columnHSNCode.MaxLength = 20
            Me.columnCalcType.MaxLength = 50
            Me.columnL1.MaxLength = 50
            Me.columnL2.MaxLength = 50
            Me.columnW1.MaxLength = 50
            Me.columnW2.MaxLength = 50
            Me.columnB1.MaxLength = 50
            Me.columnB2.MaxLength = 50
            Me.columnB3.MaxLength = 50
            Me.columnB4.MaxLength = 50
            Me.columnWork1.MaxLength = 50
            Me.columnWork2.MaxLength = 50
            Me.columnSONo.MaxLength = 50
            Me.columnPONo.MaxLength = 50
            Me.columnChallanNo.MaxLength = 50
            Me.columnReportNo.MaxLength = 50
            Me.columnVendorCode.MaxLength = 50
            Me.columnClient.MaxLength = 100
            Me.columnGONo.MaxLength = 50
            Me.columnServiceReportNo.MaxLength = 50
            Me.columnJMSNo.MaxLength = 50
            Me.columnInvoiceSentTo.MaxLength = 50
            Me.columnWorkArea.MaxLength = 50
            Me.columnOtherNo1.MaxLength = 50
            Me.columnOtherNo2.MaxLength = 50
            Me.columnBillRemark1.MaxLength = 150
            Me.columnBillRemark2.MaxLength = 150
            Me.columnBillRemark3.MaxLength = 150
            Me.columnBillRemark4.MaxLength = 150
            Me.columnBillRemark5.MaxLength = 150
            Me.columnBillRemark6.MaxLength = 150
            Me.columnBillRemark.MaxLength = 500
            Me.columnStatus.MaxLength = 50
            Me.columnLRNumber.MaxLength = 50
            Me.columnLRDt.MaxLength = 30
            Me.columnVehicleNo.MaxLength = 50
            Me.columnTransporter.MaxLength = 50
            Me.columnOrigin.MaxLength = 50
            Me.columnDestination.MaxLength = 50
            Me.columnItemName.MaxLength = 100
            Me.columnUnit.MaxLength = 10
            Me.columnRefLRNo.MaxLength = 20
            Me.columnInvNumber.MaxLength = 20
        End Sub
        
    End Class
    
End Class
