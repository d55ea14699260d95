Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LorryReceiptDataTable
        Inherits Global.System.Data.TypedTableBase(Of LorryReceiptRow)
        
        Private columnLRId As Global.System.Data.DataColumn
        
        Private columnLRNo As Global.System.Data.DataColumn
        
        Private columnLRNumber As Global.System.Data.DataColumn
        
        Private columnLRDate As Global.System.Data.DataColumn
        
        Private columnVehicleId As Global.System.Data.DataColumn
        
        Private columnVehicleNo As Global.System.Data.DataColumn
        
        Private columnLRType As Global.System.Data.DataColumn
        
        Private columnVehicleType As Global.System.Data.DataColumn
        
        Private columnLoadingSlipNo As Global.System.Data.DataColumn
        
        Private columnConsignorId As Global.System.Data.DataColumn
        
        Private columnConsignor As Global.System.Data.DataColumn
        
        Private columnSAddress1 As Global.System.Data.DataColumn
        
        Private columnSAddress2 As Global.System.Data.DataColumn
        
        Private columnSCity As Global.System.Data.DataColumn
        
        Private columnSState As Global.System.Data.DataColumn
        
        Private columnSPinCode As Global.System.Data.DataColumn
        
        Private columnSPhoneNo As Global.System.Data.DataColumn
        
        Private columnSMobileNo As Global.System.Data.DataColumn
        
        Private columnSEMail As Global.System.Data.DataColumn
        
        Private columnSGSTNo As Global.System.Data.DataColumn
        
        Private columnSPANNo As Global.System.Data.DataColumn
        
        Private columnConsigneeId As Global.System.Data.DataColumn
        
        Private columnConsignee As Global.System.Data.DataColumn
        
        Private columnRAddress1 As Global.System.Data.DataColumn
        
        Private columnRAddress2 As Global.System.Data.DataColumn
        
        Private columnRCity As Global.System.Data.DataColumn
        
        Private columnRState As Global.System.Data.DataColumn
        
        Private columnRPinCode As Global.System.Data.DataColumn
        
        Private columnRPhoneNo As Global.System.Data.DataColumn
        
        Private columnRMobileNo As Global.System.Data.DataColumn
        
        Private columnREMail As Global.System.Data.DataColumn
        
        Private columnRGSTNo As Global.System.Data.DataColumn
        
        Private columnRPANNo As Global.System.Data.DataColumn
        
        Private columnCustomerId As Global.System.Data.DataColumn
        
        Private columnCustomer As Global.System.Data.DataColumn
        
        Private columnCAddress1 As Global.System.Data.DataColumn
        
        Private columnCAddress2 As Global.System.Data.DataColumn
        
        Private columnCCity As Global.System.Data.DataColumn
        
        Private columnCState As Global.System.Data.DataColumn
        
        Private columnCPinCode As Global.System.Data.DataColumn
        
        Private columnCPhoneNo As Global.System.Data.DataColumn
        
        Private columnCMobileNo As Global.System.Data.DataColumn
        
        Private columnCEMail As Global.System.Data.DataColumn
        
        Private columnCGSTNo As Global.System.Data.DataColumn
        
        Private columnCPANNo As Global.System.Data.DataColumn
        
        Private columnTransporterId As Global.System.Data.DataColumn
        
        Private columnTransporter As Global.System.Data.DataColumn
        
        Private columnTAddress1 As Global.System.Data.DataColumn
        
        Private columnTAddress2 As Global.System.Data.DataColumn
        
        Private columnTCity As Global.System.Data.DataColumn
        
        Private columnTState As Global.System.Data.DataColumn
        
        Private columnTPinCode As Global.System.Data.DataColumn
        
        Private columnTPhoneNo As Global.System.Data.DataColumn
        
        Private columnTMobileNo As Global.System.Data.DataColumn
        
        Private columnTEMail As Global.System.Data.DataColumn
        
        Private columnTGSTNo As Global.System.Data.DataColumn
        
        Private columnTPANNo As Global.System.Data.DataColumn
        
        Private columnOrigin As Global.System.Data.DataColumn
        
        Private columnDestination As Global.System.Data.DataColumn
        
        Private columnItemRemark1 As Global.System.Data.DataColumn
        
        Private columnItemRemark2 As Global.System.Data.DataColumn
        
        Private columnUnit As Global.System.Data.DataColumn
        
        Private columnLoadWeight As Global.System.Data.DataColumn
        
        Private columnGrossWeight As Global.System.Data.DataColumn
        
        Private columnTareWeight As Global.System.Data.DataColumn
        
        Private columnCustRate As Global.System.Data.DataColumn
        
        Private columnTranRate As Global.System.Data.DataColumn
        
        Private columnCustTotal As Global.System.Data.DataColumn
        
        Private columnTranTotal As Global.System.Data.DataColumn
        
        Private columnAdvancePaid As Global.System.Data.DataColumn
        
        Private columnGSTLiability As Global.System.Data.DataColumn
        
        Private columnFreightCondition As Global.System.Data.DataColumn
        
        Private columnFreightAdviceStatus As Global.System.Data.DataColumn
        
        Private columnTranBillStatus As Global.System.Data.DataColumn
        
        Private columnCustBillStatus As Global.System.Data.DataColumn
        
        Private columnCId As Global.System.Data.DataColumn
        
        Private columnOwnerId As Global.System.Data.DataColumn
        
        Private columnVehicleOwner As Global.System.Data.DataColumn
        
        Private columnOPANNo As Global.System.Data.DataColumn
        
        Private columnOGSTNo As Global.System.Data.DataColumn
        
        Private columnOAddress1 As Global.System.Data.DataColumn
        
        Private columnOAddress2 As Global.System.Data.DataColumn
        
        Private columnOCity As Global.System.Data.DataColumn
        
        Private columnOState As Global.System.Data.DataColumn
        
        Private columnOMobileNo As Global.System.Data.DataColumn
        
        Private columnItemName As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnExpr1 As Global.System.Data.DataColumn
        
        Private columnActualWeight As Global.System.Data.DataColumn
        
        Private columnChargeWeight As Global.System.Data.DataColumn
        
        Private columnRatePer As Global.System.Data.DataColumn
        
        Private columnTotalAmt As Global.System.Data.DataColumn
        
        Private columnTRatePer As Global.System.Data.DataColumn
        
        Private columnTTotalAmt As Global.System.Data.DataColumn
        
        Private columnUnloadWeight As Global.System.Data.DataColumn
        
        Private columnInvDate As Global.System.Data.DataColumn
        
        Private columnEWayBillNo As Global.System.Data.DataColumn
        
        Private columnEWayBillDate As Global.System.Data.DataColumn
        
        Private columnInvValue As Global.System.Data.DataColumn
        
        Private columnRefLRNo As Global.System.Data.DataColumn
        
        Private columnInvNumber As Global.System.Data.DataColumn
        
        Private columnCName As Global.System.Data.DataColumn
        
        Private columnAdd1 As Global.System.Data.DataColumn
        
        Private columnAdd2 As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnPincode As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnPhNo As Global.System.Data.DataColumn
        
        Private columnEMail As Global.System.Data.DataColumn
        
        Private columnPANNo As Global.System.Data.DataColumn
        
        Private columnCSTTinNo As Global.System.Data.DataColumn
        
        Private columnGSTTinNo As Global.System.Data.DataColumn
        
        Private columnTC1 As Global.System.Data.DataColumn
        
        Private columnTC2 As Global.System.Data.DataColumn
        
        Private columnTC3 As Global.System.Data.DataColumn
        
        Private columnTC4 As Global.System.Data.DataColumn
        
        Private columnTC5 As Global.System.Data.DataColumn
        
        Private columnTC6 As Global.System.Data.DataColumn
        
        Private columnTC7 As Global.System.Data.DataColumn
        
        Private columnBankName As Global.System.Data.DataColumn
        
        Private columnBankAcNo As Global.System.Data.DataColumn
        
        Private columnBranchCode As Global.System.Data.DataColumn
        
        Private columnIFSCCode As Global.System.Data.DataColumn
        
        Private columnInsuranceCompany As Global.System.Data.DataColumn
        
        Private columnPolicyNo As Global.System.Data.DataColumn
        
        Private columnPremiumAmt As Global.System.Data.DataColumn
        
        Private columnRemark As Global.System.Data.DataColumn
        
        Private columnRegisteredAt As Global.System.Data.DataColumn
        
        Private columnEngineNo As Global.System.Data.DataColumn
        
        Private columnChassisNo As Global.System.Data.DataColumn
        
        Private columnCompanyName As Global.System.Data.DataColumn
        
        Private columnModelNo As Global.System.Data.DataColumn
        
        Private columnFreightRate As Global.System.Data.DataColumn
        
        Private columnHamali As Global.System.Data.DataColumn
        
        Private columnStCharge As Global.System.Data.DataColumn
        
        Private columnOtherCharge As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitLorryReceiptColumns()
            Me.columnLRId = MyBase.Columns([Module].up(Of String)(494403897UI))
            Me.columnLRNo = MyBase.Columns([Module].ur(Of String)(4079130866UI))
            Me.columnLRNumber = MyBase.Columns([Module].uq(Of String)(3127219152UI))
            Me.columnLRDate = MyBase.Columns([Module].up(Of String)(1123280480UI))
            Me.columnVehicleId = MyBase.Columns([Module].uq(Of String)(3405474820UI))
            Me.columnVehicleNo = MyBase.Columns([Module].ut(Of String)(3011554414UI))
            Me.columnLRType = MyBase.Columns([Module].uq(Of String)(3921469200UI))
            Me.columnVehicleType = MyBase.Columns([Module].uq(Of String)(1569881799UI))
            Me.columnLoadingSlipNo = MyBase.Columns([Module].ut(Of String)(2874266658UI))
            Me.columnConsignorId = MyBase.Columns([Module].us(Of String)(1369202481UI))
            Me.columnConsignor = MyBase.Columns([Module].us(Of String)(2342320085UI))
            Me.columnSAddress1 = MyBase.Columns([Module].uq(Of String)(3576896857UI))
            Me.columnSAddress2 = MyBase.Columns([Module].up(Of String)(3137752938UI))
            Me.columnSCity = MyBase.Columns([Module].ur(Of String)(1909224693UI))
            Me.columnSState = MyBase.Columns([Module].uq(Of String)(2295133660UI))
            Me.columnSPinCode = MyBase.Columns([Module].up(Of String)(1879999772UI))
            Me.columnSPhoneNo = MyBase.Columns([Module].uq(Of String)(4145443918UI))
            Me.columnSMobileNo = MyBase.Columns([Module].uq(Of String)(3220288789UI))
            Me.columnSEMail = MyBase.Columns([Module].ut(Of String)(4005986035UI))
            Me.columnSGSTNo = MyBase.Columns([Module].ur(Of String)(1618457404UI))
            Me.columnSPANNo = MyBase.Columns([Module].uq(Of String)(419023683UI))
            Me.columnConsigneeId = MyBase.Columns([Module].us(Of String)(2534662160UI))
            Me.columnConsignee = MyBase.Columns([Module].ut(Of String)(2484658204UI))
            Me.columnRAddress1 = MyBase.Columns([Module].us(Of String)(185930072UI))
            Me.columnRAddress2 = MyBase.Columns([Module].us(Of String)(1159047676UI))
            Me.columnRCity = MyBase.Columns([Module].up(Of String)(1997505519UI))
            Me.columnRState = MyBase.Columns([Module].ut(Of String)(3226769127UI))
            Me.columnRPinCode = MyBase.Columns([Module].ur(Of String)(1588560704UI))
            Me.columnRPhoneNo = MyBase.Columns([Module].uq(Of String)(4119644199UI))
            Me.columnRMobileNo = MyBase.Columns([Module].ur(Of String)(3422854538UI))
            Me.columnREMail = MyBase.Columns([Module].us(Of String)(1729668400UI))
            Me.columnRGSTNo = MyBase.Columns([Module].us(Of String)(798581757UI))
            Me.columnRPANNo = MyBase.Columns([Module].us(Of String)(4162462410UI))
            Me.columnCustomerId = MyBase.Columns([Module].us(Of String)(3231375767UI))
            Me.columnCustomer = MyBase.Columns([Module].us(Of String)(714519835UI))
            Me.columnCAddress1 = MyBase.Columns([Module].us(Of String)(2132165280UI))
            Me.columnCAddress2 = MyBase.Columns([Module].uq(Of String)(2362403578UI))
            Me.columnCCity = MyBase.Columns([Module].uq(Of String)(2005795510UI))
            Me.columnCState = MyBase.Columns([Module].ut(Of String)(2679462431UI))
            Me.columnCPinCode = MyBase.Columns([Module].us(Of String)(336241186UI))
            Me.columnCPhoneNo = MyBase.Columns([Module].ur(Of String)(3296519099UI))
            Me.columnCMobileNo = MyBase.Columns([Module].ur(Of String)(3602234738UI))
            Me.columnCEMail = MyBase.Columns([Module].us(Of String)(1795917592UI))
            Me.columnCGSTNo = MyBase.Columns([Module].ur(Of String)(1462225265UI))
            Me.columnCPANNo = MyBase.Columns([Module].us(Of String)(738738066UI))
            Me.columnTransporterId = MyBase.Columns([Module].ur(Of String)(2700036171UI))
            Me.columnTransporter = MyBase.Columns([Module].ut(Of String)(4141420686UI))
            Me.columnTAddress1 = MyBase.Columns([Module].ut(Of String)(221219450UI))
            Me.columnTAddress2 = MyBase.Columns([Module].ut(Of String)(3594113990UI))
            Me.columnTCity = MyBase.Columns([Module].ur(Of String)(4183769316UI))
            Me.columnTState = MyBase.Columns([Module].ur(Of String)(820897287UI))
            Me.columnTPinCode = MyBase.Columns([Module].us(Of String)(990923832UI))
            Me.columnTPhoneNo = MyBase.Columns([Module].up(Of String)(1911010658UI))
            Me.columnTMobileNo = MyBase.Columns([Module].us(Of String)(4228711602UI))
            Me.columnTEMail = MyBase.Columns([Module].us(Of String)(906861910UI))
            Me.columnTGSTNo = MyBase.Columns([Module].up(Of String)(653257492UI))
            Me.columnTPANNo = MyBase.Columns([Module].ur(Of String)(530129998UI))
            Me.columnOrigin = MyBase.Columns([Module].ut(Of String)(978172767UI))
            Me.columnDestination = MyBase.Columns([Module].uq(Of String)(971900264UI))
            Me.columnItemRemark1 = MyBase.Columns([Module].ut(Of String)(3564429202UI))
            Me.columnItemRemark2 = MyBase.Columns([Module].ur(Of String)(1708147504UI))
            Me.columnUnit = MyBase.Columns([Module].up(Of String)(2286940455UI))
            Me.columnLoadWeight = MyBase.Columns([Module].us(Of String)(2348725586UI))
            Me.columnGrossWeight = MyBase.Columns([Module].ut(Of String)(2065364962UI))
            Me.columnTareWeight = MyBase.Columns([Module].us(Of String)(4294960794UI))
            Me.columnCustRate = MyBase.Columns([Module].up(Of String)(4053325825UI))
            Me.columnTranRate = MyBase.Columns([Module].ur(Of String)(1357586815UI))
            Me.columnCustTotal = MyBase.Columns([Module].up(Of String)(4042988863UI))
            Me.columnTranTotal = MyBase.Columns([Module].uq(Of String)(2346733098UI))
            Me.columnAdvancePaid = MyBase.Columns([Module].us(Of String)(2600911352UI))
            Me.columnGSTLiability = MyBase.Columns([Module].ur(Of String)(440439898UI))
            Me.columnFreightCondition = MyBase.Columns([Module].ut(Of String)(206377056UI))
            Me.columnFreightAdviceStatus = MyBase.Columns([Module].ur(Of String)(2610346071UI))
            Me.columnTranBillStatus = MyBase.Columns([Module].us(Of String)(2072321589UI))
            Me.columnCustBillStatus = MyBase.Columns([Module].uq(Of String)(294613086UI))
            Me.columnCId = MyBase.Columns([Module].up(Of String)(3476134052UI))
            Me.columnOwnerId = MyBase.Columns([Module].uq(Of String)(3167736108UI))
            Me.columnVehicleOwner = MyBase.Columns([Module].uq(Of String)(3073713228UI))
            Me.columnOPANNo = MyBase.Columns([Module].up(Of String)(3866199976UI))
            Me.columnOGSTNo = MyBase.Columns([Module].ur(Of String)(1445825843UI))
            Me.columnOAddress1 = MyBase.Columns([Module].us(Of String)(1176247042UI))
            Me.columnOAddress2 = MyBase.Columns([Module].ur(Of String)(4182318244UI))
            Me.columnOCity = MyBase.Columns([Module].uq(Of String)(2479366448UI))
            Me.columnOState = MyBase.Columns([Module].us(Of String)(3609041052UI))
            Me.columnOMobileNo = MyBase.Columns([Module].uq(Of String)(959864539UI))
            Me.columnItemName = MyBase.Columns([Module].up(Of String)(275206629UI))
            Me.columnQty = MyBase.Columns([Module].up(Of String)(530892047UI))
            Me.columnExpr1 = MyBase.Columns([Module].ur(Of String)(3614280944UI))
            Me.columnActualWeight = MyBase.Columns([Module].uq(Of String)(1290672888UI))
            Me.columnChargeWeight = MyBase.Columns([Module].uq(Of String)(1409542244UI))
            Me.columnRatePer = MyBase.Columns([Module].uq(Of String)(1052934176UI))
            Me.columnTotalAmt = MyBase.Columns([Module].ur(Of String)(2372623543UI))
            Me.columnTRatePer = MyBase.Columns([Module].ut(Of String)(4178535448UI))
            Me.columnTTotalAmt = MyBase.Columns([Module].up(Of String)(1050921746UI))
            Me.columnUnloadWeight = MyBase.Columns([Module].up(Of String)(2218380886UI))
            Me.columnInvDate = MyBase.Columns([Module].us(Of String)(395471513UI))
            Me.columnEWayBillNo = MyBase.Columns([Module].uq(Of String)(4246736308UI))
            Me.columnEWayBillDate = MyBase.Columns([Module].ut(Of String)(273176606UI))
            Me.columnInvValue = MyBase.Columns([Module].ur(Of String)(781349804UI))
            Me.columnRefLRNo = MyBase.Columns([Module].ur(Of String)(2638791699UI))
            Me.columnInvNumber = MyBase.Columns([Module].up(Of String)(3120878179UI))
            Me.columnCName = MyBase.Columns([Module].ut(Of String)(265755409UI))
            Me.columnAdd1 = MyBase.Columns([Module].uq(Of String)(1564340558UI))
            Me.columnAdd2 = MyBase.Columns([Module].ut(Of String)(2694313602UI))
            Me.columnCity = MyBase.Columns([Module].uq(Of String)(2543001611UI))
            Me.columnState = MyBase.Columns([Module].uq(Of String)(3705895452UI))
            Me.columnPincode = MyBase.Columns([Module].uq(Of String)(1683209914UI))
            Me.columnCountry = MyBase.Columns([Module].up(Of String)(3379302229UI))
            Me.columnPhNo = MyBase.Columns([Module].ur(Of String)(4174118533UI))
            Me.columnEMail = MyBase.Columns([Module].up(Of String)(2443055418UI))
            Me.columnPANNo = MyBase.Columns([Module].us(Of String)(1483888135UI))
            Me.columnCSTTinNo = MyBase.Columns([Module].ut(Of String)(1390053589UI))
            Me.columnGSTTinNo = MyBase.Columns([Module].up(Of String)(3694270787UI))
            Me.columnTC1 = MyBase.Columns([Module].us(Of String)(2810452793UI))
            Me.columnTC2 = MyBase.Columns([Module].up(Of String)(17843112UI))
            Me.columnTC3 = MyBase.Columns([Module].up(Of String)(1786967114UI))
            Me.columnTC4 = MyBase.Columns([Module].ut(Of String)(2109900921UI))
            Me.columnTC5 = MyBase.Columns([Module].ut(Of String)(1922517891UI))
            Me.columnTC6 = MyBase.Columns([Module].us(Of String)(1921397111UI))
            Me.columnTC7 = MyBase.Columns([Module].ur(Of String)(2891462577UI))
            Me.columnBankName = MyBase.Columns([Module].ut(Of String)(4156271857UI))
            Me.columnBankAcNo = MyBase.Columns([Module].us(Of String)(822186624UI))
            Me.columnBranchCode = MyBase.Columns([Module].uq(Of String)(3983197877UI))
            Me.columnIFSCCode = MyBase.Columns([Module].us(Of String)(864217585UI))
            Me.columnInsuranceCompany = MyBase.Columns([Module].uq(Of String)(3109642186UI))
            Me.columnPolicyNo = MyBase.Columns([Module].ur(Of String)(4189066883UI))
            Me.columnPremiumAmt = MyBase.Columns([Module].ur(Of String)(199815226UI))
            Me.columnRemark = MyBase.Columns([Module].uq(Of String)(82674093UI))
            Me.columnRegisteredAt = MyBase.Columns([Module].up(Of String)(3683933825UI))
            Me.columnEngineNo = MyBase.Columns([Module].uq(Of String)(2225957256UI))
            Me.columnChassisNo = MyBase.Columns([Module].up(Of String)(1776630152UI))
            Me.columnCompanyName = MyBase.Columns([Module].us(Of String)(143285747UI))
            Me.columnModelNo = MyBase.Columns([Module].ur(Of String)(3472997155UI))
            Me.columnFreightRate = MyBase.Columns([Module].ut(Of String)(3054237268UI))
            Me.columnHamali = MyBase.Columns([Module].uq(Of String)(3957398158UI))
            Me.columnStCharge = MyBase.Columns([Module].ur(Of String)(1638703321UI))
            Me.columnOtherCharge = MyBase.Columns([Module].ut(Of String)(1367789998UI))
        End Sub
        
    End Class
    
End Class
