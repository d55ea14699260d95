' Saves a supplier contract typed into this form, posts related ledger entries and, at one site,
' prints labels for it. SaveRecord numbers the new record, sends the form's values to the
' insert_supplier_contract procedure, then reads back the highest Transid for the project into
' lblcode. That id is the key for the grid rows, the header, the balance postings and the final
' update of the Transid table. UpdateBalances posts amounts through LogTransaction and keeps the
' scalar returned after each posting in form fields. SaveRecord resets those fields before the
' postings and writes them to the Transid row afterwards. Each database call goes through the
' shared _database object: CreateCommand, then AddParameter calls, then ExecuteCommand.
Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the Transid read back after the insert. The later steps of SaveRecord read it with
    ''' Val, so it is the single carrier of the new record's key.
    ''' </summary>
    Friend lblcode As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the net weight. SaveRecord parses it with CDbl, and UpdateBalances both tests it
    ''' against zero and uses it as the posted amount.
    ''' </summary>
    Friend txtnet As System.Windows.Forms.TextBox
    Friend StatusLabel As System.Windows.Forms.Label
    Friend txtavr As System.Windows.Forms.TextBox
    Friend wagen As System.Windows.Forms.TextBox
    Friend txtvazn As System.Windows.Forms.TextBox
    Friend txtdambar As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SelectedIndex is used as a row number into _lookupData.Tables(0), so the items must stay in
    ''' the same order as that table's rows.
    ''' </summary>
    Friend cmbsupcert As System.Windows.Forms.ComboBox
    Friend RemarkBox As System.Windows.Forms.TextBox
    Friend DetailTextBox1 As System.Windows.Forms.TextBox
    Friend DetailTextBox2 As System.Windows.Forms.TextBox
    Friend DetailTextBox3 As System.Windows.Forms.TextBox
    Friend DetailTextBox4 As System.Windows.Forms.TextBox
    Friend DetailTextBox5 As System.Windows.Forms.TextBox
    Friend txttolor As System.Windows.Forms.TextBox
    Friend txtordertype As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One detail row is inserted for each row of this view once the contract's Transid is known.
    ''' </summary>
    Friend dgvexpense As DevExpress.XtraGrid.Views.Grid.GridView
    Friend cmbsupcode As DevExpress.XtraEditors.LookUpEdit
    Friend txtVacd As System.Windows.Forms.TextBox
    Friend NumberLabel As System.Windows.Forms.Label
    Friend ValueBox1 As System.Windows.Forms.TextBox
    Friend ValueBox2 As System.Windows.Forms.TextBox
    Friend ValueBox3 As System.Windows.Forms.TextBox
    Friend ValueBox4 As System.Windows.Forms.TextBox
    Friend ValueBox5 As System.Windows.Forms.TextBox
    Friend ValueBox6 As System.Windows.Forms.TextBox
    Friend ValueBox7 As System.Windows.Forms.TextBox
    Friend ValueBox8 As System.Windows.Forms.TextBox
    Friend txtmaliat As System.Windows.Forms.TextBox
    Friend txttoolshdn As System.Windows.Forms.TextBox
    Friend ValueBox9 As System.Windows.Forms.TextBox
    Friend ValueBox10 As System.Windows.Forms.TextBox
    Friend txthavale As System.Windows.Forms.TextBox

#Region "confirm"
    ''' <summary>
    ''' Steps run in a fixed order: numbering, insert, read-back of the key, detail rows, counter
    ''' reset, header, optional postings, write-back of the counters, then optional label printing.
    ''' Text fields read with CDbl raise an exception on non-numeric input, while fields read with
    ''' Val fall back to 0. For example, Val("abc") is 0 but CDbl("abc") throws.
    ''' </summary>
    Public Sub SaveRecord()
        Dim ccat As String = ""
        ' Both filters select the current transaction id and store number from AppSettings. The
        ' second starts with "and" so it can be appended to a WHERE clause built elsewhere, and it
        ' is passed to SaveHeader.
        ccat = "trans_id=" & Format(AppSettings.TransId, "") & " AND mstorno=" & Format(AppSettings.StoreNumber, "") & ""
        Dim ccaa As String = ""
        ccaa = "and trans_id=" & Format(AppSettings.TransId, "") & " and mstorno=" & Format(AppSettings.StoreNumber, "") & ""
        Dim rtt As Integer = 0
        ' Counts existing contracts for this transaction, store and project.
        _commandText = "SELECT COUNT(*) FROM supplier_contract WHERE " & ccat & " AND pid=" & CStr(AppSettings.ProjectId)
        ' The next number is the count plus one. For example, 3 matching rows give rtt = 4, which
        ' is sent as @Transid.
        rtt = CInt(_database.ExecuteScalar(_commandText) + 1)

        ' The remark step runs for every contract type except client contracts, and it runs before
        ' any parameter is read.
        If AppSettings.ContractType <> "clientcontract" Then
            ShowRemark()
        End If

        Dim stajk As Integer = 0
        ' Maps the category text to a code sent as @st1 and passed to SaveHeader. For example,
        ' "Market Truck" gives 3. Any text not listed, including "Bar", leaves it at 0.
        Select Case _categoryComboBox.Text
            Case "Client"
                stajk = 1
            Case "Own Truck"
                stajk = 2
            Case "Market Truck"
                stajk = 3
            Case "Mohamasseh Truck"
                stajk = 4
        End Select
        Dim fb As String
        Dim fc As String
        Dim fd As String
        ' Address values come from the lookup's selected row only when it holds a value. Otherwise
        ' the three are sent as empty strings to @street, @my and @district.
        If LookUpEdit1.EditValue IsNot Nothing Then
            If CStr(LookUpEdit1.EditValue) <> "" Then
                fb = CStr(LookUpEdit1.GetColumnValue("piece"))
                fc = CStr(LookUpEdit1.GetColumnValue("komet"))
                fd = "city"
            Else
                fb = ""
                fc = ""
                fd = ""
            End If
        Else
            fb = ""
            fc = ""
            fd = ""
        End If
        ' A new command is created here, so every AddParameter call below belongs to this insert.
        ' Their order should be kept as it is.
        _database.CreateCommand("insert_supplier_contract", CommandKind.StoredProcedure)
        _database.AddParameter("@Transid", SqlDataType.int, rtt, ParamDirection.Input, True)
        _database.AddParameter("@schechar", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("@mstorno", SqlDataType.int, CDbl(NoteTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("@oid", SqlDataType.varchar, Trim(txtordertype.Text), ParamDirection.Input, True)
        _database.AddParameter("@co", SqlDataType.varchar, _categoryComboBox.Text, ParamDirection.Input, True)

        _database.AddParameter("@st", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("@ton", SqlDataType.varchar, Trim(txttolor.Text), ParamDirection.Input, True)

        _database.AddParameter("@cid", SqlDataType.int, CDbl(cmbsupcode.EditValue), ParamDirection.Input, True)
        ' The date is formatted to text with the application's date format before being passed as
        ' a DateTime parameter.
        _database.AddParameter("@del", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("@ed", SqlDataType.float, CDbl(TextBox11.Text), ParamDirection.Input, True)

        _database.AddParameter("@cad", SqlDataType.DateTime, Format(DateTimePicker3.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("@typ", SqlDataType.int, cmbsupcert.SelectedValue, ParamDirection.Input, True)
        _database.AddParameter("@st1", SqlDataType.int, stajk, ParamDirection.Input, True)
        _database.AddParameter("@kol1", SqlDataType.float, CDbl(txthavale.Text), ParamDirection.Input, True)
        ' The workmodel of the selected certificate row decides which of the two weight parameter
        ' sets receives the form's values.
        Dim vazmode As Object = _lookupData.Tables(0).Rows(cmbsupcert.SelectedIndex)("workmodel")
        ' Workmodel 1 fills @weight, @netweight, @average and @wagen and zeroes their "1"
        ' counterparts. Workmodel 2 does the reverse, and workmodel 3 zeroes all eight. For any
        ' other value none of these eight parameters is added.
        If vazmode = "1" Then
            _database.AddParameter("@weight", SqlDataType.float, CDbl(PrimaryInfoBox.Text), ParamDirection.Input, True)
            _database.AddParameter("@netweight", SqlDataType.float, CDbl(txtnet.Text), ParamDirection.Input, True)
            _database.AddParameter("@average", SqlDataType.float, CDbl(txtavr.Text), ParamDirection.Input, True)
            _database.AddParameter("@wagen", SqlDataType.float, CDbl(wagen.Text), ParamDirection.Input, True)
            _database.AddParameter("@wagen1", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@weight1", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@netweight1", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@average1", SqlDataType.float, 0, ParamDirection.Input, True)
        ElseIf vazmode = "2" Then
            _database.AddParameter("@weight", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@netweight", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@average", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@wagen", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@wagen1", SqlDataType.float, CDbl(wagen.Text), ParamDirection.Input, True)
            _database.AddParameter("@weight1", SqlDataType.float, CDbl(PrimaryInfoBox.Text), ParamDirection.Input, True)
            _database.AddParameter("@netweight1", SqlDataType.float, CDbl(txtnet.Text), ParamDirection.Input, True)
            _database.AddParameter("@average1", SqlDataType.float, CDbl(txtavr.Text), ParamDirection.Input, True)
        ElseIf vazmode = "3" Then
            _database.AddParameter("@weight", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@netweight", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@average", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@wagen", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@wagen1", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@weight1", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@netweight1", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("@average1", SqlDataType.float, 0, ParamDirection.Input, True)
        End If
        _database.AddParameter("@dambarch", SqlDataType.float, CDbl(txtdambar.Text), ParamDirection.Input, True)
        _database.AddParameter("@arzeshch", SqlDataType.float, CDbl(txtVacd.Text), ParamDirection.Input, True)
        _database.AddParameter("@vazn", SqlDataType.float, CDbl(txtvazn.Text), ParamDirection.Input, True)
        _database.AddParameter("@maliat", SqlDataType.float, CDbl(txtmaliat.Text), ParamDirection.Input, True)
        _database.AddParameter("@modat", SqlDataType.float, CDbl(txttoolshdn.Text), ParamDirection.Input, True)
        ' The parameters from here on are mostly constants (zeros, DBNull dates and empty text),
        ' mixed with audit values: machine name, current time and user code.
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ParamDirection.Input, True)
        _database.AddParameter("@user_aud", SqlDataType.varchar, AppSettings.UserCode, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("@street", SqlDataType.varchar, fb, ParamDirection.Input, True)
        _database.AddParameter("@my", SqlDataType.varchar, fc, ParamDirection.Input, True)
        _database.AddParameter("@district", SqlDataType.varchar, fd, ParamDirection.Input, True)
        _database.AddParameter("@addr", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("@FDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        ' Detail and remark texts are trimmed before sending. Their order is not the numeric order
        ' of the box names (1, 4, 2, then TextBox17, 3, 5).
        _database.AddParameter("", SqlDataType.varchar, Trim(DetailTextBox1.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(DetailTextBox4.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(DetailTextBox2.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(TextBox17.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(DetailTextBox3.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(DetailTextBox5.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(RemarkBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@pId", SqlDataType.int, AppSettings.ProjectId, ParamDirection.Input, True)
        ' From here numeric fields are read with Val, so non-numeric text becomes 0 instead of
        ' stopping the save. PaidBox supplies two consecutive values.
        _database.AddParameter("", SqlDataType.int, Val(NumberLabel.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox7.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox5.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(PrimarySplit.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox6.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox8.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox3.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox4.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox1.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox2.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(PaidBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(PaidBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(BaseAmount.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox10.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(FreightBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(Insurance.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ValueBox9.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(AdjustmentBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Runs the insert. Everything after this depends on the row now existing.
        _database.ExecuteCommand()
        ' The key is taken as the highest Transid for the project rather than from rtt. The record
        ' just inserted is therefore identified by ordering.
        _commandText = "Select top 1 Transid FROM supplier_contract WHERE pid=" & CStr(AppSettings.ProjectId) & " order by Transid desc"

        lblcode.Text = CStr(_database.ExecuteScalar(_commandText))
        Dim dg As Integer
        ' Inserts one detail row per grid row, each tagged with the new Transid. An empty grid
        ' inserts nothing.
        For dg = 0 To dgvexpense.RowCount - 1
            InsertGridRow(CInt(Val(lblcode.Text)), dg)
        Next
        ' These counters are form fields that SaveHeader and UpdateBalances may set. Zeroing them
        ' first keeps values from an earlier save out of the Transid update below.
        _countFirst = 0
        _countSecond = 0
        _balanceId = 0
        _columnIndex = 0
        _countFifth = 0
        _countSeventh = 0
        _countSixth = 0

        SaveHeader(stajk, CInt(Val(lblcode.Text)), Trim(txtordertype.Text), ccaa)
        ' Balance postings run only for the "Bar" category, after the header is saved.
        If _categoryComboBox.Text = "Bar" Then
            UpdateBalances("end", CInt(Val(lblcode.Text)))
        End If

        ' Stores five of the reset counters on the Transid row: akfa, akfb, akfc, akfd and
        ' akflast. _countSixth and _countSeventh are reset above but not written here.
        _commandText = "update Transid set  akfa=" & CStr(_countFirst) & " , akfb=" & CStr(_countSecond) & ", akfc=" & CStr(_balanceId) & " , akfd=" & CStr(_columnIndex) & " ,akflast=" & CStr(_countFifth) & "   where Transid=" & CStr(Val(lblcode.Text))
        _database.ExecuteNonQuery(_commandText)
        ' Label printing happens only at the site coded "Sar".
        If AppSettings.SiteCode = "Sar" Then
            Dim ds As New DataSet
            _commandText = ""
            _database.FillDataSet(_commandText, ds)

            ' The prompt lists the piece of the first three rows of the result and defaults to
            ' "1". A result with fewer than three rows raises an error while the prompt is being
            ' built.
            Dim response As String = InputBox(CStr(
                "Please select label piece:" & vbCrLf &
                ds.Tables(0).Rows(0)("piece") & vbCrLf & "" &
                ds.Tables(0).Rows(1)("piece") & vbCrLf & "" &
                ds.Tables(0).Rows(2)("piece") & vbCrLf & ""), "Piece Selector", CStr(1))

            ' Answers 1 to 3 print one label for the matching row's piece, and answer 4 prints all
            ' three in row order. Any other answer, including cancel, only shows a message and
            ' prints nothing.
            Select Case response
                Case "1"
                    PCPrint(CInt(Val(lblcode.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(0)("piece")), False)
                Case "2"
                    PCPrint(CInt(Val(lblcode.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(1)("piece")), False)
                Case "3"
                    PCPrint(CInt(Val(lblcode.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(2)("piece")), False)
                Case "4"
                    PCPrint(CInt(Val(lblcode.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(0)("piece")), False)
                    PCPrint(CInt(Val(lblcode.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(1)("piece")), False)
                    PCPrint(CInt(Val(lblcode.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(2)("piece")), False)
                Case Else
                    MsgBox("Please select a valid label piece value", MsgBoxStyle.Information)
            End Select
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Each posting branch calls LogTransaction and then stores a scalar result in a form field:
    ''' _balanceId, _columnIndex or _countFifth. SaveRecord later writes these to akfc, akfd and
    ''' akflast.
    ''' </summary>
    Public Sub UpdateBalances(ByVal mode As String, ByVal recordId As Integer)
        Select Case mode
            Case ""
                Select Case Label10.Text
                    Case ""
                        ' Posts the net weight against the third account code only when the net
                        ' weight is above zero. The same value is passed as both amount and total.
                        If CDbl(txtnet.Text) > 0 Then
                            LogTransaction(recordId, CInt(CDbl(cmbsupcode.EditValue)), CInt(AppSettings.ThirdAccountCode), CDbl(txtnet.Text), CDbl(txtnet.Text), "")
                            _commandText = "" & CStr(AppSettings.ProjectId) & "" & CStr(_currentId) & "" & AppSettings.UserCode & ""
                            _balanceId = CInt(_database.ExecuteScalar(_commandText))
                        End If
                    Case ""
                        ' Same posting against the first account code, with the result kept in
                        ' _columnIndex.
                        If CDbl(txtnet.Text) > 0 Then
                            LogTransaction(recordId, CInt(CDbl(cmbsupcode.EditValue)), CInt(AppSettings.FirstAccountCode), CDbl(txtnet.Text), CDbl(txtnet.Text), "")
                            _commandText = "" & CStr(AppSettings.ProjectId) & "" & CStr(_currentId) & "" & AppSettings.UserCode & ""
                            _columnIndex = CInt(_database.ExecuteScalar(_commandText))
                        End If
                        ' The second posting also requires wagen above zero, but the amount it
                        ' posts is still the net weight from txtnet.
                        If StatusLabel.Text = "" AndAlso CDbl(wagen.Text) > 0 Then
                            LogTransaction(recordId, CInt(CDbl(cmbsupcode.EditValue)), CInt(AppSettings.SecondAccountCode), CDbl(txtnet.Text), CDbl(txtnet.Text), "")
                            _commandText = "" & CStr(AppSettings.ProjectId) & "" & CStr(_currentId) & "" & AppSettings.UserCode & ""
                            _countFifth = CInt(_database.ExecuteScalar(_commandText))
                        End If
                End Select
            Case ""
        End Select
    End Sub

    ''' <summary>
    ''' Obtains a document number for _currentId, sends one posting to the newsupplierdebtor
    ''' procedure and then shows a message. The entry date is the form's date picker, while the
    ''' audit timestamp is the current time.
    ''' </summary>
    Public Sub LogTransaction(ByVal recordId As Integer, ByVal partyId As Integer, ByVal accountCode As Integer, ByVal amount As Double, ByVal total As Double, ByVal teng As String)
        ' The number is fetched before the command is created and sent twice: once as an int and
        ' once as text.
        Dim number As Integer = GetDocumentNumber(_currentId)
        _database.CreateCommand("newsupplierdebtor", CommandKind.StoredProcedure)
        _database.AddParameter("@date1", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("@factor_id", SqlDataType.int, _currentId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, number, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, recordId, ParamDirection.Input, True)
        _database.AddParameter("@price", SqlDataType.float, amount, ParamDirection.Input, True)
        _database.AddParameter("@sputi", SqlDataType.int, partyId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, total, ParamDirection.Input, True)
        _database.AddParameter("@Block", SqlDataType.int, accountCode, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("@Teng", SqlDataType.varchar, teng, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(RemarkBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, number, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("@cdate", SqlDataType.DateTime, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ParamDirection.Input, True)
        _database.AddParameter("@user_aud", SqlDataType.varchar, AppSettings.UserCode, ParamDirection.Input, True)
        ' Builds a readable comment from the trimmed order text and the short date. For order
        ' "A12" it reads "Supplier Contract  A12,R : " followed by the date, with two spaces after
        ' "Contract".
        _database.AddParameter("@comment1", SqlDataType.varchar, "Supplier Contract  " & Trim(txtordertype.Text) & ",R : " & Format(DatePicker.Value, AppSettings.ShortDateFormat), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("@pId", SqlDataType.int, AppSettings.ProjectId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.ExecuteCommand()
        ' The message pairs the teng text with the document number, so one box appears for each
        ' posting.
        MsgBox("" & teng & "" & CStr(number), MsgBoxStyle.Information)
    End Sub

End Class
