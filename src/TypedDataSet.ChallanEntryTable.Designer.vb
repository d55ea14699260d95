Option Strict Off
Option Explicit On

Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ColumnMap
        Inherits Global.System.Data.TypedTableBase(Of ChallanEntryRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitChallanEntryColumns()
            Me.columnChId = New Global.System.Data.DataColumn("ChId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChId)
            Me.columnChNo = New Global.System.Data.DataColumn("ChNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChNo)
            Me.columnChDate = New Global.System.Data.DataColumn("ChDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChDate)
            Me.columnChDt = New Global.System.Data.DataColumn("ChDt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChDt)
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
            Me.columnVehicleType = New Global.System.Data.DataColumn("VehicleType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleType)
            Me.columnOwnerId = New Global.System.Data.DataColumn("OwnerId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwnerId)
            Me.columnLRType = New Global.System.Data.DataColumn("LRType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRType)
            Me.columnTransporterId = New Global.System.Data.DataColumn("TransporterId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransporterId)
            Me.columnTransporter = New Global.System.Data.DataColumn("Transporter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransporter)
            Me.columnTAddress1 = New Global.System.Data.DataColumn("TAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAddress1)
            Me.columnTAddress2 = New Global.System.Data.DataColumn("TAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAddress2)
            Me.columnTCity = New Global.System.Data.DataColumn("TCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCity)
            Me.columnTPinCode = New Global.System.Data.DataColumn("TPinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPinCode)
            Me.columnTState = New Global.System.Data.DataColumn("TState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTState)
            Me.columnTCountry = New Global.System.Data.DataColumn("TCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCountry)
            Me.columnTPhoneNo = New Global.System.Data.DataColumn("TPhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPhoneNo)
            Me.columnTMobileNo = New Global.System.Data.DataColumn("TMobileNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTMobileNo)
            Me.columnTEMail = New Global.System.Data.DataColumn("TEMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEMail)
            Me.columnTGSTNo = New Global.System.Data.DataColumn("TGSTNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTGSTNo)
            Me.columnTPANNo = New Global.System.Data.DataColumn("TPANNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPANNo)
            Me.columnCustomerId = New Global.System.Data.DataColumn("CustomerId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerId)
            Me.columnCustomer = New Global.System.Data.DataColumn("Customer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer)
            Me.columnCAddress1 = New Global.System.Data.DataColumn("CAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAddress1)
            Me.columnCAddress2 = New Global.System.Data.DataColumn("CAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAddress2)
            Me.columnCCity = New Global.System.Data.DataColumn("CCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCity)
            Me.columnCPinCode = New Global.System.Data.DataColumn("CPinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPinCode)
            Me.columnCState = New Global.System.Data.DataColumn("CState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCState)
            Me.columnCCountry = New Global.System.Data.DataColumn("CCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCountry)
            Me.columnCPhoneNo = New Global.System.Data.DataColumn("CPhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPhoneNo)
            Me.columnCMobileNo = New Global.System.Data.DataColumn("CMobileNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCMobileNo)
            Me.columnCEMail = New Global.System.Data.DataColumn("CEMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCEMail)
            Me.columnCGSTNo = New Global.System.Data.DataColumn("CGSTNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCGSTNo)
            Me.columnCPANNo = New Global.System.Data.DataColumn("CPANNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPANNo)
            Me.columnOrigin = New Global.System.Data.DataColumn("Origin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigin)
            Me.columnDestination = New Global.System.Data.DataColumn("Destination", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDestination)
            Me.columnTS_Id = New Global.System.Data.DataColumn("TS_Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTS_Id)
            Me.columnTS_Id_T = New Global.System.Data.DataColumn("TS_Id_T", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTS_Id_T)
            Me.columnCustRate = New Global.System.Data.DataColumn("CustRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustRate)
            Me.columnTranRate = New Global.System.Data.DataColumn("TranRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranRate)
            Me.columnConsignorId = New Global.System.Data.DataColumn("ConsignorId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsignorId)
            Me.columnConsignor = New Global.System.Data.DataColumn("Consignor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsignor)
            Me.columnSAddress1 = New Global.System.Data.DataColumn("SAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAddress1)
            Me.columnSAddress2 = New Global.System.Data.DataColumn("SAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAddress2)
            Me.columnSCity = New Global.System.Data.DataColumn("SCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCity)
            Me.columnSPinCode = New Global.System.Data.DataColumn("SPinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPinCode)
            Me.columnSState = New Global.System.Data.DataColumn("SState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSState)
            Me.columnSCountry = New Global.System.Data.DataColumn("SCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCountry)
            Me.columnSPhoneNo = New Global.System.Data.DataColumn("SPhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPhoneNo)
            Me.columnSMobileNo = New Global.System.Data.DataColumn("SMobileNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSMobileNo)
            Me.columnSEMail = New Global.System.Data.DataColumn("SEMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEMail)
            Me.columnSGSTNo = New Global.System.Data.DataColumn("SGSTNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSGSTNo)
            Me.columnSPANNo = New Global.System.Data.DataColumn("SPANNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPANNo)
            Me.columnConsigneeId = New Global.System.Data.DataColumn("ConsigneeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsigneeId)
            Me.columnConsignee = New Global.System.Data.DataColumn("Consignee", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsignee)
            Me.columnRAddress1 = New Global.System.Data.DataColumn("RAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRAddress1)
            Me.columnRAddress2 = New Global.System.Data.DataColumn("RAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRAddress2)
            Me.columnRCity = New Global.System.Data.DataColumn("RCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCity)
            Me.columnRPinCode = New Global.System.Data.DataColumn("RPinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPinCode)
            Me.columnRState = New Global.System.Data.DataColumn("RState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRState)
            Me.columnRCountry = New Global.System.Data.DataColumn("RCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCountry)
            Me.columnRPhoneNo = New Global.System.Data.DataColumn("RPhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPhoneNo)
            Me.columnRMobileNo = New Global.System.Data.DataColumn("RMobileNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRMobileNo)
            Me.columnREMail = New Global.System.Data.DataColumn("REMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREMail)
            Me.columnRGSTNo = New Global.System.Data.DataColumn("RGSTNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRGSTNo)
            Me.columnRPANNo = New Global.System.Data.DataColumn("RPANNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPANNo)
            Me.columnRECommission = New Global.System.Data.DataColumn("RECommission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECommission)
            Me.columnREChallanRTO = New Global.System.Data.DataColumn("REChallanRTO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREChallanRTO)
            Me.columnREDetention = New Global.System.Data.DataColumn("REDetention", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREDetention)
            Me.columnREUnionCharges = New Global.System.Data.DataColumn("REUnionCharges", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREUnionCharges)
            Me.columnREOther1 = New Global.System.Data.DataColumn("REOther1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREOther1)
            Me.columnREOther2 = New Global.System.Data.DataColumn("REOther2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREOther2)
            Me.columnREOther3 = New Global.System.Data.DataColumn("REOther3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREOther3)
            Me.columnREOther4 = New Global.System.Data.DataColumn("REOther4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREOther4)
            Me.columnREOther5 = New Global.System.Data.DataColumn("REOther5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREOther5)
            Me.columnExtraCharge2 = New Global.System.Data.DataColumn("ExtraCharge2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtraCharge2)
            Me.columnExtraCharge3 = New Global.System.Data.DataColumn("ExtraCharge3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtraCharge3)
            Me.columnExtraCharge4 = New Global.System.Data.DataColumn("ExtraCharge4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtraCharge4)
            Me.columnExtraCharge5 = New Global.System.Data.DataColumn("ExtraCharge5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtraCharge5)
            Me.columnOtherAddAmt = New Global.System.Data.DataColumn("OtherAddAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherAddAmt)
            Me.columnOtherLessAmt = New Global.System.Data.DataColumn("OtherLessAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherLessAmt)
            Me.columnItemRemark1 = New Global.System.Data.DataColumn("ItemRemark1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemRemark1)
            Me.columnItemRemark2 = New Global.System.Data.DataColumn("ItemRemark2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemRemark2)
            Me.columnUnit = New Global.System.Data.DataColumn("Unit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnLoadWeight = New Global.System.Data.DataColumn("LoadWeight", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoadWeight)
            Me.columnVehicleOwner = New Global.System.Data.DataColumn("VehicleOwner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleOwner)
            Me.columnOAddress1 = New Global.System.Data.DataColumn("OAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAddress1)
            Me.columnOAddress2 = New Global.System.Data.DataColumn("OAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAddress2)
            Me.columnOCity = New Global.System.Data.DataColumn("OCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCity)
            Me.columnOPinCode = New Global.System.Data.DataColumn("OPinCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPinCode)
            Me.columnOState = New Global.System.Data.DataColumn("OState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOState)
            Me.columnOCountry = New Global.System.Data.DataColumn("OCountry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCountry)
            Me.columnOPhoneNo = New Global.System.Data.DataColumn("OPhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPhoneNo)
            Me.columnOMobileNo = New Global.System.Data.DataColumn("OMobileNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOMobileNo)
            Me.columnOGSTNo = New Global.System.Data.DataColumn("OGSTNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOGSTNo)
            Me.columnOPANNo = New Global.System.Data.DataColumn("OPANNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPANNo)
            Me.columnCId = New Global.System.Data.DataColumn("CId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCId)
            Me.columnRETotal = New Global.System.Data.DataColumn("RETotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETotal)
            Me.columnRETotal_T = New Global.System.Data.DataColumn("RETotal_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETotal_T)
            Me.columnCST_Per = New Global.System.Data.DataColumn("CST_Per", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Per)
            Me.columnTaxableAmt = New Global.System.Data.DataColumn("TaxableAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxableAmt)
            Me.columnTaxableAmt_T = New Global.System.Data.DataColumn("TaxableAmt_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxableAmt_T)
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
            Me.columnExtraCharge1 = New Global.System.Data.DataColumn("ExtraCharge1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtraCharge1)
            Me.columnExtraChargesTotal = New Global.System.Data.DataColumn("ExtraChargesTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtraChargesTotal)
            Me.columnTotalAmt = New Global.System.Data.DataColumn("TotalAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmt)
            Me.columnReceivedAmt = New Global.System.Data.DataColumn("ReceivedAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceivedAmt)
            Me.columnDueAmt = New Global.System.Data.DataColumn("DueAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueAmt)
            Me.columnCST_Per_T = New Global.System.Data.DataColumn("CST_Per_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Per_T)
            Me.columnCST_Amt_T = New Global.System.Data.DataColumn("CST_Amt_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Amt_T)
            Me.columnCST_AddPer_T = New Global.System.Data.DataColumn("CST_AddPer_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_AddPer_T)
            Me.columnCST_AddAmt_T = New Global.System.Data.DataColumn("CST_AddAmt_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_AddAmt_T)
            Me.columnVAT_Per_T = New Global.System.Data.DataColumn("VAT_Per_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_Per_T)
            Me.columnVAT_Amt_T = New Global.System.Data.DataColumn("VAT_Amt_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_Amt_T)
            Me.columnVAT_AddPer_T = New Global.System.Data.DataColumn("VAT_AddPer_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_AddPer_T)
            Me.columnVAT_AddAmt_T = New Global.System.Data.DataColumn("VAT_AddAmt_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT_AddAmt_T)
            Me.columnExtraChargesTotal_T = New Global.System.Data.DataColumn("ExtraChargesTotal_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtraChargesTotal_T)
            Me.columnTotalAmt_T = New Global.System.Data.DataColumn("TotalAmt_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmt_T)
            Me.columnPaidAmt = New Global.System.Data.DataColumn("PaidAmt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidAmt)
            Me.columnDueAmt_T = New Global.System.Data.DataColumn("DueAmt_T", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueAmt_T)
            Me.columnReceiveDate = New Global.System.Data.DataColumn("ReceiveDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiveDate)
            Me.columnReceiveDt = New Global.System.Data.DataColumn("ReceiveDt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiveDt)
            Me.columnContainerNo = New Global.System.Data.DataColumn("ContainerNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContainerNo)
            Me.columnSealNo = New Global.System.Data.DataColumn("SealNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSealNo)
            Me.columnGSTLiability = New Global.System.Data.DataColumn("GSTLiability", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTLiability)
            Me.columnFreightCondition = New Global.System.Data.DataColumn("FreightCondition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreightCondition)
            Me.columnChDt.MaxLength = 30
            Me.columnLRNumber.MaxLength = 50
            Me.columnLRDt.MaxLength = 30
            Me.columnVehicleNo.MaxLength = 50
            Me.columnVehicleType.MaxLength = 50
            Me.columnLRType.MaxLength = 50
            Me.columnTransporter.MaxLength = 50
            Me.columnTAddress1.MaxLength = 100
            Me.columnTAddress2.MaxLength = 100
            Me.columnTCity.MaxLength = 30
            Me.columnTPinCode.MaxLength = 30
            Me.columnTState.MaxLength = 30
            Me.columnTCountry.MaxLength = 30
            Me.columnTPhoneNo.MaxLength = 30
            Me.columnTMobileNo.MaxLength = 30
            Me.columnTEMail.MaxLength = 100
            Me.columnTGSTNo.MaxLength = 50
            Me.columnTPANNo.MaxLength = 50
            Me.columnCustomer.MaxLength = 50
            Me.columnCAddress1.MaxLength = 100
            Me.columnCAddress2.MaxLength = 100
            Me.columnCCity.MaxLength = 30
            Me.columnCPinCode.MaxLength = 30
            Me.columnCState.MaxLength = 30
            Me.columnCCountry.MaxLength = 30
            Me.columnCPhoneNo.MaxLength = 30
            Me.columnCMobileNo.MaxLength = 30
            Me.columnCEMail.MaxLength = 100
            Me.columnCGSTNo.MaxLength = 50
            Me.columnCPANNo.MaxLength = 50
            Me.columnOrigin.MaxLength = 50
            Me.columnDestination.MaxLength = 50
            Me.columnConsignor.MaxLength = 50
            Me.columnSAddress1.MaxLength = 100
            Me.columnSAddress2.MaxLength = 100
            Me.columnSCity.MaxLength = 30
            Me.columnSPinCode.MaxLength = 30
            Me.columnSState.MaxLength = 30
            Me.columnSCountry.MaxLength = 30
            Me.columnSPhoneNo.MaxLength = 30
            Me.columnSMobileNo.MaxLength = 30
            Me.columnSEMail.MaxLength = 100
            Me.columnSGSTNo.MaxLength = 50
            Me.columnSPANNo.MaxLength = 50
            Me.columnConsignee.MaxLength = 50
            Me.columnRAddress1.MaxLength = 100
            Me.columnRAddress2.MaxLength = 100
            Me.columnRCity.MaxLength = 30
            Me.columnRPinCode.MaxLength = 30
            Me.columnRState.MaxLength = 30
            Me.columnRCountry.MaxLength = 30
            Me.columnRPhoneNo.MaxLength = 30
            Me.columnRMobileNo.MaxLength = 30
            Me.columnREMail.MaxLength = 100
            Me.columnRGSTNo.MaxLength = 50
            Me.columnRPANNo.MaxLength = 50
            Me.columnItemRemark1.MaxLength = 500
            Me.columnItemRemark2.MaxLength = 500
            Me.columnUnit.MaxLength = 50
            Me.columnVehicleOwner.MaxLength = 50
            Me.columnOAddress1.MaxLength = 100
            Me.columnOAddress2.MaxLength = 100
            Me.columnOCity.MaxLength = 30
            Me.columnOPinCode.MaxLength = 30
            Me.columnOState.MaxLength = 30
            Me.columnOCountry.MaxLength = 30
            Me.columnOPhoneNo.MaxLength = 30
            Me.columnOMobileNo.MaxLength = 30
            Me.columnOGSTNo.MaxLength = 50
            Me.columnOPANNo.MaxLength = 50
            Me.columnReceiveDt.MaxLength = 30
            Me.columnContainerNo.MaxLength = 50
            Me.columnSealNo.MaxLength = 50
            Me.columnGSTLiability.MaxLength = 50
            Me.columnFreightCondition.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function GetChallanEntryRow() As ChallanEntryRow
            Return CType(Me.NewRow,ChallanEntryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal e As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ChallanEntryRow(e)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ChallanEntryRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent View_ChallanEntryRowChanged(Me, New ChallanEntryRowChangeEvent(CType(e.Row,ChallanEntryRow), e.Action))
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent View_ChallanEntryRowChanging(Me, New ChallanEntryRowChangeEvent(CType(e.Row,ChallanEntryRow), e.Action))
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent View_ChallanEntryRowDeleted(Me, New ChallanEntryRowChangeEvent(CType(e.Row,ChallanEntryRow), e.Action))
        End Sub
        
    End Class
    
End Class
