' Code for a form that saves haulage charge records through stored procedures, prints or previews
' reports with Stimulsoft or Crystal Reports, deletes records and sends SMS text built from a
' template. Both save methods first call ResolveTokens, which expands the
' AppSettings.ReportCompanyAd template into the shared field s1 by swapping " \Accx:...[AccxEnd]"
' markers for control values, and then send s1 as @TCSCH1_OneTonnaPrice. Every method shares the
' data-access object var and the scratch field sSQL. ConfirmAndSave2 validates input, saves
' through BuildReport, reloads the view and, in one notify mode, calls ExportSelection. The grid
' handlers require one selected row whose Column7 matches Label1 before they open a report.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class ReportForm5
    Inherits Form

    ''' <summary>
    ''' Shared data-access object used by every method. The saves call Proc, then AddParameter
    ''' repeatedly, then ExeRTran on this same instance, so that order must be kept.
    ''' </summary>
    Dim var As New DataAccess3
    ''' <summary>
    ''' Scratch query text, overwritten before each ExecuteScalar, ExeNonQuery or FillDataSet call.
    ''' </summary>
    Dim sSQL As String
    ''' <summary>
    ''' Template text that ExportSelection copies into s before expanding markers; the shown code
    ''' only reads it.
    ''' </summary>
    Dim sUnEditor As String
    ''' <summary>
    ''' Holds the expanded notification message built by ExportSelection and passed to
    ''' SendNotification.
    ''' </summary>
    Dim s As String
    ''' <summary>
    ''' Result of ResolveTokens, read by SaveRecord2 and SaveRecordAlternate after they call it.
    ''' </summary>
    Dim s1 As String
    Friend Label36 As System.Windows.Forms.Label
    Friend CheckBox5 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Works on the first marker in s1 on each pass. Replace swaps every copy of that exact marker
    ''' at once, so repeated markers are resolved in a single pass.
    ''' </summary>
    Public Sub ResolveTokens()
        s1 = AppSettings.ReportCompanyAd
        ' The loop ends when no " \Accx:" marker is left in s1, or at a marker no case below handles.
        While s1.Contains(" \Accx:")
            ' sKey runs from the start of the marker to the end of "[AccxEnd]". With the marker
            ' at position 5 and "[AccxEnd]" at 20, sKey is the 24 characters from 5 through 28.
            Dim sKey As String = Mid(s1, InStr(s1, " \Accx:"), InStr(s1, "[AccxEnd]") - InStr(s1, " \Accx:") + Len("[AccxEnd]"))
            Select Case sKey
                Case " \Accx:PetStationx[AccxEnd]"
                    ' Val keeps only a leading number, so "12 kg" becomes "12" and "abc" becomes
                    ' "0" in s1.
                    s1 = Replace(s1, sKey, CStr(Val(NameTextBox.Text)))
                Case " \Accx:Completedx[AccxEnd]"
                    s1 = Replace(s1, sKey, Trim(TextBox14.Text))
                Case " \Accx:Receivex[AccxEnd]"
                    s1 = Replace(s1, sKey, Trim(LookUpEdit7.Text))
                Case " \Accx:Loadingx[AccxEnd]"
                    s1 = Replace(s1, sKey, Trim(LookUpEdit3.Text))
                Case " \Accx:UnLoadingx[AccxEnd]"
                    s1 = Replace(s1, sKey, Trim(BranchLookUp.Text))
                ' Because each pass takes the first marker, an unknown one also leaves every later
                ' marker unresolved in s1.
                Case Else
                    Exit While
            End Select
        End While

    End Sub

    Public Sub SaveRecord2(ByVal SCHD As Integer, ByVal CNT As Integer, ByVal LADN As Integer, ByVal LADt As Integer, ByVal DONO As Integer, ByVal DATE1 As String)
        ' Must run before @TCSCH1_OneTonnaPrice reads s1; otherwise the value from an earlier call
        ' would be sent.
        ResolveTokens()
        var.Proc("TN", CommandKind.StoredProcedure)
        ' DATE1 is a string bound to DateTime parameters, so it must be in a form the data layer
        ' can convert.
        var.AddParameter("@CompletedDate", SqlDataType.DateTime, DATE1, ParamDirection.Input, True)
        var.AddParameter("@ExecutingDate", SqlDataType.DateTime, DATE1, ParamDirection.Input, True)
        var.AddParameter("@CarryID", SqlDataType.int, SCHD, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_CustomerTo", SqlDataType.int, LADt, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_CustomerFrom", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val(TextBox4.Text) feeds @TOTALAMOUNT, @TCSCH1_TotalAmount and @TCSCH1_LineN; a blank
        ' box gives 0 for all three.
        var.AddParameter("@TOTALAMOUNT", SqlDataType.float, Val(TextBox4.Text), ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_K", SqlDataType.int, CNT, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_TotalAmount", SqlDataType.float, Val(TextBox4.Text), ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_StopOnRoad", SqlDataType.int, LADN, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_OneTonnaPrice", SqlDataType.varchar, s1, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_ReceiptNo", SqlDataType.varchar, Trim(TextBox3.Text), ParamDirection.Input, True)
        ' LADt is sent twice: as the int @TCSCH1_CustomerTo and as the varchar
        ' @TCSCH1_NewReceiptNo.
        var.AddParameter("@TCSCH1_NewReceiptNo", SqlDataType.varchar, LADt, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_RetROUTE", SqlDataType.int, 0, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_LoadWeight", SqlDataType.int, DONO, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_StopOnRoadName", SqlDataType.varchar, "Ahuh์์٤рЁϻ", ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_LineN", SqlDataType.float, Val(TextBox4.Text), ParamDirection.Input, True)
        var.AddParameter("@Param19", SqlDataType.float, 0, ParamDirection.Input, True)
        var.AddParameter("@Param20", SqlDataType.float, 0, ParamDirection.Input, True)
        var.AddParameter("@Param21", SqlDataType.varchar, 0, ParamDirection.Input, True)
        var.AddParameter("@Param22", SqlDataType.int, 0, ParamDirection.Input, True)
        var.AddParameter("@Param23", SqlDataType.int, 0, ParamDirection.Input, True)
        var.AddParameter("@Param24", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The mode decides both parameters together: "IsChangeReceiveWeight" sends DATE1 as
        ' @TCSCH1_Weight, and any other mode sends DBNull with the "Back To Receive Car" label.
        If AppSettings.ReceiveWeightMode = "IsChangeReceiveWeight" Then
            var.AddParameter("@TCSCH1_FROMDOC", SqlDataType.varchar, "IsChangeReceiveWeight", ParamDirection.Input, True)
            var.AddParameter("@TCSCH1_Weight", SqlDataType.DateTime, DATE1, ParamDirection.Input, True)
        Else
            var.AddParameter("@TCSCH1_FROMDOC", SqlDataType.varchar, "Back To Receive Car", ParamDirection.Input, True)
            var.AddParameter("@TCSCH1_Weight", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' @Mr_User takes the machine name, while @Edit_User takes AppSettings.UserName.
        var.AddParameter("@Mr_User", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The current time is sent as text in AppSettings.DateFormat, so that format must be one
        ' the DateTime parameter accepts.
        var.AddParameter("@CreateDate", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat), ParamDirection.Input, True)
        var.AddParameter("@Edit_User", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' A checked box sends a fixed literal; an unchecked box sends an empty string.
        If ArchivedCheckBox.Checked = True Then
            var.AddParameter("@DetailPiR", SqlDataType.varchar, "Ua์ !", ParamDirection.Input, True)
        Else
            var.AddParameter("@DetailPiR", SqlDataType.varchar, "", ParamDirection.Input, True)
        End If
        var.AddParameter("@DetailHard", SqlDataType.varchar, "", ParamDirection.Input, True)
        var.AddParameter("@T3rtR_DriverInRV_ID", SqlDataType.int, AppSettings.RvId, ParamDirection.Input, True)
        var.AddParameter("@DateBack", SqlDataType.varchar, "Back To Receive Car", ParamDirection.Input, True)
        var.AddParameter("@TCScha4_PayDate", SqlDataType.float, 0, ParamDirection.Input, True)
        var.AddParameter("@TCSchA4_Details", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Runs the command built from the Proc call and all the parameters added above.
        var.ExeRTran()
    End Sub
    Public Sub SaveRecordAlternate(ByVal SCHD As Integer, ByVal CNT As Integer, ByVal LADN As Integer, ByVal LADt As Integer, ByVal DONO As Integer, ByVal DATE1 As String)
        ResolveTokens()
        var.Proc("TNN", CommandKind.StoredProcedure)
        var.AddParameter("@CompletedDate", SqlDataType.DateTime, DATE1, ParamDirection.Input, True)
        var.AddParameter("@ExecutingDate", SqlDataType.DateTime, DATE1, ParamDirection.Input, True)
        var.AddParameter("@CarryID", SqlDataType.int, SCHD, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_CustomerTo", SqlDataType.int, LADt, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_CustomerFrom", SqlDataType.int, 0, ParamDirection.Input, True)
        var.AddParameter("@TOTALAMOUNT", SqlDataType.float, Val(CodeTextBox.Text), ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_K", SqlDataType.int, CNT, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_TotalAmount", SqlDataType.float, Val(CodeTextBox.Text), ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_StopOnRoad", SqlDataType.int, LADN, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_OneTonnaPrice", SqlDataType.varchar, s1, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_ReceiptNo", SqlDataType.varchar, Trim(ActionTextBox.Text), ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_NewReceiptNo", SqlDataType.varchar, LADt, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_RetROUTE", SqlDataType.int, 0, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_LoadWeight", SqlDataType.int, DONO, ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_StopOnRoadName", SqlDataType.varchar, "Ahuh์์٤рЁϻ", ParamDirection.Input, True)
        var.AddParameter("@TCSCH1_LineN", SqlDataType.float, Val(CodeTextBox.Text), ParamDirection.Input, True)
        var.AddParameter("@Param19", SqlDataType.float, 0, ParamDirection.Input, True)
        var.AddParameter("@Param20", SqlDataType.float, 0, ParamDirection.Input, True)
        var.AddParameter("@Param21", SqlDataType.varchar, 0, ParamDirection.Input, True)
        var.AddParameter("@Param22", SqlDataType.int, 0, ParamDirection.Input, True)
        var.AddParameter("@Param23", SqlDataType.int, 0, ParamDirection.Input, True)
        var.AddParameter("@Param24", SqlDataType.varchar, "", ParamDirection.Input, True)
        If AppSettings.ReceiveWeightMode = "IsChangeReceiveWeight" Then
            var.AddParameter("@TCSCH1_FROMDOC", SqlDataType.varchar, "IsChangeReceiveWeight", ParamDirection.Input, True)
            var.AddParameter("@TCSCH1_Weight", SqlDataType.DateTime, DATE1, ParamDirection.Input, True)
        Else
            var.AddParameter("@TCSCH1_FROMDOC", SqlDataType.varchar, "Back To Receive Car", ParamDirection.Input, True)
            var.AddParameter("@TCSCH1_Weight", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        var.AddParameter("@Mr_User", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        var.AddParameter("@CreateDate", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat), ParamDirection.Input, True)
        var.AddParameter("@Edit_User", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' CheckBox5 does here what ArchivedCheckBox does in SaveRecord2.
        If CheckBox5.Checked = True Then
            var.AddParameter("@DetailPiR", SqlDataType.varchar, "Ua์ !", ParamDirection.Input, True)
        Else
            var.AddParameter("@DetailPiR", SqlDataType.varchar, "", ParamDirection.Input, True)
        End If
        var.AddParameter("@DetailHard", SqlDataType.varchar, "", ParamDirection.Input, True)
        var.AddParameter("@T3rtR_DriverInRV_ID", SqlDataType.int, AppSettings.RvId, ParamDirection.Input, True)
        var.AddParameter("@DateBack", SqlDataType.varchar, "Back To Receive Car", ParamDirection.Input, True)
        var.AddParameter("@TCScha4_PayDate", SqlDataType.float, 0, ParamDirection.Input, True)
        var.AddParameter("@TCSchA4_Details", SqlDataType.varchar, "", ParamDirection.Input, True)
        var.ExeRTran()
    End Sub

    ''' <summary>
    ''' A frmname containing ".mrt" takes the Stimulsoft path; any other name loads a Crystal
    ''' ReportDocument. In the Stimulsoft path inch only fills prnoSave, while Crystal uses it as
    ''' the CarryID filter. print and outch matter only on the Crystal path. loadBill also exports a
    ''' PDF on either path.
    ''' </summary>
    Public Sub PrintReport(ByVal inch As Integer, ByVal outch As Boolean, ByVal print As Boolean, ByVal frmname As String, ByVal sTitle As String, ByVal loadBill As Boolean)
        If frmname.Contains(".mrt") Then

            Dim st As New StiReport()
            ' Drops the last 9 characters of the startup path. For "C:\App\bin\Debug" (16
            ' characters) that leaves "C:\App\", so the file loaded is "C:\App\Reports\" &
            ' frmname.
            st.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & frmname)
            st.Compile()

            Dim Carryid As Integer
            Dim Property1 As String
            Dim dAdvanceGet, dAdvance, dAdvanceDecrease As Double
            Dim viewer As ReportViewerForm

            ' Points every SQL database in the compiled report at AppSettings.ConnectionString;
            ' this is done after Compile, on CompiledReport.
            For Each database As StiSqlDatabase In st.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next

            ' Checks whether the id in Label36 exists in TCScha3. The found id drives the receipt
            ' lookup and the three TCScha4 sums below.
            sSQL = "SELECT CarryID FROM TCScha3 WHERE CarryID=" & Val(Label36.Text)
            Carryid = CInt(var.ExecuteScalar(sSQL))

            ' ">>" is what TCScha1Price shows when Carryid is 0.
            Property1 = ">>"
            If Carryid = 0 Then
                st("TCScha3CarryID") = ""
            Else
                sSQL = "SELECT FIRST TCScha1.TCSchA1_receiptNo From TCScha1 WHERE TCScha1_CarryID= " & Carryid & ""
                Property1 = CStr(var.ExecuteScalar(sSQL))
            End If
            ' Three totals for the carry: every TCScha4_Price, then the VAT price for the
            ' CustomerLookup partner, then the VAT price for the _lookupCategory partner.
            dAdvanceGet = 0
            sSQL = "SELECT SUM(TCScha4_Price) FROM TCScha4 WHERE TCScha4_CarryID= " & Carryid
            dAdvanceGet = CDbl(var.ExecuteScalar(sSQL))
            dAdvance = 0
            sSQL = "SELECT SUM(TCScha4_VATPrice) FROM TCScha4 WHERE TCScha4_CarryID= " & Carryid & " AND TCScha4_TradingPartnerID= " & CustomerLookup.EditValue
            dAdvance = CDbl(var.ExecuteScalar(sSQL))
            dAdvanceDecrease = 0
            sSQL = "SELECT SUM(TCScha4_VATPrice) FROM TCScha4 WHERE TCScha4_CarryID= " & Carryid & " AND TCScha4_TradingPartnerID= " & _lookupCategory.EditValue
            dAdvanceDecrease = CDbl(var.ExecuteScalar(sSQL))

            ' Report variables are filled by name, and several carry other data: prno gets the
            ' address, prTransactionName the phone, DateLoading the tax id and prWeight the RvId.
            st("CompanyName") = AppSettings.CompanyName
            st("prWeight") = "" & AppSettings.RvId
            st("prnoSave") = "" & inch
            st("sTitle") = sTitle
            st("prno") = AppSettings.CompanyAddress
            st("prTransactionName") = AppSettings.CompanyPhone
            st("DateLoading") = AppSettings.CompanyTaxId
            st("TCScha1Price") = Property1
            st("dAmount") = TextBox12.Text
            st("dAdvance") = dAdvance
            st("dAdvanceGet") = dAdvanceGet
            st("dAdvanceDecrease") = dAdvanceDecrease

            ' The report is rendered before it is handed to the viewer, which opens as an MDI
            ' child of SessionInfo.
            st.Render(False)
            st.Dictionary.Synchronize()
            viewer = New ReportViewerForm("", Nothing, "", False)
            viewer.StiViewerControl1.Report = st
            viewer.StiViewerControl1.Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            ' The PDF goes to StartupPath\Export, named from TextBox14 and sTitle. For example,
            ' "A100" and "Bill" give "A100 Bill.pdf".
            If loadBill = True And loadBill = True Then
                If Not Directory.Exists("Export") Then
                    Directory.CreateDirectory(Application.StartupPath & "\Export")
                End If
                Dim path As String = Application.StartupPath & "\Export\" & TextBox14.Text & " " & sTitle & ".pdf"
                viewer.StiViewerControl1.Report = st
                viewer.StiViewerControl1.Refresh()
                st.ExportDocument(StiExportFormat.Pdf, path)
            End If

        Else

            Dim dt As DataSet
            Dim repDatabase As TypedDataSet
            Dim rpt As ReportDocument
            Dim crParameterValues As ParameterValues
            Dim crParameterDiscreteValue As ParameterDiscreteValue
            Dim crParameterFieldDefinition As ParameterFieldDefinition
            Dim ch2 As Integer

            dt = New DataSet
            ' Copies the TCScha3 rows for CarryID = inch into DataTable1 cell by cell, by column
            ' position. The two tables' column orders must match, and DataTable1 must start empty
            ' so that Rows(i) is the row just added.
            sSQL = "SELECT * FROM TCScha3 WHERE CarryID=" & inch
            var.FillDataSet(sSQL, dt)
            repDatabase = New TypedDataSet

            Dim i, j As Integer
            For i = 0 To dt.Tables(0).Rows.Count - 1
                repDatabase.Tables("DataTable1").Rows.Add()
                For j = 0 To dt.Tables(0).Columns.Count - 1
                    repDatabase.Tables("DataTable1").Rows(i)(j) = dt.Tables(0).Rows(i)(j)
                Next j
            Next i

            rpt = New ReportDocument
            rpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & frmname)
            rpt.SetDataSource(repDatabase)

            ' One discrete value object serves every parameter. Each block sets Value, clears the
            ' field's current values, adds the value and applies it, in that order.
            crParameterValues = New ParameterValues
            crParameterDiscreteValue = New ParameterDiscreteValue
            Dim crParameterFields As New ParameterFields
            Dim crParameterField As New ParameterField
            Dim crParameterRangeValue As New ParameterRangeValue

            crParameterDiscreteValue.Value = sTitle
            crParameterFieldDefinition = rpt.DataDefinition.ParameterFields.Item("sTitle")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = AppSettings.CompanyName
            crParameterFieldDefinition = rpt.DataDefinition.ParameterFields.Item("CompanyName")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            ' The company address, phone and tax id go to the parameters CompanyName2,
            ' CompanyName3 and CompanyName4.
            crParameterDiscreteValue.Value = AppSettings.CompanyAddress
            crParameterFieldDefinition = rpt.DataDefinition.ParameterFields.Item("CompanyName2")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = AppSettings.CompanyPhone
            crParameterFieldDefinition = rpt.DataDefinition.ParameterFields.Item("CompanyName3")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = AppSettings.CompanyTaxId
            crParameterFieldDefinition = rpt.DataDefinition.ParameterFields.Item("CompanyName4")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            sSQL = "SELECT CarryID FROM TCScha3 WHERE CarryID=" & Val(Label36.Text)
            ch2 = CInt(var.ExecuteScalar(sSQL))

            ' TCScha3CarryID receives 0 when Label36's id is not found or the receipt lookup
            ' returns Nothing; otherwise it receives TCScha1_NewReceiptNo.
            If ch2 = 0 Then
                crParameterDiscreteValue.Value = 0
            Else
                sSQL = "SELECT TCScha1_NewReceiptNo FROM TCScha1  WHERE (TCScha1_CarryID = " & ch2 & ")"
                crParameterDiscreteValue.Value = var.ExecuteScalar(sSQL)
                If crParameterDiscreteValue.Value = Nothing Then
                    crParameterDiscreteValue.Value = 0
                End If
            End If
            crParameterFieldDefinition = rpt.DataDefinition.ParameterFields.Item("TCScha3CarryID")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            ' With print set, outch picks between one copy straight to the printer and a preview
            ' in ReportConfig. Without print, the user is asked.
            If print = True Then
                If outch = True Then
                    rpt.PrintToPrinter(1, False, 0, 0)
                Else
                    My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
                    My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                    My.Forms.ReportConfig.Show()
                End If
            Else
                ' The typed answer goes through Val and then Math.Round. Cancel or blank gives 0, and
                ' anything outside 1 and 2 falls through the Select, so nothing is printed or
                ' shown.
                Select Case Math.Round(Val(InputBox("Print " & AppSettings.PrintCopies & " copies? (1 = Print, 2 = Preview)", "Print", "1")))
                    Case 1
                        ' The copy count comes from AppSettings.PrintCopies through Val; "2"
                        ' prints two copies.
                        rpt.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                    Case 2
                        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
                        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                        My.Forms.ReportConfig.Show()
                End Select
            End If
            ' Same PDF naming as the Stimulsoft path, exported from the Crystal document.
            If loadBill = True And loadBill = True Then
                If Not Directory.Exists("Export") Then
                    Directory.CreateDirectory(Application.StartupPath & "\Export")
                End If
                Dim path As String = Application.StartupPath & "\Export\" & TextBox14.Text & " " & sTitle & ".pdf"
                My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
                My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                rpt.ExportToDisk(ExportFormatType.PortableDocFormat, path)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Checks, in order, that ComboBox1 has a selection and that CodeTextBox holds a non-zero
    ''' amount, showing a message and focusing the control on failure. It then compares the amount
    ''' with the loaded quantity, gets a DONO, saves, reloads and may notify.
    ''' </summary>
    Private Sub ConfirmAndSave2(ByVal sender As Object, ByVal e As System.EventArgs)
        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("กรุณาป้อนประกัน", MsgBoxStyle.Information)
            ComboBox1.Focus()
            Return
        End If
        If Val(CodeTextBox.Text) = 0 Then
            MsgBox("กรุณาป้อนราคา", MsgBoxStyle.Information)
            CodeTextBox.Focus()
            Return
        End If
        If ComboBox1.SelectedIndex = -1 And Val(CodeTextBox.Text) > 0 Then
            MsgBox("กรุณาป้อนประกัน", MsgBoxStyle.Information)
            ComboBox1.Focus()
            Return
        End If

        ' Also fills LotTextBox, which ExportSelection later uses for the [Lot] marker.
        sSQL = "SELECT TCScha2_TotalQuantityLoad FROM TCScha2 WHERE TCScha2_carryid= " & Val(Label1.Text)
        LotTextBox.Text = CStr(var.ExecuteScalar(sSQL))
        ' Only in "QuantityLoad" mode: an amount of 500 against a load of 400 is rejected, while
        ' an equal amount passes.
        If AppSettings.QuantityLoadMode = "QuantityLoad" Then
            If Val(CodeTextBox.Text) > Val(LotTextBox.Text) Then
                MsgBox("จำนวนเงินโหลดสินค้าเกิน ?", MsgBoxStyle.Information)
                CodeTextBox.Focus()
                Return
            End If
        End If
        Dim sDetail As String = ""
        ' The detail text holds AppSettings.FromDate and ToDate in DisplayFormat and ends with a
        ' bill-number label that has no value after it.
        sDetail = "ค่าเที่ยว : " & Format(AppSettings.FromDate, AppSettings.DisplayFormat) & ",รถหัว : " & Format(AppSettings.ToDate, AppSettings.DisplayFormat) & ",เลขบิล : "

        ' A zero id stops the save before anything is written.
        Dim DONO As Integer = GetRecordId("DONO")
        If DONO = 0 Then
            MsgBox("กรุณาป้อนเลขเอกสารก่อน ?", MsgBoxStyle.Information)
            Return
        End If
        ' The carry id comes from Label1, and the date is passed as BranchDatePicker's display
        ' text.
        BuildReport(CInt(Val(Label1.Text)), DONO, NameTextBox.Text, sDetail, BranchDatePicker.Text)
        MsgBox("บันทึกข้อมูลแล้ว", MsgBoxStyle.Information)
        CodeTextBox.Clear()
        ActionTextBox.Clear()
        ' Reloads with the default filter for the same carry id, then reselects the record. A
        ' notification is sent only in the "LoadPriceCarryWithConfirmFrewight" mode.
        RunReport(AppSettings.DefaultFilter, CInt(Val(Label1.Text)))
        GridControl1.Focus()
        LoadSelectedRecord()
        If AppSettings.NotifyMode = "LoadPriceCarryWithConfirmFrewight" Then
            ExportSelection()
        End If
    End Sub

    ''' <summary>
    ''' Skips sending unless the category's Phone is exactly 10 characters, numeric and free of "-".
    ''' For example, "0812345678" passes and "081-234-567" does not.
    ''' </summary>
    Public Sub ExportSelection()
        If Not Len(_lookupCategory.GetColumnValue("Phone").ToString()) = 10 Or Not IsNumeric(_lookupCategory.GetColumnValue("Phone")) Or _lookupCategory.GetColumnValue("Phone").ToString().Contains("-") Then
            Return
        End If
        s = sUnEditor
        While s.Contains(" \Accx:")
            ' Seven characters skip " \Accx:". For " \Accx:Name[AccxEnd]" at position 1, the end
            ' tag sits at 12, so sName = Mid(s, 8, 4) = "Name" and sKey spans all 20 characters.
            Dim sName As String = Mid(s, InStr(s, " \Accx:") + 7, InStr(s, "[AccxEnd]") - InStr(s, " \Accx:") - 7)
            Dim sKey As String = Mid(s, InStr(s, " \Accx:"), InStr(s, "[AccxEnd]") - InStr(s, " \Accx:") + Len("[AccxEnd]"))
            ' The name is matched with brackets added. Any name not listed ends the loop and
            ' leaves that marker and every later one in s.
            Select Case "[" & sName & "]"
                Case "[Company]"
                    s = Replace(s, sKey, AppSettings.CompanyName)
                Case "[Name]"
                    s = Replace(s, sKey, NameTextBox.Text)
                Case "[Value]"
                    s = Replace(s, sKey, TextBox14.Text)
                Case "[Detail]"
                    s = Replace(s, sKey, TextBox13.Text)
                Case "[Lot]"
                    s = Replace(s, sKey, LotTextBox.Text)
                Case "[Batch]"
                    s = Replace(s, sKey, BatchTextBox.Text)
                Case "[Date]"
                    s = Replace(s, sKey, DeliveryDatePicker.Text)
                Case "[Category]"
                    s = Replace(s, sKey, _lookupCategory.Text)
                Case Else
                    Exit While
            End Select
        End While
        ' With ConfirmNotify "1", the user sees the phone and message and must answer Yes. Any
        ' other value sends at once. Both paths pass Label1's carry id and the "SMS" channel.
        If AppSettings.ConfirmNotify = "1" Then
            MsgBox("Phone: " & _lookupCategory.GetColumnValue("Phone") & vbCrLf & "Message: " & s, MsgBoxStyle.OkOnly)
            If MsgBox("Send message?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                AppSettings.SendNotification(CStr(_lookupCategory.GetColumnValue("Phone")), s, CInt(Val(Label1.Text)), "SMS")
            End If
        Else
            AppSettings.SendNotification(CStr(_lookupCategory.GetColumnValue("Phone")), s, CInt(Val(Label1.Text)), "SMS")
        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one grid row is selected and that row's Column7 equals Label1's
    ''' number. A mismatch shows a message; more than one selected row does nothing.
    ''' </summary>
    Private Sub OpenDetailReport(ByVal sender As Object, ByVal e As System.EventArgs)
        If GridView1.SelectedRowsCount = 1 Then
            If GridView1.GetFocusedRowCellValue("Column7") = Val(Label1.Text) Then
                ShowReport(CInt(Val(Label1.Text)), AppSettings.DetailReportName)
            Else
                MsgBox("ยังไม่อนุมัติหรือไม่มีข้อมูลลบ", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gate as OpenDetailReport. It differs from PrintDetails only in passing False as the
    ''' last argument to ShowReportAndExport.
    ''' </summary>
    Private Sub PrintSummary(ByVal sender As Object, ByVal e As System.EventArgs)
        If GridView1.SelectedRowsCount = 1 Then
            If GridView1.GetFocusedRowCellValue("Column7") = Val(Label1.Text) Then
                ShowReportAndExport(CInt(Val(Label1.Text)), AppSettings.SummaryReportName, False)
            Else
                MsgBox("ยังไม่อนุมัติหรือไม่มีข้อมูลลบ", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same report name as PrintSummary, but passes True as the last argument.
    ''' </summary>
    Private Sub PrintDetails(ByVal sender As Object, ByVal e As System.EventArgs)
        If GridView1.SelectedRowsCount = 1 Then
            If GridView1.GetFocusedRowCellValue("Column7") = Val(Label1.Text) Then
                ShowReportAndExport(CInt(Val(Label1.Text)), AppSettings.SummaryReportName, True)
            Else
                MsgBox("ยังไม่อนุมัติหรือไม่มีข้อมูลลบ", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes only when TCSchA2_GuaranteeF for Label1's carry is 0. TCScha4 rows for Label36's id
    ''' go first, then TCScha2 rows for Label1's id, and the view reloads with carry id 0. Either
    ''' outcome ends by clearing and hiding the tabs.
    ''' </summary>
    Private Sub DeleteRecord(ByVal sender As Object, ByVal e As System.EventArgs)

        If MsgBox("คุณต้องการลบรายการนี้ใช่ไหม ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            sSQL = "SELECT TCSchA2_GuaranteeF FROM TCScha2 WHERE TCSCHa2_carryid=" & Val(Label1.Text)

            If var.ExecuteScalar(sSQL) = 0 Then
                sSQL = "DELETE FROM TCScha4 WHERE TCScha4_CarryID=" & Val(Label36.Text)
                var.ExeNonQuery(sSQL)
                sSQL = "DELETE FROM TCScha2 WHERE TCScha2_carryid=" & Val(Label1.Text)
                var.ExeNonQuery(sSQL)

                RunReport(AppSettings.DefaultFilter, 0)
                ClearAndHideTabs()
            Else
                MsgBox("งานวางบิลไม่สามารถลบข้อมูลได้", MsgBoxStyle.Information)
                ClearAndHideTabs()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same gate as the other grid handlers; it opens AppSettings.HistoryReportName through
    ''' ShowSummaryReport.
    ''' </summary>
    Private Sub OpenHistory(ByVal sender As Object, ByVal e As System.EventArgs)
        If GridView1.SelectedRowsCount = 1 Then
            If GridView1.GetFocusedRowCellValue("Column7") = Val(Label1.Text) Then
                ShowSummaryReport(CInt(Val(Label1.Text)), AppSettings.HistoryReportName)
            Else
                MsgBox("ยังไม่อนุมัติหรือไม่มีข้อมูลลบ", MsgBoxStyle.Information)
            End If
        End If
    End Sub

End Class
