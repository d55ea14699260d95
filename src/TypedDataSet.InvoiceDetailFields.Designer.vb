Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RecordTable
        Inherits Global.System.Data.TypedTableBase(Of SalesRow)
        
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
        
        Private columnFAId As Global.System.Data.DataColumn
        
        Private columnFANo As Global.System.Data.DataColumn
        
        Private columnFADate As Global.System.Data.DataColumn
        
        Private columnLRId As Global.System.Data.DataColumn
        
        Private columnLRNo As Global.System.Data.DataColumn
        
        Private columnLRNumber As Global.System.Data.DataColumn
        
        Private columnLRDate As Global.System.Data.DataColumn
        
        Private columnLRDt As Global.System.Data.DataColumn
        
        Private columnTruckNo As Global.System.Data.DataColumn
        
        Private columnTransporterId As Global.System.Data.DataColumn
        
        Private columnTransporter As Global.System.Data.DataColumn
        
        Private columnOrigin As Global.System.Data.DataColumn
        
        Private columnDestination As Global.System.Data.DataColumn
        
        Private columnCustRate As Global.System.Data.DataColumn
        
        Private columnTranRate As Global.System.Data.DataColumn
        
        Private columnLoadWeight As Global.System.Data.DataColumn
        
        Private columnUnloadWeight As Global.System.Data.DataColumn
        
        Private columnUnionCharges As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitializeColumns()
            Me.columnSalesId = MyBase.Columns([Module].ut(Of String)(4245317444UI))
            Me.columnSalesNo = MyBase.Columns([Module].ut(Of String)(3128440461UI))
            Me.columnSalesType = MyBase.Columns([Module].up(Of String)(392712376UI))
            Me.columnInvoiceNo = MyBase.Columns([Module].us(Of String)(3018413416UI))
            Me.columnInvoiceNumber = MyBase.Columns([Module].us(Of String)(1372800436UI))
            Me.columnSalesAcType = MyBase.Columns([Module].ur(Of String)(3348112788UI))
            Me.columnTIRINo = MyBase.Columns([Module].up(Of String)(2888605317UI))
            Me.columnTIRINumber = MyBase.Columns([Module].us(Of String)(2733409736UI))
            Me.columnLedgerId = MyBase.Columns([Module].ut(Of String)(4247170549UI))
            Me.columnLedgerCode = MyBase.Columns([Module].up(Of String)(1119481315UI))
            Me.columnLedgerName = MyBase.Columns([Module].ur(Of String)(3239627843UI))
            Me.columnCustName = MyBase.Columns([Module].ur(Of String)(231162998UI))
            Me.columnCustAdd = MyBase.Columns([Module].ur(Of String)(1759741193UI))
            Me.columnAddress1 = MyBase.Columns([Module].ur(Of String)(3399706477UI))
            Me.columnAddress2 = MyBase.Columns([Module].us(Of String)(1039360294UI))
            Me.columnCity = MyBase.Columns([Module].uq(Of String)(2543001611UI))
            Me.columnPinCode = MyBase.Columns([Module].ur(Of String)(953981365UI))
            Me.columnState = MyBase.Columns([Module].uq(Of String)(3705895452UI))
            Me.columnCountry = MyBase.Columns([Module].ut(Of String)(1833454750UI))
            Me.columnPhoneNo = MyBase.Columns([Module].us(Of String)(2859502619UI))
            Me.columnMobileNo = MyBase.Columns([Module].up(Of String)(2570898127UI))
            Me.columnFaxNo = MyBase.Columns([Module].us(Of String)(2691378775UI))
            Me.columnEMail = MyBase.Columns([Module].up(Of String)(2443055418UI))
            Me.columnPANNo = MyBase.Columns([Module].us(Of String)(1483888135UI))
            Me.columnSalesInvoiceDate = MyBase.Columns([Module].uq(Of String)(26486657UI))
            Me.columnCreditdays = MyBase.Columns([Module].up(Of String)(1610178227UI))
            Me.columnSalesDueDate = MyBase.Columns([Module].uq(Of String)(2672000206UI))
            Me.columnMaterialAmt = MyBase.Columns([Module].ur(Of String)(1971920237UI))
            Me.columnCST_Per = MyBase.Columns([Module].us(Of String)(2565285892UI))
            Me.columnCST_Amt = MyBase.Columns([Module].ut(Of String)(1644218615UI))
            Me.columnCST_AddPer = MyBase.Columns([Module].ut(Of String)(2388182643UI))
            Me.columnCST_AddAmt = MyBase.Columns([Module].ur(Of String)(2904015504UI))
            Me.columnVAT_Per = MyBase.Columns([Module].ur(Of String)(3012500449UI))
            Me.columnVAT_Amt = MyBase.Columns([Module].up(Of String)(3281409873UI))
            Me.columnVAT_AddPer = MyBase.Columns([Module].ut(Of String)(679471782UI))
            Me.columnVAT_AddAmt = MyBase.Columns([Module].ur(Of String)(764006031UI))
            Me.columnAdjustAmt = MyBase.Columns([Module].uq(Of String)(4032115803UI))
            Me.columnFreightAmt = MyBase.Columns([Module].ur(Of String)(1986868587UI))
            Me.columnSalesBillAmt = MyBase.Columns([Module].uq(Of String)(4150985159UI))
            Me.columnReceivedAmt = MyBase.Columns([Module].ut(Of String)(1054237842UI))
            Me.columnDueAmt = MyBase.Columns([Module].up(Of String)(843121973UI))
            Me.columnRemark1 = MyBase.Columns([Module].ur(Of String)(4190517955UI))
            Me.columnRemark2 = MyBase.Columns([Module].ut(Of String)(1616386932UI))
            Me.columnRemark3 = MyBase.Columns([Module].up(Of String)(1482335518UI))
            Me.columnReference = MyBase.Columns([Module].ur(Of String)(1439077204UI))
            Me.columnSalesDetailId = MyBase.Columns([Module].uq(Of String)(3571355616UI))
            Me.columnItemId = MyBase.Columns([Module].us(Of String)(592024907UI))
            Me.columnTItemCode = MyBase.Columns([Module].ut(Of String)(2358497855UI))
            Me.columnTItemName = MyBase.Columns([Module].up(Of String)(1532959795UI))
            Me.columnItemType = MyBase.Columns([Module].up(Of String)(1973032430UI))
            Me.columnItemCategory = MyBase.Columns([Module].us(Of String)(4259335334UI))
            Me.columnMfgName = MyBase.Columns([Module].ur(Of String)(3854905616UI))
            Me.columnQty = MyBase.Columns([Module].ur(Of String)(2978757254UI))
            Me.columnUOM = MyBase.Columns([Module].us(Of String)(6398999UI))
            Me.columnSalesRate = MyBase.Columns([Module].ut(Of String)(1254610161UI))
            Me.columnItemTotal = MyBase.Columns([Module].up(Of String)(3813454633UI))
            Me.columnRemark = MyBase.Columns([Module].us(Of String)(3814807493UI))
            Me.columnImgPath = MyBase.Columns([Module].up(Of String)(2356560557UI))
            Me.columnItemImage = MyBase.Columns([Module].ut(Of String)(499509949UI))
            Me.columnPurchaseDetailId = MyBase.Columns([Module].ur(Of String)(3564138327UI))
            Me.columnUId = MyBase.Columns([Module].up(Of String)(331751137UI))
            Me.columnSrNo = MyBase.Columns([Module].up(Of String)(2100875139UI))
            Me.columnCustType = MyBase.Columns([Module].ur(Of String)(337252520UI))
            Me.columnPcs = MyBase.Columns([Module].uq(Of String)(475211119UI))
            Me.columnSys_Time = MyBase.Columns([Module].uq(Of String)(2682129445UI))
            Me.columnCurrUsr = MyBase.Columns([Module].us(Of String)(3362470378UI))
            Me.columnItemTot = MyBase.Columns([Module].up(Of String)(3047458912UI))
            Me.columnDiscPer = MyBase.Columns([Module].ur(Of String)(4020788538UI))
            Me.columnDiscAmt = MyBase.Columns([Module].us(Of String)(3722936297UI))
            Me.columnAQty = MyBase.Columns([Module].uq(Of String)(1043758180UI))
            Me.columnAUOM = MyBase.Columns([Module].ut(Of String)(1961468204UI))
            Me.columnTS_Id = MyBase.Columns([Module].uq(Of String)(687150112UI))
            Me.columnTS_Name = MyBase.Columns([Module].ut(Of String)(4223053853UI))
            Me.columnTS_Percent = MyBase.Columns([Module].ur(Of String)(3118589971UI))
            Me.columnTS_SurchargePercent = MyBase.Columns([Module].us(Of String)(3002004459UI))
            Me.columnVATCST = MyBase.Columns([Module].uq(Of String)(1731174597UI))
            Me.columnCST_Per1 = MyBase.Columns([Module].us(Of String)(2557476618UI))
            Me.columnCST_Amt1 = MyBase.Columns([Module].up(Of String)(511278656UI))
            Me.columnCST_AddPer1 = MyBase.Columns([Module].us(Of String)(3044035420UI))
            Me.columnCST_AddAmt1 = MyBase.Columns([Module].uq(Of String)(2180852302UI))
            Me.columnVAT_Per1 = MyBase.Columns([Module].uq(Of String)(2299721658UI))
            Me.columnVAT_Amt1 = MyBase.Columns([Module].up(Of String)(2791773494UI))
            Me.columnVAT_AddPer1 = MyBase.Columns([Module].ur(Of String)(4005840188UI))
            Me.columnVAT_AddAmt1 = MyBase.Columns([Module].ut(Of String)(1571859750UI))
            Me.columnGSTNo = MyBase.Columns([Module].uq(Of String)(3111548672UI))
            Me.columnLength = MyBase.Columns([Module].uq(Of String)(3912293204UI))
            Me.columnWidth = MyBase.Columns([Module].ur(Of String)(583174759UI))
            Me.columnSqMtr = MyBase.Columns([Module].up(Of String)(4167032407UI))
            Me.columnHSNCode = MyBase.Columns([Module].ut(Of String)(454982767UI))
            Me.columnTaxPer = MyBase.Columns([Module].uq(Of String)(3317946424UI))
            Me.columnISalesRate = MyBase.Columns([Module].us(Of String)(2497632927UI))
            Me.columnCalcType = MyBase.Columns([Module].ur(Of String)(4281659127UI))
            Me.columnSqft = MyBase.Columns([Module].ut(Of String)(634944600UI))
            Me.columnItemAmt = MyBase.Columns([Module].us(Of String)(2053105086UI))
            Me.columnL1 = MyBase.Columns([Module].ur(Of String)(4221865727UI))
            Me.columnL2 = MyBase.Columns([Module].uq(Of String)(4005362841UI))
            Me.columnW1 = MyBase.Columns([Module].us(Of String)(1290142287UI))
            Me.columnW2 = MyBase.Columns([Module].ut(Of String)(2703579127UI))
            Me.columnB1 = MyBase.Columns([Module].uq(Of String)(1560705803UI))
            Me.columnB2 = MyBase.Columns([Module].us(Of String)(1776701089UI))
            Me.columnB3 = MyBase.Columns([Module].ut(Of String)(3640494277UI))
            Me.columnB4 = MyBase.Columns([Module].ut(Of String)(3453111247UI))
            Me.columnB1Rate = MyBase.Columns([Module].ur(Of String)(3625382799UI))
            Me.columnB2Rate = MyBase.Columns([Module].up(Of String)(1385503695UI))
            Me.columnB3Rate = MyBase.Columns([Module].ur(Of String)(1164709337UI))
            Me.columnB4Rate = MyBase.Columns([Module].uq(Of String)(2129252864UI))
            Me.columnB1RunningFt = MyBase.Columns([Module].us(Of String)(3638874375UI))
            Me.columnB2RunningFt = MyBase.Columns([Module].uq(Of String)(4160161155UI))
            Me.columnB3RunningFt = MyBase.Columns([Module].ur(Of String)(1388934587UI))
            Me.columnB4RunningFt = MyBase.Columns([Module].us(Of String)(383273875UI))
            Me.columnB1Charge = MyBase.Columns([Module].ut(Of String)(3236043429UI))
            Me.columnB2Charge = MyBase.Columns([Module].ut(Of String)(807485236UI))
            Me.columnB3Charge = MyBase.Columns([Module].up(Of String)(1074334302UI))
            Me.columnB4Charge = MyBase.Columns([Module].us(Of String)(1716857398UI))
            Me.columnWork1 = MyBase.Columns([Module].up(Of String)(818648884UI))
            Me.columnWork1Rate = MyBase.Columns([Module].ur(Of String)(1724546926UI))
            Me.columnWork1Total = MyBase.Columns([Module].ut(Of String)(3603388292UI))
            Me.columnWork2 = MyBase.Columns([Module].uq(Of String)(2165181822UI))
            Me.columnWork2Rate = MyBase.Columns([Module].ut(Of String)(1002289463UI))
            Me.columnWork2Total = MyBase.Columns([Module].uq(Of String)(883418625UI))
            Me.columnSOId = MyBase.Columns([Module].up(Of String)(3835189090UI))
            Me.columnConsigneeId = MyBase.Columns([Module].ur(Of String)(947232726UI))
            Me.columnSOId1 = MyBase.Columns([Module].up(Of String)(1063997340UI))
            Me.columnSONo = MyBase.Columns([Module].ut(Of String)(1182251296UI))
            Me.columnSODate = MyBase.Columns([Module].ur(Of String)(1679701876UI))
            Me.columnPOId = MyBase.Columns([Module].uq(Of String)(2495990171UI))
            Me.columnPONo = MyBase.Columns([Module].ut(Of String)(4172958579UI))
            Me.columnPODate = MyBase.Columns([Module].ur(Of String)(3834659699UI))
            Me.columnChallanId = MyBase.Columns([Module].ur(Of String)(4140375338UI))
            Me.columnChallanNo = MyBase.Columns([Module].ur(Of String)(2857719382UI))
            Me.columnChallanDate = MyBase.Columns([Module].up(Of String)(670132251UI))
            Me.columnReportNo = MyBase.Columns([Module].ur(Of String)(411994270UI))
            Me.columnReportDate = MyBase.Columns([Module].ut(Of String)(1347370735UI))
            Me.columnVendorCode = MyBase.Columns([Module].up(Of String)(296941086UI))
            Me.columnClient = MyBase.Columns([Module].uq(Of String)(4108561717UI))
            Me.columnGONo = MyBase.Columns([Module].us(Of String)(4995226UI))
            Me.columnServiceReportNo = MyBase.Columns([Module].ut(Of String)(1527332568UI))
            Me.columnJMSNo = MyBase.Columns([Module].ut(Of String)(3408584065UI))
            Me.columnInvoiceSentTo = MyBase.Columns([Module].ur(Of String)(4050685238UI))
            Me.columnWorkArea = MyBase.Columns([Module].up(Of String)(531952580UI))
            Me.columnOtherNo1 = MyBase.Columns([Module].ur(Of String)(1604960126UI))
            Me.columnOtherDate1 = MyBase.Columns([Module].uq(Of String)(3395345581UI))
            Me.columnOtherNo2 = MyBase.Columns([Module].uq(Of String)(3038737513UI))
            Me.columnOtherDate2 = MyBase.Columns([Module].uq(Of String)(1994713028UI))
            Me.columnBillRemark1 = MyBase.Columns([Module].ur(Of String)(397045920UI))
            Me.columnBillRemark2 = MyBase.Columns([Module].ur(Of String)(1619908476UI))
            Me.columnBillRemark3 = MyBase.Columns([Module].uq(Of String)(418070440UI))
            Me.columnBillRemark4 = MyBase.Columns([Module].up(Of String)(1233187897UI))
            Me.columnBillRemark5 = MyBase.Columns([Module].ur(Of String)(3140286960UI))
            Me.columnBillRemark6 = MyBase.Columns([Module].ut(Of String)(1887256234UI))
            Me.columnBillRemark = MyBase.Columns([Module].uq(Of String)(4237560312UI))
            Me.columnStatus = MyBase.Columns([Module].uq(Of String)(61462372UI))
            Me.columnShippingChages = MyBase.Columns([Module].ut(Of String)(2254601097UI))
            Me.columnCODCharges = MyBase.Columns([Module].uq(Of String)(4118690956UI))
            Me.columnPFCharges = MyBase.Columns([Module].ut(Of String)(3761086534UI))
            Me.columnCId = MyBase.Columns([Module].us(Of String)(3598247187UI))
            Me.columnFAId = MyBase.Columns([Module].us(Of String)(3958713106UI))
            Me.columnFANo = MyBase.Columns([Module].us(Of String)(3472154304UI))
            Me.columnFADate = MyBase.Columns([Module].ut(Of String)(364075298UI))
            Me.columnLRId = MyBase.Columns([Module].ut(Of String)(78363602UI))
            Me.columnLRNo = MyBase.Columns([Module].uq(Of String)(1395778250UI))
            Me.columnLRNumber = MyBase.Columns([Module].ut(Of String)(453129662UI))
            Me.columnLRDate = MyBase.Columns([Module].ur(Of String)(1327690115UI))
            Me.columnLRDt = MyBase.Columns([Module].ur(Of String)(462136887UI))
            Me.columnTruckNo = MyBase.Columns([Module].ur(Of String)(1633405754UI))
            Me.columnTransporterId = MyBase.Columns([Module].ut(Of String)(1712862493UI))
            Me.columnTransporter = MyBase.Columns([Module].uq(Of String)(2160593824UI))
            Me.columnOrigin = MyBase.Columns([Module].up(Of String)(3179100786UI))
            Me.columnDestination = MyBase.Columns([Module].ur(Of String)(4153872616UI))
            Me.columnCustRate = MyBase.Columns([Module].uq(Of String)(377553484UI))
            Me.columnTranRate = MyBase.Columns([Module].up(Of String)(1389302860UI))
            Me.columnLoadWeight = MyBase.Columns([Module].us(Of String)(2348725586UI))
            Me.columnUnloadWeight = MyBase.Columns([Module].ut(Of String)(2792633491UI))
            Me.columnUnionCharges = MyBase.Columns([Module].up(Of String)(2975100178UI))
        End Sub
        
    End Class
    
End Class
