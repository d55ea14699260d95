Option Strict Off
Option Explicit On

Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LorryReceiptDataTable
        Inherits Global.System.Data.TypedTableBase(Of LorryReceiptRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitializeColumns()
            Me.columnLRId = New Global.System.Data.DataColumn(vw.gw, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRId)
            Me.columnLRNo = New Global.System.Data.DataColumn(vw.hb, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRNo)
            Me.columnLRNumber = New Global.System.Data.DataColumn(vw.hfg, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRNumber)
            Me.columnLRDate = New Global.System.Data.DataColumn(vw.hkg, GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRDate)
            Me.columnVehicleId = New Global.System.Data.DataColumn(vw.ks, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleId)
            Me.columnVehicleNo = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleNo)
            Me.columnLRType = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRType)
            Me.columnVehicleType = New Global.System.Data.DataColumn(vw.kn, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleType)
            Me.columnLoadingSlipNo = New Global.System.Data.DataColumn(vw.nv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoadingSlipNo)
            Me.columnConsignorId = New Global.System.Data.DataColumn(vw.kt, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsignorId)
            Me.columnConsignor = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsignor)
            Me.columnSAddress1 = New Global.System.Data.DataColumn(vw.ku, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAddress1)
            Me.columnSAddress2 = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAddress2)
            Me.columnSCity = New Global.System.Data.DataColumn(vw.kn, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCity)
            Me.columnSState = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSState)
            Me.columnSPinCode = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPinCode)
            Me.columnSPhoneNo = New Global.System.Data.DataColumn(vw.kn, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPhoneNo)
            Me.columnSMobileNo = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSMobileNo)
            Me.columnSEMail = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEMail)
            Me.columnSGSTNo = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSGSTNo)
            Me.columnSPANNo = New Global.System.Data.DataColumn(vw.kn, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPANNo)
            Me.columnConsigneeId = New Global.System.Data.DataColumn(vw.kt, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsigneeId)
            Me.columnConsignee = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsignee)
            Me.columnRAddress1 = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRAddress1)
            Me.columnRAddress2 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRAddress2)
            Me.columnRCity = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRCity)
            Me.columnRState = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRState)
            Me.columnRPinCode = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPinCode)
            Me.columnRPhoneNo = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPhoneNo)
            Me.columnRMobileNo = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRMobileNo)
            Me.columnREMail = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREMail)
            Me.columnRGSTNo = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRGSTNo)
            Me.columnRPANNo = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPANNo)
            Me.columnCustomerId = New Global.System.Data.DataColumn(vw.kv, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerId)
            Me.columnCustomer = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer)
            Me.columnCAddress1 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAddress1)
            Me.columnCAddress2 = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAddress2)
            Me.columnCCity = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCity)
            Me.columnCState = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCState)
            Me.columnCPinCode = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPinCode)
            Me.columnCPhoneNo = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPhoneNo)
            Me.columnCMobileNo = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCMobileNo)
            Me.columnCEMail = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCEMail)
            Me.columnCGSTNo = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCGSTNo)
            Me.columnCPANNo = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPANNo)
            Me.columnTransporterId = New Global.System.Data.DataColumn(vw.ko, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransporterId)
            Me.columnTransporter = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransporter)
            Me.columnTAddress1 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAddress1)
            Me.columnTAddress2 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTAddress2)
            Me.columnTCity = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTCity)
            Me.columnTState = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTState)
            Me.columnTPinCode = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPinCode)
            Me.columnTPhoneNo = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPhoneNo)
            Me.columnTMobileNo = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTMobileNo)
            Me.columnTEMail = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEMail)
            Me.columnTGSTNo = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTGSTNo)
            Me.columnTPANNo = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPANNo)
            Me.columnOrigin = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigin)
            Me.columnDestination = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDestination)
            Me.columnItemRemark1 = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemRemark1)
            Me.columnItemRemark2 = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemRemark2)
            Me.columnUnit = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnLoadWeight = New Global.System.Data.DataColumn(vw.ko, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoadWeight)
            Me.columnGrossWeight = New Global.System.Data.DataColumn(vw.ko, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossWeight)
            Me.columnTareWeight = New Global.System.Data.DataColumn(vw.kr, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTareWeight)
            Me.columnCustRate = New Global.System.Data.DataColumn(vw.kp, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustRate)
            Me.columnTranRate = New Global.System.Data.DataColumn(vw.kr, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranRate)
            Me.columnCustTotal = New Global.System.Data.DataColumn(vw.kv, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustTotal)
            Me.columnTranTotal = New Global.System.Data.DataColumn(vw.kp, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranTotal)
            Me.columnAdvancePaid = New Global.System.Data.DataColumn(vw.ko, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvancePaid)
            Me.columnGSTLiability = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTLiability)
            Me.columnFreightCondition = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreightCondition)
            Me.columnFreightAdviceStatus = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreightAdviceStatus)
            Me.columnTranBillStatus = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranBillStatus)
            Me.columnCustBillStatus = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustBillStatus)
            Me.columnCId = New Global.System.Data.DataColumn(vw.kv, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCId)
            Me.columnOwnerId = New Global.System.Data.DataColumn(vw.kr, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwnerId)
            Me.columnVehicleOwner = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleOwner)
            Me.columnOPANNo = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPANNo)
            Me.columnOGSTNo = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOGSTNo)
            Me.columnOAddress1 = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAddress1)
            Me.columnOAddress2 = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAddress2)
            Me.columnOCity = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCity)
            Me.columnOState = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOState)
            Me.columnOMobileNo = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOMobileNo)
            Me.columnItemName = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.columnQty = New Global.System.Data.DataColumn(vw.ko, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnExpr1 = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpr1)
            Me.columnActualWeight = New Global.System.Data.DataColumn(vw.kv, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualWeight)
            Me.columnChargeWeight = New Global.System.Data.DataColumn(vw.kv, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChargeWeight)
            Me.columnRatePer = New Global.System.Data.DataColumn(vw.kr, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatePer)
            Me.columnTotalAmt = New Global.System.Data.DataColumn(vw.kr, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmt)
            Me.columnTRatePer = New Global.System.Data.DataColumn(vw.kr, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRatePer)
            Me.columnTTotalAmt = New Global.System.Data.DataColumn(vw.kr, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTTotalAmt)
            Me.columnUnloadWeight = New Global.System.Data.DataColumn(vw.ko, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnloadWeight)
            Me.columnInvDate = New Global.System.Data.DataColumn(vw.kt, GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvDate)
            Me.columnEWayBillNo = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEWayBillNo)
            Me.columnEWayBillDate = New Global.System.Data.DataColumn(vw.kp, GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEWayBillDate)
            Me.columnInvValue = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvValue)
            Me.columnRefLRNo = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefLRNo)
            Me.columnInvNumber = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvNumber)
            Me.columnCName = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCName)
            Me.columnAdd1 = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd1)
            Me.columnAdd2 = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdd2)
            Me.columnCity = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnPincode = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPincode)
            Me.columnCountry = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnPhNo = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhNo)
            Me.columnEMail = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMail)
            Me.columnPANNo = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPANNo)
            Me.columnCSTTinNo = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSTTinNo)
            Me.columnGSTTinNo = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGSTTinNo)
            Me.columnTC1 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTC1)
            Me.columnTC2 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTC2)
            Me.columnTC3 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTC3)
            Me.columnTC4 = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTC4)
            Me.columnTC5 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTC5)
            Me.columnTC6 = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTC6)
            Me.columnTC7 = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTC7)
            Me.columnBankName = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankName)
            Me.columnBankAcNo = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankAcNo)
            Me.columnBranchCode = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchCode)
            Me.columnIFSCCode = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIFSCCode)
            Me.columnInsuranceCompany = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsuranceCompany)
            Me.columnPolicyNo = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPolicyNo)
            Me.columnPremiumAmt = New Global.System.Data.DataColumn(vw.kr, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPremiumAmt)
            Me.columnRemark = New Global.System.Data.DataColumn(vw.kv, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark)
            Me.columnRegisteredAt = New Global.System.Data.DataColumn(vw.kt, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegisteredAt)
            Me.columnEngineNo = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEngineNo)
            Me.columnChassisNo = New Global.System.Data.DataColumn(vw.kp, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChassisNo)
            Me.columnCompanyName = New Global.System.Data.DataColumn(vw.ko, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnModelNo = New Global.System.Data.DataColumn(vw.kr, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelNo)
            Me.columnFreightRate = New Global.System.Data.DataColumn(vw.kr, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFreightRate)
            Me.columnHamali = New Global.System.Data.DataColumn(vw.kv, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHamali)
            Me.columnStCharge = New Global.System.Data.DataColumn(vw.kt, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStCharge)
            Me.columnOtherCharge = New Global.System.Data.DataColumn(vw.kv, GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherCharge)
            Me.columnLRNumber.MaxLength = 50
            Me.columnVehicleNo.MaxLength = 50
            Me.columnLRType.MaxLength = 50
            Me.columnVehicleType.MaxLength = 50
            Me.columnLoadingSlipNo.MaxLength = 50
            Me.columnConsignor.MaxLength = 50
            Me.columnSAddress1.MaxLength = 100
            Me.columnSAddress2.MaxLength = 100
            Me.columnSCity.MaxLength = 30
            Me.columnSState.MaxLength = 30
            Me.columnSPinCode.MaxLength = 30
            Me.columnSPhoneNo.MaxLength = 30
            Me.columnSMobileNo.MaxLength = 30
            Me.columnSEMail.MaxLength = 100
            Me.columnSGSTNo.MaxLength = 50
            Me.columnSPANNo.MaxLength = 50
            Me.columnConsignee.MaxLength = 50
            Me.columnRAddress1.MaxLength = 100
            Me.columnRAddress2.MaxLength = 100
            Me.columnRCity.MaxLength = 30
            Me.columnRState.MaxLength = 30
            Me.columnRPinCode.MaxLength = 30
            Me.columnRPhoneNo.MaxLength = 30
            Me.columnRMobileNo.MaxLength = 30
            Me.columnREMail.MaxLength = 100
            Me.columnRGSTNo.MaxLength = 50
            Me.columnRPANNo.MaxLength = 50
            Me.columnCustomer.MaxLength = 50
            Me.columnCAddress1.MaxLength = 100
            Me.columnCAddress2.MaxLength = 100
            Me.columnCCity.MaxLength = 30
            Me.columnCState.MaxLength = 30
            Me.columnCPinCode.MaxLength = 30
            Me.columnCPhoneNo.MaxLength = 30
            Me.columnCMobileNo.MaxLength = 30
            Me.columnCEMail.MaxLength = 100
            Me.columnCGSTNo.MaxLength = 50
            Me.columnCPANNo.MaxLength = 50
            Me.columnTransporter.MaxLength = 50
            Me.columnTAddress1.MaxLength = 100
            Me.columnTAddress2.MaxLength = 100
            Me.columnTCity.MaxLength = 30
            Me.columnTState.MaxLength = 30
            Me.columnTPinCode.MaxLength = 30
            Me.columnTPhoneNo.MaxLength = 30
            Me.columnTMobileNo.MaxLength = 30
            Me.columnTEMail.MaxLength = 100
            Me.columnTGSTNo.MaxLength = 50
            Me.columnTPANNo.MaxLength = 50
            Me.columnOrigin.MaxLength = 50
            Me.columnDestination.MaxLength = 50
            Me.columnItemRemark1.MaxLength = 500
            Me.columnItemRemark2.MaxLength = 500
            Me.columnUnit.MaxLength = 50
            Me.columnGSTLiability.MaxLength = 50
            Me.columnFreightCondition.MaxLength = 50
            Me.columnFreightAdviceStatus.MaxLength = 50
            Me.columnTranBillStatus.MaxLength = 50
            Me.columnCustBillStatus.MaxLength = 50
            Me.columnVehicleOwner.MaxLength = 50
            Me.columnOPANNo.MaxLength = 50
            Me.columnOGSTNo.MaxLength = 50
            Me.columnOAddress1.MaxLength = 100
            Me.columnOAddress2.MaxLength = 100
            Me.columnOCity.MaxLength = 30
            Me.columnOState.MaxLength = 30
            Me.columnOMobileNo.MaxLength = 30
            Me.columnItemName.MaxLength = 100
            Me.columnExpr1.MaxLength = 10
            Me.columnEWayBillNo.MaxLength = 50
            Me.columnInvValue.MaxLength = 50
            Me.columnRefLRNo.MaxLength = 20
            Me.columnInvNumber.MaxLength = 20
            Me.columnCName.MaxLength = 50
            Me.columnAdd1.MaxLength = 100
            Me.columnAdd2.MaxLength = 100
            Me.columnCity.MaxLength = 50
            Me.columnState.MaxLength = 50
            Me.columnPincode.MaxLength = 20
            Me.columnCountry.MaxLength = 50
            Me.columnPhNo.MaxLength = 50
            Me.columnEMail.MaxLength = 100
            Me.columnPANNo.MaxLength = 20
            Me.columnCSTTinNo.MaxLength = 30
            Me.columnGSTTinNo.MaxLength = 30
            Me.columnTC1.MaxLength = 100
            Me.columnTC2.MaxLength = 100
            Me.columnTC3.MaxLength = 100
            Me.columnTC4.MaxLength = 100
            Me.columnTC5.MaxLength = 100
            Me.columnTC6.MaxLength = 100
            Me.columnTC7.MaxLength = 100
            Me.columnBankName.MaxLength = 50
            Me.columnBankAcNo.MaxLength = 50
            Me.columnBranchCode.MaxLength = 50
            Me.columnIFSCCode.MaxLength = 50
            Me.columnInsuranceCompany.MaxLength = 50
            Me.columnPolicyNo.MaxLength = 50
            Me.columnRemark.MaxLength = 200
            Me.columnRegisteredAt.MaxLength = 50
            Me.columnEngineNo.MaxLength = 50
            Me.columnChassisNo.MaxLength = 50
            Me.columnCompanyName.MaxLength = 50
            Me.columnModelNo.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewLorryReceiptRow() As LorryReceiptRow
            Return CType(Me.NewRow,LorryReceiptRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal e As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LorryReceiptRow(e)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LorryReceiptRow)
        End Function
        
    End Class
    
End Class
