' Saves a new cartage document from the form's inputs and writes the rows tied to it. SaveRecord
' checks the cartage type and transporter choices, builds a document number from the prefix and
' running number for that pair, and places the two rate/amount pairs in debit or credit columns
' according to the selected agent's type. It then inserts the header through a stored procedure.
' After that it looks up the new header's ID and passes it, in order, to InsertDetailRecord (which
' may chain to InsertAccountRecord), to PostSummaryEntries (which calls InsertLedgerLine once for
' each qualifying amount), and to ApplyGridRows, which links the checked transport grid rows to
' the header. Every method reads form controls directly and builds its command on Database2 with
' SetCommand, AddParameter and Execute, so any text box read with CDbl must hold numeric text.
Partial Public Class DataEntryForm3
    Inherits System.Windows.Forms.Form

#Region "Declare Variable"
    ''' <summary>
    ''' Its first table's rows are read by cbMarketAgent.SelectedIndex in SaveRecord, so their order
    ''' must match the combo items one for one; the strType column of the matched row chooses the
    ''' debit or credit side.
    ''' </summary>
    Private dtExcute As New DataSet
    ''' <summary>
    ''' Scratch text for the ad hoc SQL built in SaveRecord, ApplyGridRows and InsertDetailRecord;
    ''' each overwrites it before use, so it carries nothing between calls.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' ApplyGridRows tests this for 0 to decide whether to reset the status of transport rows
    ''' already tied to the new header before linking the checked ones.
    ''' </summary>
    Private intCartageID As Integer
    Private intCartageAutoID As Integer
    ''' <summary>
    ''' Filters the intQOR lookup in SaveRecord and is passed as the first argument to
    ''' InsertDetailRecord.
    ''' </summary>
    Private strCartageNo As String
#End Region

#Region "Controls"
    Friend txtQOR As New TextBox
    Friend txtWeight As New TextBox
    Friend txtCartageNo As New TextBox
    ''' <summary>
    ''' Its value, formatted with AppSettings.DateFormat, supplies the created date on every insert,
    ''' and both dates of the reference and account rows.
    ''' </summary>
    Friend dpCartageCreated As New DateTimePicker
    Friend lblCartageNo As New Label
    Friend cbCustomerType As New ComboBox
    Friend cbMarketAgent As New ComboBox
    Friend lblQR As New Label
    Friend txtHQFees As New TextBox
    Friend txtMKTFees As New TextBox
    ''' <summary>
    ''' Sent twice on the header (as fees and as payment) and as both amounts of the account row; a
    ''' value above zero by Val is what triggers InsertAccountRecord.
    ''' </summary>
    Friend txtSCFees As New TextBox
    Friend txtTransportFees As New TextBox
    Friend txtAgentShare As New TextBox
    Friend txtCPOPrice As New TextBox
    Friend txtCPPPrice As New TextBox
    Friend txtMarketPullerPrice As New TextBox
    Friend txtPalletPrice As New TextBox
    Friend txtAmountTwo As New TextBox
    Friend txtRateTwo As New TextBox
    Friend txtAmountOne As New TextBox
    ''' <summary>
    ''' SaveRecord places the two rate/amount pairs in either the debit or the credit columns; the
    ''' rates are rounded to two decimals and the amounts are not.
    ''' </summary>
    Friend txtRateOne As New TextBox
    Friend txtHandlingFees As New TextBox
    ''' <summary>
    ''' Chooses which ledger lines PostSummaryEntries writes, "Debit Note" or "Payment"; any other
    ''' text writes none.
    ''' </summary>
    Friend lblPaymentType As New Label
    ''' <summary>
    ''' Only the exact text "SC" lets a Payment also post the SC payment line.
    ''' </summary>
    Friend lblChargeType As New Label
    ''' <summary>
    ''' Read through a dgCheck column that holds True for rows to link and a dgID column that holds
    ''' the transport row's intAutoID.
    ''' </summary>
    Friend dgCartageTransport As New DataGridView
#End Region

#Region "Save Cartage Header"
    Public Sub SaveRecord()
        Dim intQOR As Integer = 0
        ' Next sequence value among headers that share strCartageNo in this company; ISNULL turns
        ' an empty match into 0, so the first header gets 1, and an existing maximum of 4 gives 5.
        ' Single quotes are doubled so the value stays one string literal.
        strSQL = "SELECT ISNULL(MAX(intCartageID), 0) + 1 FROM tblCartage WHERE strCartageNo = '" & Replace(strCartageNo, "'", "''") & "' AND intCompanyID = " & AppSettings.CompanyID
        intQOR = CInt(Database2.ExecuteScalar(strSQL))

        ' The running number and the auto ID derived from it are both stored on the header; the
        ' running number is also the key used afterwards to find the header's ID and to number its
        ' detail lines.
        Dim intRunningNo As Integer = 0
        Dim intAutoID As Integer = 0
        Dim strNewCartageNo As String = Nothing
        ' The cartage type (ComboBoxThree) and the transporter (ComboBoxTwo) pick the key pair
        ' handed to GetNextCodeNo and GetCodeNo; an unlisted combination shows a message, focuses
        ' the offending combo and returns before anything is written.
        Select Case ComboBoxThree.Text
            Case "Inbound"
                Select Case ComboBoxTwo.Text
                    Case "Company"
                        intRunningNo = GetNextCodeNo("MaxCartageNoInbound")
                        Dim strPrefix As String = GetCodeNo("CartageSOInbound")
                        intAutoID = GetCodeNoAutoID(intRunningNo)
                        ' Concatenation converts the integer with no padding or separator, so the
                        ' document number is the prefix text followed directly by the digits of
                        ' intAutoID.
                        strNewCartageNo = strPrefix & intAutoID
                    Case "Contractor"
                        intRunningNo = GetNextCodeNo("MaxCartageNoInboundContractor")
                        Dim strPrefix As String = GetCodeNo("CartageSOInboundContractor")
                        intAutoID = GetCodeNoAutoID(intRunningNo)
                        strNewCartageNo = strPrefix & intAutoID
                    Case Else
                        MsgBox("Please select a valid transporter for inbound cartage.", MsgBoxStyle.Information)
                        ComboBoxTwo.Focus()
                        Exit Sub
                End Select
            Case "Outbound"
                Select Case ComboBoxTwo.Text
                    Case "Company"
                        intRunningNo = GetNextCodeNo("MaxCartageNoOutbound")
                        Dim strPrefix As String = GetCodeNo("CartageSOOutbound")
                        intAutoID = GetCodeNoAutoID(intRunningNo)
                        strNewCartageNo = strPrefix & intAutoID
                    Case "Contractor"
                        intRunningNo = GetNextCodeNo("MaxCartageNoOutboundContractor")
                        Dim strPrefix As String = GetCodeNo("CartageSOOutboundContractor")
                        intAutoID = GetCodeNoAutoID(intRunningNo)
                        strNewCartageNo = strPrefix & intAutoID
                    Case Else
                        MsgBox("Please select a valid transporter.", MsgBoxStyle.Information)
                        ComboBoxTwo.Focus()
                        Exit Sub
                End Select
            ' Transit cartage accepts only a Company transporter, so Contractor falls to the
            ' message branch here.
            Case "Intrans"
                If ComboBoxTwo.Text = "Company" Then
                    intRunningNo = GetNextCodeNo("MaxCartageNoIntrans")
                    Dim strPrefix As String = GetCodeNo("CartageSOIntrans")
                    intAutoID = GetCodeNoAutoID(intRunningNo)
                    strNewCartageNo = strPrefix & intAutoID
                Else
                    MsgBox("Please select a valid transporter for transit cartage.", MsgBoxStyle.Information)
                    ComboBoxTwo.Focus()
                    Exit Sub
                End If
            Case "Local"
                Select Case ComboBoxTwo.Text
                    Case "Company"
                        ' Local cartage uses the same key for both the running number and the
                        ' prefix, while the other types use different keys for the two.
                        intRunningNo = GetNextCodeNo("CartageNoLocal")
                        Dim strPrefix As String = GetCodeNo("CartageNoLocal")
                        intAutoID = GetCodeNoAutoID(intRunningNo)
                        strNewCartageNo = strPrefix & intAutoID
                    Case "Contractor"
                        intRunningNo = GetNextCodeNo("CartageNoLocalContractor")
                        Dim strPrefix As String = GetCodeNo("CartageNoLocalContractor")
                        intAutoID = GetCodeNoAutoID(intRunningNo)
                        strNewCartageNo = strPrefix & intAutoID
                    Case Else
                        MsgBox("Please select a valid transporter.", MsgBoxStyle.Information)
                        ComboBoxTwo.Focus()
                        Exit Sub
                End Select
            Case Else
                MsgBox("Please select a valid cartage type.", MsgBoxStyle.Information)
                ComboBoxThree.Focus()
                Exit Sub
        End Select

        ' cbMarketAgent must have a selection, because SelectedIndex is used as a row position and
        ' -1 would fail before the insert.
        Dim objType As Object = dtExcute.Tables(0).Rows(cbMarketAgent.SelectedIndex)("strType")
        Dim dblCreditRate1 As Double = 0
        Dim dblCreditAmount1 As Double = 0
        Dim dblDebitRate1 As Double = 0
        Dim dblDebitAmount1 As Double = 0
        Dim dblCreditRate2 As Double = 0
        Dim dblCreditAmount2 As Double = 0
        Dim dblDebitRate2 As Double = 0
        Dim dblDebitAmount2 As Double = 0
        ' Customer and Debtor fill the debit columns and Supplier and Creditor the credit columns;
        ' Staff, Other or any unlisted type leaves all eight at their initial 0. The match is by
        ' exact text.
        If objType = "Customer" Then
            dblCreditRate1 = 0
            dblCreditAmount1 = 0
            ' The rate is rounded by formatting to two decimals and parsing back: text 3.456
            ' becomes "3.46" and then 3.46. CDbl throws on empty or non-numeric text, so these
            ' boxes must hold numbers.
            dblDebitRate1 = CDbl(Format(CDbl(txtRateOne.Text), "0.00"))
            dblDebitAmount1 = CDbl(txtAmountOne.Text)
            dblCreditRate2 = 0
            dblCreditAmount2 = 0
            dblDebitRate2 = CDbl(Format(CDbl(txtRateTwo.Text), "0.00"))
            dblDebitAmount2 = CDbl(txtAmountTwo.Text)
        ElseIf objType = "Supplier" Then
            dblCreditRate1 = CDbl(Format(CDbl(txtRateOne.Text), "0.00"))
            dblCreditAmount1 = CDbl(txtAmountOne.Text)
            dblDebitRate1 = 0
            dblDebitAmount1 = 0
            dblCreditRate2 = CDbl(Format(CDbl(txtRateTwo.Text), "0.00"))
            dblCreditAmount2 = CDbl(txtAmountTwo.Text)
            dblDebitRate2 = 0
            dblDebitAmount2 = 0
        ElseIf objType = "Debtor" Then
            dblCreditRate1 = 0
            dblCreditAmount1 = 0
            dblDebitRate1 = CDbl(Format(CDbl(txtRateOne.Text), "0.00"))
            dblDebitAmount1 = CDbl(txtAmountOne.Text)
            dblCreditRate2 = 0
            dblCreditAmount2 = 0
            dblDebitRate2 = CDbl(Format(CDbl(txtRateTwo.Text), "0.00"))
            dblDebitAmount2 = CDbl(txtAmountTwo.Text)
        ElseIf objType = "Creditor" Then
            dblCreditRate1 = CDbl(Format(CDbl(txtRateOne.Text), "0.00"))
            dblCreditAmount1 = CDbl(txtAmountOne.Text)
            dblDebitRate1 = 0
            dblDebitAmount1 = 0
            dblCreditRate2 = CDbl(Format(CDbl(txtRateTwo.Text), "0.00"))
            dblCreditAmount2 = CDbl(txtAmountTwo.Text)
            dblDebitRate2 = 0
            dblDebitAmount2 = 0
        ElseIf objType = "Staff" OrElse objType = "Other" Then
            dblCreditRate1 = 0
            dblCreditAmount1 = 0
            dblDebitRate1 = 0
            dblDebitAmount1 = 0
            dblCreditRate2 = 0
            dblCreditAmount2 = 0
            dblDebitRate2 = 0
            dblDebitAmount2 = 0
        End If

        ' Parameters build up on the command opened by SetCommand and are sent together by
        ' Execute, so the whole sequence must finish before Execute runs.
        Database2.SetCommand("spInsertCartage", CommandKind.StoredProcedure)
        Database2.AddParameter("@intQOR", SqlDataType.int, intQOR, ParamDirection.Input, True)
        Database2.AddParameter("@strCartageType", SqlDataType.varchar, ComboBoxThree.Text, ParamDirection.Input, True)
        Database2.AddParameter("@strCustomerType", SqlDataType.varchar, cbCustomerType.Text, ParamDirection.Input, True)
        Database2.AddParameter("@strTransporterType", SqlDataType.varchar, ComboBoxTwo.Text, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageAutoID", SqlDataType.int, intAutoID, ParamDirection.Input, True)
        Database2.AddParameter("@strCartageNo", SqlDataType.varchar, strNewCartageNo, ParamDirection.Input, True)
        ' Dates are sent as text formatted with AppSettings.DateFormat rather than as DateTime
        ' values, so that format must be one the database can parse.
        Database2.AddParameter("@dtCartageCreated", SqlDataType.DateTime, Format(dpCartageCreated.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' The LabelThree text supplies the agent ID and the lblCartageNo text the cartage type, so
        ' both must be numeric.
        Database2.AddParameter("@intMarketAgentID", SqlDataType.int, LabelThree.Text, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageType", SqlDataType.int, lblCartageNo.Text, ParamDirection.Input, True)
        Database2.AddParameter("@strCartageRef", SqlDataType.varchar, Trim(txtCartageNo.Text), ParamDirection.Input, True)
        ' The end date picker sets the cartage date and the start date picker sets the QR date.
        Database2.AddParameter("@dtCartage", SqlDataType.DateTime, Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@dcWeight", SqlDataType.float, CDbl(txtWeight.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dtQR", SqlDataType.DateTime, Format(_startDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' Uses SelectedValue, not the LabelThree text used for @intMarketAgentID above.
        Database2.AddParameter("@intMarketAgentCartageType", SqlDataType.int, cbMarketAgent.SelectedValue, ParamDirection.Input, True)
        Database2.AddParameter("@dcTotalAgentShare", SqlDataType.float, CDbl(TextBoxTwentyOne.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcDebitRate1", SqlDataType.float, dblDebitRate1, ParamDirection.Input, True)
        Database2.AddParameter("@dcDebitAmount1", SqlDataType.float, dblDebitAmount1, ParamDirection.Input, True)
        Database2.AddParameter("@dcDebitRate2", SqlDataType.float, dblDebitRate2, ParamDirection.Input, True)
        Database2.AddParameter("@dcDebitAmount2", SqlDataType.float, dblDebitAmount2, ParamDirection.Input, True)
        Database2.AddParameter("@dcCreditRate1", SqlDataType.float, dblCreditRate1, ParamDirection.Input, True)
        Database2.AddParameter("@dcCreditAmount1", SqlDataType.float, dblCreditAmount1, ParamDirection.Input, True)
        Database2.AddParameter("@dcCreditRate2", SqlDataType.float, dblCreditRate2, ParamDirection.Input, True)
        Database2.AddParameter("@dcCreditAmount2", SqlDataType.float, dblCreditAmount2, ParamDirection.Input, True)
        Database2.AddParameter("@decPalletPrice", SqlDataType.float, CDbl(txtPalletPrice.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcHandlingFees", SqlDataType.float, CDbl(txtHandlingFees.Text), ParamDirection.Input, True)
        ' Trip and day counts are parsed as Double and then handed to integer parameters.
        Database2.AddParameter("@intTotalTrips", SqlDataType.int, CDbl(LabelTwenty.Text), ParamDirection.Input, True)
        Database2.AddParameter("@intTotalDays", SqlDataType.int, CDbl(lblQR.Text), ParamDirection.Input, True)
        Database2.AddParameter("@decCPPPrice", SqlDataType.float, CDbl(txtCPPPrice.Text), ParamDirection.Input, True)
        Database2.AddParameter("@decAgentShare", SqlDataType.float, CDbl(txtAgentShare.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcTransportFees", SqlDataType.float, CDbl(txtTransportFees.Text), ParamDirection.Input, True)
        Database2.AddParameter("@decCPOPrice", SqlDataType.float, CDbl(txtCPOPrice.Text), ParamDirection.Input, True)
        Database2.AddParameter("@decMarketPullerPrice", SqlDataType.float, CDbl(txtMarketPullerPrice.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcHQFees", SqlDataType.float, CDbl(txtHQFees.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcMKTFees", SqlDataType.float, CDbl(txtMKTFees.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcFreightFees", SqlDataType.float, CDbl(TextBoxTen.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcOtherFees", SqlDataType.float, CDbl(TextBoxEleven.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcSCFees", SqlDataType.float, CDbl(txtSCFees.Text), ParamDirection.Input, True)
        ' The same SC fee value feeds both the fee and the payment columns, and the handling fee
        ' likewise feeds both handling columns below.
        Database2.AddParameter("@dcSCPayment", SqlDataType.float, CDbl(txtSCFees.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcTotalHandlingFees", SqlDataType.float, CDbl(txtHandlingFees.Text), ParamDirection.Input, True)
        ' Weight, quantity and the WB, session and reference fields go in as fixed defaults;
        ' @dcWeight above carries the typed weight.
        Database2.AddParameter("@decWeight", SqlDataType.float, "0", ParamDirection.Input, True)
        Database2.AddParameter("@dcWBCartage", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@txtRemark", SqlDataType.varchar, TextBoxTwo.Text, ParamDirection.Input, True)
        Database2.AddParameter("@txtSession", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@strUOM", SqlDataType.varchar, "N/A", ParamDirection.Input, True)
        Database2.AddParameter("@intCartageNoRunning", SqlDataType.int, intRunningNo, ParamDirection.Input, True)
        Database2.AddParameter("@strQOR", SqlDataType.varchar, Trim(txtQOR.Text), ParamDirection.Input, True)
        Database2.AddParameter("@decQty", SqlDataType.float, "0", ParamDirection.Input, True)
        Database2.AddParameter("@strReferenceNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Every total column starts at zero on a new header.
        Database2.AddParameter("@TotalTransportFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalAgentShare", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalPalletPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalWheelLoaderPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalYieldPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalHandlingFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotoalOtherMKTPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalMarketPullerPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalHQFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalSCFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalMKTFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalFreightFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalClearingFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalCleaningFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalOtherFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalCarragesFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalPOPriceCarrages", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalPPPriceCarrages", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalBagsPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalCarragesPayment", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalCarragesFeesFinal", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@TotalCPOPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@strRemark", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@intStatus", SqlDataType.int, 0, ParamDirection.Input, True)
        Database2.AddParameter("@strComputerName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The creation stamp is the local clock formatted as text, with the time appended to the
        ' configured date format.
        Database2.AddParameter("@dtCreatedDate", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        Database2.AddParameter("@strCreatedBy", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        Database2.AddParameter("@intCompanyID", SqlDataType.int, AppSettings.CompanyID, ParamDirection.Input, True)
        Database2.Execute()

        ' The success message appears as soon as the header insert returns, before the detail,
        ' ledger and grid steps run.
        MsgBox("Cartage document " & strNewCartageNo & " has been successfully created.", MsgBoxStyle.Information)
        Dim intMaxCartageID As Integer
        ' The header ID is looked up by running number after the insert and passed to every
        ' following step, so the header must exist before they run; the detail row gets
        ' _secondaryKey as its date key.
        intMaxCartageID = GetMaxCartageID(intRunningNo)
        InsertDetailRecord(strCartageNo, _secondaryKey, intRunningNo, intMaxCartageID)
        PostSummaryEntries("Check", intMaxCartageID)
        ApplyGridRows(intMaxCartageID)
    End Sub
#End Region

#Region "Save Cartage Reference"
    ''' <summary>
    ''' Only mode "Check" posts lines. Debit Note posts at most one line and Payment at most two,
    ''' each only for an amount above zero. Example: Payment with charge type SC, amount one 0 and
    ''' amount two 50 posts only the SC payment line, for 50.
    ''' </summary>
    Public Sub PostSummaryEntries(ByVal strMode As String, ByVal intRecordID As Integer)
        Select Case strMode
            Case "Check"
                Select Case lblPaymentType.Text
                    Case "Debit Note"
                        If CDbl(txtAmountOne.Text) > 0 Then
                            ' CInt(CDbl(...)) rounds the label's number to the nearest integer,
                            ' with halves going to the even neighbour, so "2.5" becomes 2. The
                            ' same amount is passed as both debit and credit.
                            InsertLedgerLine(intRecordID, CInt(AppSettings.DebitNoteAccount), CInt(CDbl(lblCartageNo.Text)), CDbl(txtAmountOne.Text), CDbl(txtAmountOne.Text), "Debit Note")
                        End If
                    Case "Payment"
                        If CDbl(txtAmountOne.Text) > 0 Then
                            ' Amount one posts against the negative payment account, independently
                            ' of the SC line below.
                            InsertLedgerLine(intRecordID, CInt(AppSettings.NegativePaymentAccount), CInt(CDbl(lblCartageNo.Text)), CDbl(txtAmountOne.Text), CDbl(txtAmountOne.Text), "Negative Payment")
                        End If
                        If lblChargeType.Text = "SC" AndAlso CDbl(txtAmountTwo.Text) > 0 Then
                            InsertLedgerLine(intRecordID, CInt(AppSettings.SCPaymentAccount), CInt(CDbl(lblCartageNo.Text)), CDbl(txtAmountTwo.Text), CDbl(txtAmountTwo.Text), "SC Payment")
                        End If
                End Select
            Case "ByPassAll"
        End Select
    End Sub

    Public Sub InsertLedgerLine(ByVal intRecordID As Integer, ByVal intAccountID As Integer, ByVal intCartageType As Integer, ByVal dcDebit As Double, ByVal dcCredit As Double, ByVal strTransType As String)
        ' Looked up afresh for each line, after any earlier line's insert has run, and reused both
        ' as @intCartageRefID and as the reference number text.
        Dim intRefID As Integer = GetMaxCartageRefID(intCartageAutoID)
        Database2.SetCommand("spInsertCartageReference", CommandKind.StoredProcedure)
        Database2.AddParameter("@strCartageCreatedDate", SqlDataType.DateTime, Format(dpCartageCreated.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' Both the created date and the QOR date come from dpCartageCreated.
        Database2.AddParameter("@strQORDate", SqlDataType.DateTime, Format(dpCartageCreated.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@intCartageAutoID", SqlDataType.int, intCartageAutoID, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageRefID", SqlDataType.int, intRefID, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageID", SqlDataType.int, intRecordID, ParamDirection.Input, True)
        Database2.AddParameter("@dcTotalAgentShare", SqlDataType.float, dcDebit, ParamDirection.Input, True)
        Database2.AddParameter("@intMarketAgentID", SqlDataType.int, intAccountID, ParamDirection.Input, True)
        Database2.AddParameter("@dcAgentShare", SqlDataType.float, dcCredit, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageType", SqlDataType.int, intCartageType, ParamDirection.Input, True)
        Database2.AddParameter("@dcTransportFees", SqlDataType.float, 0, ParamDirection.Input, True)
        Database2.AddParameter("@strTransType", SqlDataType.varchar, strTransType, ParamDirection.Input, True)
        Database2.AddParameter("@strQOR", SqlDataType.varchar, Trim(txtQOR.Text), ParamDirection.Input, True)
        Database2.AddParameter("@strReferenceNo", SqlDataType.varchar, intRefID, ParamDirection.Input, True)
        Database2.AddParameter("@intDocID", SqlDataType.int, 0, ParamDirection.Input, True)
        Database2.AddParameter("@intStatus", SqlDataType.int, 0, ParamDirection.Input, True)
        Database2.AddParameter("@strComputerName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        Database2.AddParameter("@dtCreatedDate", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        Database2.AddParameter("@strCreatedBy", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        Database2.AddParameter("@strRemark", SqlDataType.varchar, "Cartage No: " & Trim(txtCartageNo.Text) & " Date: " & Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@strFromLocation", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@intCompanyID", SqlDataType.int, AppSettings.CompanyID, ParamDirection.Input, True)
        Database2.AddParameter("@strToLocation", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.Execute()
        ' Shows one message per posted line, so a Payment that posts both amounts shows two.
        MsgBox("Transaction " & strTransType & " has been successfully created. Reference No: " & intRefID, MsgBoxStyle.Information)
    End Sub
#End Region

#Region "Save Cartage Transport"
    ''' <summary>
    ''' Links the checked transport grid rows to header intID by setting their intCartageID; only
    ''' rows whose status is 0 change, so a checked row with any other status stays as it was.
    ''' </summary>
    Public Sub ApplyGridRows(ByVal intID As Integer)
        ' When intCartageID is 0, rows already tied to intID first get status 0, which makes them
        ' eligible for the update in the loop.
        If intCartageID = 0 Then
            strSQL = "UPDATE tblCartageTransport SET intStatus = 0 WHERE intCartageID = " & intID
            Database2.ExecuteNonQuery(strSQL)
        End If
        For i As Integer = 0 To dgCartageTransport.Rows.Count - 1
            ' Rows whose dgCheck cell is unset or False are skipped, including the blank new-row
            ' line at the end.
            If dgCartageTransport.Rows(i).Cells("dgCheck").Value = True Then
                strSQL = "UPDATE tblCartageTransport SET intCartageID = " & intID & " WHERE intAutoID = " & dgCartageTransport.Rows(i).Cells("dgID").Value & " AND intStatus = 0"
                Database2.ExecuteNonQuery(strSQL)
            End If
        Next
    End Sub

    Public Sub ResetForm()

    End Sub

    ''' <summary>
    ''' Adds one detail line under the running number and date key, numbered one past the existing
    ''' count, then writes an account row when the SC fees are positive.
    ''' </summary>
    Public Sub InsertDetailRecord(ByVal strCode As String, ByVal strDate As String, ByVal intRunningNo As Integer, ByVal intMaxID As Integer)
        Dim intLineNo As Integer = 0
        ' Counting rows for this running number, date key and company gives the next line number:
        ' none yields 1 and two existing rows yield 3. Quotes in the date key are doubled so it
        ' stays one literal.
        strSQL = "SELECT COUNT(*) FROM tblCartageDetail WHERE intCartageAutoID = " & intRunningNo & " AND strCartageDate = '" & Replace(strDate, "'", "''") & "' AND intCompanyID = " & AppSettings.CompanyID
        intLineNo = CInt(Database2.ExecuteScalar(strSQL))
        intLineNo = intLineNo + 1
        Dim strRefNo As String = GetReferenceNo(intRunningNo, intMaxID)
        Database2.SetCommand("spInsertCartageDetail", CommandKind.StoredProcedure)
        Database2.AddParameter("@dtCartageDate", SqlDataType.DateTime, Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@dtCartageCreated", SqlDataType.DateTime, Format(dpCartageCreated.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@intCartageAutoID", SqlDataType.int, intRunningNo, ParamDirection.Input, True)
        Database2.AddParameter("@intLineNo", SqlDataType.int, intLineNo, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageID", SqlDataType.int, intMaxID, ParamDirection.Input, True)
        ' Agent share and handling fee go in as raw text, unlike the CDbl conversions SaveRecord
        ' applies to the same boxes.
        Database2.AddParameter("@dcTotalAgentShare", SqlDataType.float, TextBoxTwentyOne.Text, ParamDirection.Input, True)
        Database2.AddParameter("@intMarketAgentID", SqlDataType.int, LabelThree.Text, ParamDirection.Input, True)
        Database2.AddParameter("@dcAgentShare", SqlDataType.float, TextBoxTwentyOne.Text, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageType", SqlDataType.int, lblCartageNo.Text, ParamDirection.Input, True)
        Database2.AddParameter("@dcHandlingFees", SqlDataType.float, txtHandlingFees.Text, ParamDirection.Input, True)
        ' The trimmed QOR text goes into @strTransType here.
        Database2.AddParameter("@strTransType", SqlDataType.varchar, Trim(txtQOR.Text), ParamDirection.Input, True)
        Database2.AddParameter("@strFromLocation", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@strReferenceNo", SqlDataType.varchar, strRefNo, ParamDirection.Input, True)
        Database2.AddParameter("@intDocID", SqlDataType.int, 0, ParamDirection.Input, True)
        Database2.AddParameter("@intStatus", SqlDataType.int, 0, ParamDirection.Input, True)
        Database2.AddParameter("@strComputerName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        Database2.AddParameter("@dtCreatedDate", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        Database2.AddParameter("@strCreatedBy", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        Database2.AddParameter("@strRemark", SqlDataType.varchar, "Cartage No: " & Trim(txtCartageNo.Text) & " Date: " & Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@strToLocation", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@intCompanyID", SqlDataType.int, AppSettings.CompanyID, ParamDirection.Input, True)
        Database2.AddParameter("@strContainerNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.Execute()
        ' Val reads the leading number and returns 0 for empty or non-numeric text, so such input
        ' skips the account row instead of raising an error.
        If Val(txtSCFees.Text) > 0 Then
            InsertAccountRecord(intMaxID, strRefNo, strDate)
        End If
    End Sub

    ''' <summary>
    ''' Writes one account row of quantity 1 for the SC fee amount, with a description built from
    ''' the handling fee and the CPP price, and reports its reference number.
    ''' </summary>
    Public Sub InsertAccountRecord(ByVal intMaxID As Integer, ByVal strRefNo As String, ByVal strDate As String)
        ' Uses the same reference ID lookup as InsertLedgerLine; the value is also sent as the
        ' reference number text.
        Dim intRefID As Integer = GetMaxCartageRefID(intCartageAutoID)
        Database2.SetCommand("spInsertCartageAccount", CommandKind.StoredProcedure)
        Database2.AddParameter("@dtCartageDate", SqlDataType.DateTime, Format(dpCartageCreated.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@dtCartageCreated", SqlDataType.DateTime, Format(dpCartageCreated.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@intCartageAutoID", SqlDataType.int, intCartageAutoID, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageRefID", SqlDataType.int, intRefID, ParamDirection.Input, True)
        Database2.AddParameter("@intCartageID", SqlDataType.int, intMaxID, ParamDirection.Input, True)
        Database2.AddParameter("@dcTotalAgentShare", SqlDataType.float, CDbl(txtSCFees.Text), ParamDirection.Input, True)
        ' The cartage type label goes into @intMarketAgentID here, and the SC fees fill both the
        ' total and the amount.
        Database2.AddParameter("@intMarketAgentID", SqlDataType.int, CDbl(lblCartageNo.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcAmount", SqlDataType.float, CDbl(txtSCFees.Text), ParamDirection.Input, True)
        Database2.AddParameter("@intTotalDays", SqlDataType.int, CDbl(lblQR.Text), ParamDirection.Input, True)
        ' Concatenation turns the numbers back into text and drops trailing zeros: a handling fee
        ' of 15.50 and a CPP price of 2 give "Handling Fees: 15.5, CPP Price: 2."
        Database2.AddParameter("@strDescription", SqlDataType.varchar, "Handling Fees: " & CDbl(txtHandlingFees.Text) & ", CPP Price: " & CDbl(txtCPPPrice.Text) & ".", ParamDirection.Input, True)
        Database2.AddParameter("@strFromLocation", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@strReferenceNo", SqlDataType.varchar, intRefID, ParamDirection.Input, True)
        Database2.AddParameter("@intDocID", SqlDataType.int, 0, ParamDirection.Input, True)
        Database2.AddParameter("@intStatus", SqlDataType.int, 0, ParamDirection.Input, True)
        Database2.AddParameter("@strToLocation", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@decCPPPrice", SqlDataType.float, CDbl(txtCPPPrice.Text), ParamDirection.Input, True)
        Database2.AddParameter("@dcUnitPrice", SqlDataType.float, "0", ParamDirection.Input, True)
        Database2.AddParameter("@dcQty", SqlDataType.float, "1", ParamDirection.Input, True)
        Database2.AddParameter("@strUOM", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@intPaymentTerms", SqlDataType.int, "0", ParamDirection.Input, True)
        Database2.AddParameter("@intQty", SqlDataType.int, "1", ParamDirection.Input, True)
        Database2.AddParameter("@strCartonNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@strContainerNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' No due date is stored, since DBNull.Value is sent as SQL NULL.
        Database2.AddParameter("@dtDueDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        Database2.AddParameter("@strComputerName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        Database2.AddParameter("@dtCreatedDate", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        Database2.AddParameter("@strCreatedBy", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        Database2.AddParameter("@strVerify", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.AddParameter("@strRemark", SqlDataType.varchar, "Cartage No: " & Trim(txtCartageNo.Text) & " Date: " & Format(_endDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Database2.AddParameter("@intCompanyID", SqlDataType.int, AppSettings.CompanyID, ParamDirection.Input, True)
        Database2.AddParameter("@strReferenceCode", SqlDataType.varchar, "", ParamDirection.Input, True)
        Database2.Execute()
        MsgBox("Account reference has been successfully created. Reference No: " & intRefID, MsgBoxStyle.Information)
    End Sub
#End Region

    Public Sub ClearTotals(ByVal intID As Integer, ByVal intAccountID As Integer, ByVal intType As Integer, ByVal dcDebit As Double, ByVal dcCredit As Double)

    End Sub

    Public Sub ClearSummary(ByVal intID As Integer, ByVal intAccountID As Integer, ByVal intType As Integer, ByVal dcDebit As Double, ByVal dcCredit As Double)

    End Sub

    Public Sub ShowNotice(ByVal strMessage As String, ByVal intType As Integer)

    End Sub

    Public Sub ShowWarning(ByVal strMessage As String, ByVal intType As Integer)

    End Sub

End Class
