' Maintains customer records through a DevExpress grid and a details panel, with extra actions for
' a company details row, ledger codes, lookup values and a face photo. Control moves through mode
' methods: ApplyBrowseState loads the grid, EnterAddMode sets intValue to 1, EnterEditMode sets it
' to 0, and ResetAfterInsert, ResetAfterUpdate and ClearInputs set it back to -1. SaveButton_Click
' validates the boxes, then reads intValue to choose PersistRecordDetails for a new record or
' SaveRecord for an edit. The current record's ID is kept as text in NoticeLabel, filled by
' LoadSelectedRow or by PersistRecordDetails, and the delete, details, ledger and photo steps read
' it back through Val. Database work goes through the one shared slExecuteQuery instance.
Imports System.IO
Imports System.Drawing.Imaging
Imports DevExpress.Data
Imports DevExpress.Utils

Public Class CustomerForm
    ''' <summary>
    ''' ds is the grid's data source: LoadGridData clears it, refills it and binds ItemsGrid to the
    ''' DefaultView of its first table, so the rows the grid shows are the rows of ds.Tables(0).
    ''' </summary>
    Dim ds As New DataSet, ds1 As New DataSet
    ''' <summary>
    ''' The database calls written in this form go through this one DataAccess3 instance. A
    ''' stored-procedure call is built in three steps on it, SetCommand, then AddParameter once per
    ''' value, then ExecuteCommand, so no other command may be started on it between those steps.
    ''' </summary>
    Dim slExecuteQuery As New DataAccess3
    ''' <summary>
    ''' Scratch text for SQL built by concatenation; each method that uses it assigns it right
    ''' before the call, so nothing in it carries over from one method to the next.
    ''' </summary>
    Dim strQuery As String
    ''' <summary>
    ''' intValue is the form mode: 1 after EnterAddMode, 0 after EnterEditMode, and -1 at start and
    ''' after ResetAfterInsert, ResetAfterUpdate or ClearInputs. SaveButton_Click, IsDuplicateCode
    ''' and ExitForm branch on it. strValue holds the Code value IsDuplicateCode reads back to
    ''' compare with the input.
    ''' </summary>
    Dim intValue As Integer = -1, strValue As String, intCheck As Boolean = False
    ''' <summary>
    ''' strExecuteQueryError receives the trimmed CodeBox text when EnterEditMode starts an edit.
    ''' </summary>
    Dim strExecuteQueryError As String, strLog As String = ""

    ''' <summary>
    ''' Hides columns and sets captions by field name. It must run after ItemsGrid has been bound,
    ''' because the columns only exist once the grid has been populated from the data source, and
    ''' each name looked up here has to be a column in the result of spd_OLBASICINFORPT; the value
    ''' returned by Columns(name) is used at once with no check.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        ItemsGridView.Columns("id").Visible = False
        ItemsGridView.Columns("agnt_Code").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        ItemsGridView.Columns("ID").Caption = "Sl.No"
        ItemsGridView.Columns("agnt_MFWing").Caption = "F.Wing"
        ItemsGridView.Columns("agnt_FmerSts").Caption = "A.Wing"
        ItemsGridView.Columns("Street").Visible = False
        ItemsGridView.Columns("agnt_uid").Visible = False
        ItemsGridView.Columns("Freezer").Visible = False
        ItemsGridView.Columns("agnt_CodeSt").Visible = False
        ItemsGridView.Columns("agnt_StStd").Visible = False
        ItemsGridView.Columns("agnt_CNStd").Visible = False
        ItemsGridView.Columns("agnt_TCLStd").Visible = False
        ItemsGridView.Columns("agnt_GCStd").Visible = False
        ItemsGridView.Columns("agnt_ICStd").Visible = False
        ItemsGridView.Columns("agnt_FmerBank").Visible = False
        ItemsGridView.Columns("agnt_FmerBankBr").Visible = False
        ItemsGridView.Columns("agnt_FmerAcc").Visible = False
        ItemsGridView.Columns("agnt_FmerBankAcc").Visible = False
        ItemsGridView.Columns("agnt_ofcVill").Visible = False
        ItemsGridView.Columns("agnt_Investmentofvessel").Visible = False
        ItemsGridView.Columns("agnt_columnwith").Visible = False
        ItemsGridView.Columns("agnt_officeadd3").Visible = False
        ItemsGridView.Columns("agnt_offPOST").Visible = False
        ItemsGridView.Columns("agnt_ofcPS").Visible = False
        ItemsGridView.Columns("agnt_ofcDist").Visible = False
        ItemsGridView.Columns("agnt_OffMob1").Visible = False
        ItemsGridView.Columns("agnt_OffMob2").Visible = False
        ItemsGridView.Columns("agnt_offEmail").Visible = False
        ItemsGridView.Columns("agnt_Remarks2").Visible = False
        ItemsGridView.Columns("agnt_OFFFAX").Visible = False
        ItemsGridView.Columns("agnt_Rmk").Visible = False
        ItemsGridView.Columns("agnt_PrdType").Visible = False
        ItemsGridView.Columns("agnt_AccDetails2").Visible = False
        ItemsGridView.Columns("agnt_Remarks").Visible = False
        ItemsGridView.Columns("agnt_SPDST").Visible = False
        ItemsGridView.Columns("agnt_RBRDST").Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the grid from the stored procedure and then sets it up in a fixed order: binding,
    ''' column widths, the Price footer, ConfigureGridColumns, and last the saved layout named
    ''' "Customer List". ApplyBrowseState, ResetAfterInsert, ResetAfterUpdate and RefreshGrid call
    ''' it, so saving or deleting shows the new data at once.
    ''' </summary>
    Public Sub LoadGridData()
        ' DataSet.Clear removes the rows from every table in ds but keeps the tables, so a second
        ' load does not add its rows to those of the first.
        ds.Clear()
        strQuery = "exec spd_OLBASICINFORPT'fisherman' "
        slExecuteQuery.FillDataSet(strQuery, ds)
        ItemsGrid.DataSource = ds.Tables(0).DefaultView
        ' Automatic column width is turned off first so that BestFitColumns can size each column
        ' to its content instead of squeezing them all into the grid's width.
        ItemsGridView.OptionsView.ColumnAutoWidth = False
        ItemsGridView.BestFitColumns()
        ' The Price footer counts rows instead of adding up prices. The "{0:n}" format prints that
        ' count as a number with group separators and two decimals, so a list of 12 rows shows
        ' 12.00 in a culture that uses a period as the decimal mark.
        ItemsGridView.Columns("Price").SummaryItem.SummaryType = SummaryItemType.Count
        ItemsGridView.Columns("Price").SummaryItem.DisplayFormat = "{0:n}"
        ConfigureGridColumns()
        ' The saved layout is applied after the defaults above, so whatever LoadGridLayout applies
        ' replaces the widths, captions and visibility set earlier in this method.
        AppSettings.LoadGridLayout(ItemsGridView, "Customer List")
    End Sub

    ''' <summary>
    ''' Adds a new customer. The base record goes in first through spForeignFishermanInfo. Its ID is
    ''' then read back by Code and kept in NoticeLabel, and it drives a new group and account, ten
    ''' ledger codes and a final map of six of them. The steps run strictly in this order because
    ''' every later call needs the ID from the read-back, and each ledger link needs the code
    ''' requested just before it.
    ''' </summary>
    Public Sub PersistRecordDetails()
        slExecuteQuery.SetCommand("spForeignFishermanInfo", CommandKind.StoredProcedure)
        ' Parameter names do not follow the box names: Code is filled from AddressBox, Street from
        ' PhoneBox, EMailID from StreetBox, and MobileOff1, MobileOff2, OwnerReg, OfficeAdd,
        ' OfficeAdd2 and PicFace are sent as empty strings. SaveRecord, InsertRecord and
        ' UpdateRecord repeat the same box-to-parameter mapping, so a change to one list must be
        ' made in the other three.
        slExecuteQuery.AddParameter("CompanyID", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Fwing", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AWing", SqlDataType.varchar, Trim(NameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Code", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Street", SqlDataType.varchar, Trim(PhoneBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Buy", SqlDataType.varchar, Trim(TitleBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Sell", SqlDataType.varchar, Trim(AmountBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Huberies", SqlDataType.varchar, Trim(SecondNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Status", SqlDataType.varchar, Trim(StatusBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Freezer", SqlDataType.varchar, Trim(FirstNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("District", SqlDataType.varchar, Trim(MiddleNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("ColdB", SqlDataType.varchar, Trim(EmailBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("NIDNo", SqlDataType.varchar, Trim(RegionBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("MobileOff1", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeCode", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("MobileOff2", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Point", SqlDataType.varchar, Trim(PostalCodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OwnerReg", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AgentName", SqlDataType.varchar, Trim(ProviderBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AgentCode", SqlDataType.varchar, Trim(ServiceBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingPS", SqlDataType.varchar, Trim(SupplierBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingPO", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishManCat", SqlDataType.nvarchar, Trim(NoteBox1.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Class", SqlDataType.nvarchar, Trim(NoteBox2.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Invstmentvessel", SqlDataType.nvarchar, Trim(NoteBox3.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Columns", SqlDataType.nvarchar, Trim(NoteBox4.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AddOffice", SqlDataType.nvarchar, Trim(NoteBox5.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd2", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("PicFace", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("PicFace2", SqlDataType.varchar, Trim(PhotoPathBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("EMailID", SqlDataType.varchar, Trim(StreetBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("TinNo", SqlDataType.varchar, Trim(UpperCodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingVillage", SqlDataType.varchar, Trim(ConfirmPasswordBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Fishing", SqlDataType.varchar, Trim(PasswordBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd3", SqlDataType.varchar, Trim(ExtraBox2.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AccoutNoOrgInea", SqlDataType.varchar, Trim(ExtraBox.Text), ParamDirection.Input, True)
        ' The steps below treat the insert as done: the new row's ID is found by its Code, so the
        ' Code sent here must already be in CustomerInfo when the next query runs.
        slExecuteQuery.ExecuteCommand()

        ' Single quotes in the Code are doubled so they stay inside the literal; a code of O'B
        ' becomes 'O''B'. The ID that comes back is stored as text in NoticeLabel, which from here
        ' on is the key for this customer in the rest of the method.
        strQuery = "SELECT ID FROM CustomerInfo WHERE Code = '" & Replace(Trim(AddressBox.Text), "'", "''") & "'"
        NoticeLabel.Text = CStr(slExecuteQuery.byob(strQuery))
        ' ISNULL makes an empty CustomerGroup give 0 + 1 = 1; if the highest GroupID is 41, the
        ' new group gets 42.
        strQuery = "SELECT ISNULL(MAX(GroupID), 0) + 1 FROM CustomerGroup"
        Dim groupId As Integer = CInt(slExecuteQuery.byob(strQuery))
        ' Val reads the leading number from the label text and CStr writes it back out, so an ID
        ' of 57 and group 42 send "EXEC spCustomerGroupAdd 57, 42". Val stops at the first
        ' character that is not part of a number and gives 0 for empty text, so a label reading ""
        ' sends ID 0.
        strQuery = "EXEC spCustomerGroupAdd " & CStr(Val(NoticeLabel.Text)) & ", " & CStr(groupId)
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spCustomerAccountAdd " & CStr(Val(NoticeLabel.Text)) & ", " & CStr(groupId)
        slExecuteQuery.ExecuteNonQuery(strQuery)

        ' Ten ledger kinds follow, each in two steps: spNextLedgerCode gives a code for the kind
        ' and this customer, then a link procedure stores it. The link procedure depends on the
        ' kind: Ledger for Receivable and Payable, Head for Advance and Rebate, Group for Discount
        ' and Return, Account for Deposit, Sales and Charges, and Cost for Commission.
        strQuery = "EXEC spNextLedgerCode 'Receivable', " & CStr(Val(NoticeLabel.Text))
        ' ledgerCode is reused for Receivable, Advance, Discount and Deposit because those codes
        ' are not needed again. The codes from Sales onward get their own variables because
        ' spCustomerLedgerMap at the end needs them.
        Dim ledgerCode As String = CStr(slExecuteQuery.byob(strQuery))
        ' The code is placed inside quotes without doubling any quote in it, so it has to come
        ' back from spNextLedgerCode free of single quotes for the call text to parse.
        strQuery = "EXEC spCustomerLedgerLink '" & ledgerCode & "', 'Receivable', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spNextLedgerCode 'Advance', " & CStr(Val(NoticeLabel.Text))
        ledgerCode = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerHeadLink '" & ledgerCode & "', 'Advance', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spNextLedgerCode 'Discount', " & CStr(Val(NoticeLabel.Text))
        ledgerCode = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerGroupLink '" & ledgerCode & "', 'Discount', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spNextLedgerCode 'Deposit', " & CStr(Val(NoticeLabel.Text))
        ledgerCode = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerAccountLink '" & ledgerCode & "', 'Deposit', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        ' The Sales, Return, Payable, Commission, Charges and Rebate codes are kept in separate
        ' variables until the map call below.
        strQuery = "EXEC spNextLedgerCode 'Sales', " & CStr(Val(NoticeLabel.Text))
        Dim salesCode As String = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerAccountLink '" & salesCode & "', 'Sales', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spNextLedgerCode 'Return', " & CStr(Val(NoticeLabel.Text))
        Dim returnCode As String = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerGroupLink '" & returnCode & "', 'Return', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spNextLedgerCode 'Payable', " & CStr(Val(NoticeLabel.Text))
        Dim payableCode As String = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerLedgerLink '" & payableCode & "', 'Payable', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spNextLedgerCode 'Commission', " & CStr(Val(NoticeLabel.Text))
        Dim commissionCode As String = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerCostLink '" & commissionCode & "', 'Commission', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spNextLedgerCode 'Charges', " & CStr(Val(NoticeLabel.Text))
        Dim chargesCode As String = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerAccountLink '" & chargesCode & "', 'Charges', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        strQuery = "EXEC spNextLedgerCode 'Rebate', " & CStr(Val(NoticeLabel.Text))
        Dim rebateCode As String = CStr(slExecuteQuery.byob(strQuery))
        strQuery = "EXEC spCustomerHeadLink '" & rebateCode & "', 'Rebate', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)

        ' The six codes are passed by position in the order payable, sales, return, rebate,
        ' commission, charges, then the customer ID, which differs from the order they were
        ' created in; this order has to match the procedure's parameters. The Receivable, Advance,
        ' Discount and Deposit codes are not part of the map.
        strQuery = "EXEC spCustomerLedgerMap '" & payableCode & "', '" & salesCode & "', '" & returnCode & "', '" & rebateCode & "', '" & commissionCode & "', '" & chargesCode & "', " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
        ' The confirmation goes to the status bar of the SessionInfo form rather than a message
        ' box, so the add finishes without any prompt.
        My.Forms.SessionInfo.ShowStatus(My.Forms.SessionInfo.StatusBarLabel, "Customer Added")
    End Sub

    ''' <summary>
    ''' Adds one row to LookupData holding a value, its category and the company number.
    ''' Lookup_KeyDown calls it on F2 with the box text as the value and the box Tag as the
    ''' category, after LookupEntryExists has returned False.
    ''' </summary>
    Public Sub WriteAuditLog(ByVal value As String, ByVal category As String)
        ' Single quotes are doubled so the values fit inside the SQL literals; O'Neil is sent as
        ' 'O''Neil'. CompanyID comes from BranchNo.
        strQuery = "INSERT INTO LookupData (Code, Category, CompanyID) VALUES ('" & Replace(value, "'", "''") & "', '" & Replace(category, "'", "''") & "', " & CStr(AppSettings.BranchNo) & ")"
        slExecuteQuery.ExecuteNonQuery(strQuery)
    End Sub

    ''' <summary>
    ''' Saves an edit. The base record is updated through spForeignFishermanInfoEdit using the ID
    ''' held in NoticeLabel, then the company details row is created or updated. Unlike the add, no
    ''' CompanyID is sent to the base procedure, and the ID goes as the trimmed label text typed as
    ''' varchar.
    ''' </summary>
    Public Sub SaveRecord()
        slExecuteQuery.SetCommand("spForeignFishermanInfoEdit", CommandKind.StoredProcedure)
        slExecuteQuery.AddParameter("Fwing", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AWing", SqlDataType.varchar, Trim(NameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Code", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Street", SqlDataType.varchar, Trim(PhoneBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Buy", SqlDataType.varchar, Trim(TitleBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Sell", SqlDataType.varchar, Trim(AmountBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Huberies", SqlDataType.varchar, Trim(SecondNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Status", SqlDataType.varchar, Trim(StatusBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Freezer", SqlDataType.varchar, Trim(FirstNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("District", SqlDataType.varchar, Trim(MiddleNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("ColdB", SqlDataType.varchar, Trim(EmailBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("NIDNo", SqlDataType.varchar, Trim(RegionBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("MobileOff1", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeCode", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("MobileOff2", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Point", SqlDataType.varchar, Trim(PostalCodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OwnerReg", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AgentName", SqlDataType.varchar, Trim(ProviderBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AgentCode", SqlDataType.varchar, Trim(ServiceBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingPS", SqlDataType.varchar, Trim(SupplierBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingPO", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishManCat", SqlDataType.nvarchar, Trim(NoteBox1.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Class", SqlDataType.nvarchar, Trim(NoteBox2.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Invstmentvessel", SqlDataType.nvarchar, Trim(NoteBox3.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Columns", SqlDataType.nvarchar, Trim(NoteBox4.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AddOffice", SqlDataType.nvarchar, Trim(NoteBox5.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd2", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("PicFace", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' NoticeLabel must still hold the ID loaded by LoadSelectedRow; EnterEditMode does not
        ' change it, so choosing another row before saving changes which record is updated.
        slExecuteQuery.AddParameter("ID", SqlDataType.varchar, Trim(NoticeLabel.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("PicFace2", SqlDataType.varchar, Trim(PhotoPathBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("EMailID", SqlDataType.varchar, Trim(StreetBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("TinNo", SqlDataType.varchar, Trim(UpperCodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingVillage", SqlDataType.varchar, Trim(ConfirmPasswordBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Fishing", SqlDataType.varchar, Trim(PasswordBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd3", SqlDataType.varchar, Trim(ExtraBox2.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AccoutNoOrgInea", SqlDataType.varchar, Trim(ExtraBox.Text), ParamDirection.Input, True)
        slExecuteQuery.ExecuteCommand()
        ' Counts the details rows already stored for this customer. With ID 57 the query ends in
        ' "CustomerID = 57"; an empty label gives 0 through Val.
        strQuery = "SELECT COUNT(*) FROM CustomerDetails WHERE CustomerID = " & CStr(Val(NoticeLabel.Text))
        ' A count of 0 means no details row exists yet, so one is inserted without asking and Exit
        ' Sub skips the prompt below.
        If slExecuteQuery.byob(strQuery) = 0 Then
            InsertRecord()
            Exit Sub
        End If
        ' Answering No keeps the existing details row as it is, even though the base record above
        ' has already been updated with the new values.
        If MsgBox("Details already exist. Do you want to update them?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            UpdateRecord()
        End If
    End Sub

    ''' <summary>
    ''' Inserts the details row for the company in BranchNo, using the same values as the base record.
    ''' </summary>
    Public Sub InsertRecord()
        ' Sends the same values and box-to-parameter mapping as PersistRecordDetails, to the
        ' details procedure, with CompanyID from BranchNo. SaveRecord calls it when no details row
        ' exists for the ID.
        slExecuteQuery.SetCommand("spForeignFishermanDetailsAdd", CommandKind.StoredProcedure)
        slExecuteQuery.AddParameter("CompanyID", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Fwing", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AWing", SqlDataType.varchar, Trim(NameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Code", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Street", SqlDataType.varchar, Trim(PhoneBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Buy", SqlDataType.varchar, Trim(TitleBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Sell", SqlDataType.varchar, Trim(AmountBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Huberies", SqlDataType.varchar, Trim(SecondNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Status", SqlDataType.varchar, Trim(StatusBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Freezer", SqlDataType.varchar, Trim(FirstNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("District", SqlDataType.varchar, Trim(MiddleNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("ColdB", SqlDataType.varchar, Trim(EmailBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("NIDNo", SqlDataType.varchar, Trim(RegionBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("MobileOff1", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeCode", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("MobileOff2", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Point", SqlDataType.varchar, Trim(PostalCodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OwnerReg", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AgentName", SqlDataType.varchar, Trim(ProviderBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AgentCode", SqlDataType.varchar, Trim(ServiceBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingPS", SqlDataType.varchar, Trim(SupplierBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingPO", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishManCat", SqlDataType.nvarchar, Trim(NoteBox1.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Class", SqlDataType.nvarchar, Trim(NoteBox2.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Invstmentvessel", SqlDataType.nvarchar, Trim(NoteBox3.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Columns", SqlDataType.nvarchar, Trim(NoteBox4.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AddOffice", SqlDataType.nvarchar, Trim(NoteBox5.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd2", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("PicFace", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("PicFace2", SqlDataType.varchar, Trim(PhotoPathBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("EMailID", SqlDataType.varchar, Trim(StreetBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("TinNo", SqlDataType.varchar, Trim(UpperCodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingVillage", SqlDataType.varchar, Trim(ConfirmPasswordBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Fishing", SqlDataType.varchar, Trim(PasswordBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd3", SqlDataType.varchar, Trim(ExtraBox2.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AccoutNoOrgInea", SqlDataType.varchar, Trim(ExtraBox.Text), ParamDirection.Input, True)
        slExecuteQuery.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Overwrites the existing details row for the ID in NoticeLabel with the current box values
    ''' and the company in BranchNo. SaveRecord calls it only after the user agrees to update
    ''' details that already exist.
    ''' </summary>
    Public Sub UpdateRecord()
        slExecuteQuery.SetCommand("spForeignFishermanDetailsEdit", CommandKind.StoredProcedure)
        slExecuteQuery.AddParameter("CompanyID", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Fwing", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AWing", SqlDataType.varchar, Trim(NameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Code", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Street", SqlDataType.varchar, Trim(PhoneBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Buy", SqlDataType.varchar, Trim(TitleBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Sell", SqlDataType.varchar, Trim(AmountBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Huberies", SqlDataType.varchar, Trim(SecondNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Status", SqlDataType.varchar, Trim(StatusBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Freezer", SqlDataType.varchar, Trim(FirstNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("District", SqlDataType.varchar, Trim(MiddleNameBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("ColdB", SqlDataType.varchar, Trim(EmailBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("NIDNo", SqlDataType.varchar, Trim(RegionBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("MobileOff1", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeCode", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("MobileOff2", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Point", SqlDataType.varchar, Trim(PostalCodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OwnerReg", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishManCat", SqlDataType.nvarchar, Trim(NoteBox1.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Class", SqlDataType.nvarchar, Trim(NoteBox2.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Invstmentvessel", SqlDataType.nvarchar, Trim(NoteBox3.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Columns", SqlDataType.nvarchar, Trim(NoteBox4.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AddOffice", SqlDataType.nvarchar, Trim(NoteBox5.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd2", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("PicFace", SqlDataType.varchar, "", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AgentName", SqlDataType.varchar, Trim(ProviderBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AgentCode", SqlDataType.varchar, Trim(ServiceBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingPS", SqlDataType.varchar, Trim(SupplierBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingPO", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("PicFace2", SqlDataType.varchar, Trim(PhotoPathBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("EMailID", SqlDataType.varchar, Trim(StreetBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("TinNo", SqlDataType.varchar, Trim(UpperCodeBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("FishingVillage", SqlDataType.varchar, Trim(ConfirmPasswordBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Fishing", SqlDataType.varchar, Trim(PasswordBox.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("OfficeAdd3", SqlDataType.varchar, Trim(ExtraBox2.Text), ParamDirection.Input, True)
        slExecuteQuery.AddParameter("AccoutNoOrgInea", SqlDataType.varchar, Trim(ExtraBox.Text), ParamDirection.Input, True)
        ' Here the ID goes as an int through Val, unlike SaveRecord which sends the label text as
        ' varchar; "57" becomes 57 and an empty label becomes 0.
        slExecuteQuery.AddParameter("ID", SqlDataType.int, Val(NoticeLabel.Text), ParamDirection.Input, True)
        slExecuteQuery.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Deletes the CustomerInfo row whose ID is in NoticeLabel. Only that table is touched here;
    ''' details, ledger links and photo rows are left as they are. ConfirmButton_Click calls it
    ''' after permission and confirmation checks.
    ''' </summary>
    Public Sub DeleteRecord()
        strQuery = "DELETE FROM CustomerInfo WHERE ID = " & CStr(Val(NoticeLabel.Text))
        slExecuteQuery.ExecuteNonQuery(strQuery)
    End Sub

    ''' <summary>
    ''' Puts the form in browse state: the grid is reloaded and enabled, the details panel is locked
    ''' and only New, Cancel and Exit are enabled. Whether New and Confirm are visible is decided by
    ''' ConfigurationLoader._isLocked; F8 and F10 in ItemsGridView_KeyDown change that visibility
    ''' until this method runs again.
    ''' </summary>
    Public Sub ApplyBrowseState()
        LoadGridData()
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        ConfirmButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        ItemsGrid.Enabled = True
        DetailsGroup.Enabled = False
        ' When _isLocked is True both buttons are shown and Exit Sub skips the lines that hide
        ' them; in any other case both are hidden.
        If ConfigurationLoader._isLocked Then
            NewButton.Visible = True
            ConfirmButton.Visible = True
            Exit Sub
        End If
        NewButton.Visible = False
        ConfirmButton.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the panel for a new record. intValue = 1 makes SaveButton_Click call
    ''' PersistRecordDetails and makes IsDuplicateCode check the Code against the whole company,
    ''' without leaving out the current ID. The boxes are not cleared here, so values from a row
    ''' picked earlier stay in them unless ClearInputs ran first, as it does in
    ''' ItemsGridView_KeyDown.
    ''' </summary>
    Public Sub EnterAddMode()
        DetailsGroup.Enabled = True
        ItemsGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        ConfirmButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        OnNothing()
        CodeBox.Focus()
        ' The read-only AmountBox starts with the value of HomeLocation, and only the lookup changes it
        ' afterwards.
        AmountBox.Text = AppSettings.HomeLocation
        intValue = 1
    End Sub

    ''' <summary>
    ''' Opens the panel to edit the row loaded by LoadSelectedRow. intValue = 0 sends
    ''' SaveButton_Click to SaveRecord and makes IsDuplicateCode leave out the record's own ID. The
    ''' precondition is that NoticeLabel and the boxes already hold the chosen row.
    ''' </summary>
    Public Sub EnterEditMode()
        DetailsGroup.Enabled = True
        ItemsGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        ConfirmButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        intValue = 0
        strExecuteQueryError = Trim(CodeBox.Text)
        CodeBox.Focus()
    End Sub

    ''' <summary>
    ''' Runs after a save in either mode: reloads the grid, returns the buttons to browse state,
    ''' empties every input box and the picture, and sets intValue to -1 so ExitForm closes without
    ''' asking. NoticeLabel is not cleared, so it still holds the last ID.
    ''' </summary>
    Public Sub ResetAfterInsert()
        LoadGridData()
        DetailsGroup.Enabled = False
        ItemsGrid.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        ConfirmButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        NewButton.Focus()
        CodeBox.Clear()
        NameBox.Clear()
        NoteBox1.Clear()
        NoteBox2.Clear()
        NoteBox3.Clear()
        NoteBox4.Clear()
        NoteBox5.Clear()
        AddressBox.Clear()
        PhoneBox.Clear()
        TitleBox.Clear()
        SecondNameBox.Clear()
        AmountBox.Clear()
        PostalCodeBox.Clear()
        RegionBox.Clear()
        StatusBox.Clear()
        EmailBox.Clear()
        FirstNameBox.Clear()
        MiddleNameBox.Clear()
        StreetBox.Clear()
        UpperCodeBox.Clear()
        CityBox.Clear()
        ProviderBox.Clear()
        ServiceBox.Clear()
        ReferenceBox.Clear()
        SupplierBox.Clear()
        PhotoPathBox.Clear()
        ConfirmPasswordBox.Clear()
        PasswordBox.Clear()
        ExtraBox2.Clear()
        ExtraBox.Clear()
        PhotoBox.Image = Nothing
        intValue = -1
    End Sub

    ''' <summary>
    ''' Does the same as ResetAfterInsert, clearing the boxes in a different order;
    ''' ConfirmButton_Click calls it after a delete so the removed row disappears from the grid.
    ''' </summary>
    Public Sub ResetAfterUpdate()
        LoadGridData()
        DetailsGroup.Enabled = False
        ItemsGrid.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        ConfirmButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        NewButton.Focus()
        CodeBox.Clear()
        NameBox.Clear()
        CityBox.Clear()
        NoteBox1.Clear()
        NoteBox2.Clear()
        NoteBox3.Clear()
        NoteBox4.Clear()
        NoteBox5.Clear()
        AddressBox.Clear()
        PhoneBox.Clear()
        TitleBox.Clear()
        SecondNameBox.Clear()
        EmailBox.Clear()
        AmountBox.Clear()
        PostalCodeBox.Clear()
        RegionBox.Clear()
        StatusBox.Clear()
        FirstNameBox.Clear()
        MiddleNameBox.Clear()
        StreetBox.Clear()
        UpperCodeBox.Clear()
        ProviderBox.Clear()
        ServiceBox.Clear()
        ReferenceBox.Clear()
        SupplierBox.Clear()
        PhotoPathBox.Clear()
        ConfirmPasswordBox.Clear()
        PasswordBox.Clear()
        ExtraBox2.Clear()
        ExtraBox.Clear()
        PhotoBox.Image = Nothing
        intValue = -1
    End Sub

    ''' <summary>
    ''' Leaves editing without reloading the grid: it locks the panel, enables the grid and New,
    ''' disables Cancel as well as the other edit buttons, sets intValue to -1 and empties the boxes
    ''' and picture. Cancel, the grid's typed Delete and the photo Delete key call it.
    ''' </summary>
    Public Sub ClearInputs()
        DetailsGroup.Enabled = False
        ItemsGrid.Enabled = True
        NewButton.Enabled = True
        NewButton.Focus()
        EditButton.Enabled = False
        SaveButton.Enabled = False
        ConfirmButton.Enabled = False
        CancelButton.Enabled = False
        ExitButton.Enabled = True
        intValue = -1
        CodeBox.Clear()
        NameBox.Clear()
        UpperCodeBox.Clear()
        StreetBox.Clear()
        CityBox.Clear()
        NoteBox1.Clear()
        NoteBox2.Clear()
        NoteBox3.Clear()
        NoteBox4.Clear()
        NoteBox5.Clear()
        AddressBox.Clear()
        PhoneBox.Clear()
        TitleBox.Clear()
        SecondNameBox.Clear()
        EmailBox.Clear()
        AmountBox.Clear()
        PostalCodeBox.Clear()
        RegionBox.Clear()
        StatusBox.Clear()
        FirstNameBox.Clear()
        MiddleNameBox.Clear()
        ProviderBox.Clear()
        ServiceBox.Clear()
        ReferenceBox.Clear()
        SupplierBox.Clear()
        PhotoPathBox.Clear()
        ConfirmPasswordBox.Clear()
        PasswordBox.Clear()
        ExtraBox2.Clear()
        ExtraBox.Clear()
        PhotoBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Closes at once when no add or edit is open (intValue = -1); in add or edit mode it asks
    ''' first, and answering No keeps the form open.
    ''' </summary>
    Public Sub ExitForm()
        If intValue = -1 Then
            Me.Close()
        ElseIf MsgBox("Do you want to close without saving?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        ' StartInAddMode is cleared even when the user chooses to stay, so a later load opens in browse
        ' state rather than add mode.
        AppSettings.StartInAddMode = False
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the boxes and its ID into NoticeLabel, which later saves,
    ''' deletes and photo actions use. DevExpress gives group rows and the new-item row negative
    ''' handles, so the check on FocusedRowHandle &gt;= 0 limits the copy to data rows. CStr cannot
    ''' convert a DBNull cell and raises InvalidCastException, so each column read here needs a
    ''' value.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If ItemsGridView.FocusedRowHandle >= 0 Then
            NoticeLabel.Text = CStr(ItemsGridView.GetFocusedRowCellValue("ID"))
            ' Cells and boxes are matched by position in the save calls, not by name: agnt_FmerSts
            ' goes into AddressBox, which is saved as Code, and agnt_MFWing goes into CodeBox,
            ' which is saved as Fwing.
            CodeBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_MFWing"))
            NameBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_AWing"))
            AddressBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_FmerSts"))
            PhoneBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_FmerStr"))
            TitleBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_FmerBuy"))
            SecondNameBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_FmerHubr"))
            AmountBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_FmerSl"))
            StatusBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("Freezer"))
            PostalCodeBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_Point"))
            RegionBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_uid"))
            FirstNameBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_FmerFrz"))
            MiddleNameBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_District"))
            EmailBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_CdBrd"))
            CityBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_TINno"))
            NoteBox1.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_CateorlandingCo"))
            NoteBox2.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_class"))
            NoteBox3.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_Investmentofvessel"))
            NoteBox4.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_columnwith"))
            NoteBox5.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_officeadd3"))
            ProviderBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_AgenEMail"))
            ServiceBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_AgenmCode"))
            SupplierBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_AccDetails3"))
            ReferenceBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_Remarks2"))
            PhotoPathBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_PicFace"))
            ConfirmPasswordBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_AccDetails2"))
            PasswordBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_Remarks"))
            ExtraBox2.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_AccDetails"))
            ExtraBox.Text = CStr(ItemsGridView.GetFocusedRowCellValue("agnt_PicFace2"))
        End If
    End Sub

    ''' <summary>
    ''' Has an empty body; EnterAddMode calls it before moving focus to CodeBox.
    ''' </summary>
    Public Sub OnNothing()
    End Sub

    ''' <summary>
    ''' Reports whether another customer in the company in BranchNo already uses the Code typed in
    ''' AddressBox. It returns False at once when AppSettings.bwbg is "Yes". In add mode (intValue =
    ''' 1) every row of the company is searched. In other modes the row with the ID in NoticeLabel
    ''' is left out, so saving a record with its own Code unchanged does not count as a duplicate.
    ''' </summary>
    Public Function IsDuplicateCode() As Boolean
        If AppSettings.bwbg = "Yes" Then
            Return False
        End If
        If intValue = 1 Then
            strValue = CStr(slExecuteQuery.byob("SELECT Code FROM CustomerInfo WHERE CompanyID = " & CStr(AppSettings.BranchNo) & " AND Code = '" & Replace(Trim(AddressBox.Text), "'", "''") & "'"))
            ' Only an exact match with the trimmed input counts: AddressBox holds the Code that
            ' PersistRecordDetails saves.
            If Trim(AddressBox.Text) = strValue Then
                Return True
            End If
            Return False
        End If
        ' The edit-mode query adds "ID <> n": editing ID 57 whose Code is C01 finds no other row,
        ' so the result differs from "C01" and False is returned; if ID 60 also had C01, the query
        ' returns "C01" and the method returns True.
        strValue = CStr(slExecuteQuery.byob("SELECT Code FROM CustomerInfo WHERE CompanyID = " & CStr(AppSettings.BranchNo) & " AND ID <> " & CStr(Val(NoticeLabel.Text)) & " AND Code = '" & Replace(Trim(AddressBox.Text), "'", "''") & "'"))
        If Trim(AddressBox.Text) = strValue Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Both branches call ApplyBrowseState first, so the grid is loaded and the buttons are set
    ''' before EnterAddMode opens the panel.
    ''' </summary>
    Private Sub CustomerForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' If StartInAddMode is set before opening, the form goes straight to add mode once the grid has
        ' loaded.
        If AppSettings.StartInAddMode Then
            ApplyBrowseState()
            EnterAddMode()
        Else
            ApplyBrowseState()
        End If
        ' CharacterCasing.Upper makes the TextBox turn typed letters in TitleBox into capitals as
        ' they are entered, so "abc" is shown and saved as "ABC".
        TitleBox.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' CanAdd("CustomerForm") decides whether the user may start a new record; when it returns
    ''' False the mode stays unchanged.
    ''' </summary>
    Private Sub NewButton_Click(sender As System.Object, e As System.EventArgs) Handles NewButton.Click
        If Not AppSettings.CanAdd("CustomerForm") Then
            MsgBox("No permission for add", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    ''' <summary>
    ''' CanEdit("CustomerForm") decides whether the user may edit; the same check guards the
    ''' double-click path in ItemsGridView_DoubleClick.
    ''' </summary>
    Private Sub EditButton_Click(sender As System.Object, e As System.EventArgs) Handles EditButton.Click
        If Not AppSettings.CanEdit("CustomerForm") Then
            MsgBox("No permission for edit", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first that fails, moving focus to the box
    ''' at fault: CodeBox not blank, NameBox not blank, no duplicate Code, then ConfirmPasswordBox
    ''' equal to PasswordBox. Only when all pass does it save, then calls ResetAfterInsert in both
    ''' modes.
    ''' </summary>
    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveButton.Click
        If Trim(CodeBox.Text) = "" Then
            MsgBox("Please Enter Code Sales Representative", MsgBoxStyle.Information)
            CodeBox.Focus()
            Exit Sub
        End If
        If Trim(NameBox.Text) = "" Then
            MsgBox("Please Enter Buyer Name", MsgBoxStyle.Information)
            NameBox.Focus()
            Exit Sub
        End If
        If IsDuplicateCode() Then
            MsgBox("Duplicate record found", MsgBoxStyle.Critical)
            CodeBox.Focus()
            Exit Sub
        End If
        ' The two boxes are compared as typed, without Trim, so "A " and "A" count as different
        ' even though both would be saved as "A".
        If ConfirmPasswordBox.Text <> PasswordBox.Text Then
            MsgBox("Expiration date Not Valid ", MsgBoxStyle.Critical)
            ConfirmPasswordBox.Focus()
            Exit Sub
        End If

        ' SaveButton is enabled only by EnterAddMode and EnterEditMode, which set intValue to 1
        ' and 0, so 1 means a new record and any other value reaches SaveRecord as an edit.
        If intValue = 1 Then
            PersistRecordDetails()
        Else
            SaveRecord()
        End If
        ResetAfterInsert()
    End Sub

    ''' <summary>
    ''' ConfirmButton is the delete action: CanDelete("CustomerForm") must allow it and the user
    ''' must confirm, then the row with the ID in NoticeLabel is removed and the grid reloaded
    ''' through ResetAfterUpdate.
    ''' </summary>
    Private Sub ConfirmButton_Click(sender As System.Object, e As System.EventArgs) Handles ConfirmButton.Click
        If Not AppSettings.CanDelete("CustomerForm") Then
            MsgBox("No permission for delete", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Are you Sure to Delete?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            ResetAfterUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Cancel drops the unsaved box values through ClearInputs without reloading the grid.
    ''' </summary>
    Private Sub CancelButton_Click(sender As System.Object, e As System.EventArgs) Handles CancelButton.Click
        ClearInputs()
    End Sub

    ''' <summary>
    ''' Exit goes through ExitForm, which asks before closing when an add or edit is open.
    ''' </summary>
    Private Sub ExitButton_Click(sender As System.Object, e As System.EventArgs) Handles ExitButton.Click
        ExitForm()
    End Sub

    ''' <summary>
    ''' A click on a selected row loads it into the boxes and enables Edit and Confirm while
    ''' disabling Save and New. DetailsGroup is not enabled here, so the values are shown but cannot
    ''' be changed until EnterEditMode runs.
    ''' </summary>
    Private Sub ItemsGridView_Click(sender As Object, e As System.EventArgs) Handles ItemsGridView.Click
        If Me.ItemsGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            ConfirmButton.Enabled = True
            SaveButton.Enabled = False
            NewButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Double-click loads the row, then checks permissions and opens edit mode. The row is copied
    ''' into the boxes before the checks, so on a refusal the boxes still show it. The view check
    ''' applies only when CurrentRole.SelectedIndex is not 0; because And is used rather than
    ''' AndAlso, HasAccess is still called when the index is 0.
    ''' </summary>
    Private Sub ItemsGridView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ItemsGridView.DoubleClick
        If Me.ItemsGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("CustomerForm") Then
                MsgBox("No permission for view", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("CustomerForm") Then
                MsgBox("No permission for edit", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the click handling on key release, so moving through the rows with the arrow keys
    ''' keeps the boxes in step with the focused row.
    ''' </summary>
    Private Sub ItemsGridView_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ItemsGridView.KeyUp
        If Me.ItemsGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            ConfirmButton.Enabled = True
            SaveButton.Enabled = False
            NewButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to NameBox only when CodeBox has text; on a blank code the focus stays so the
    ''' required field is filled first.
    ''' </summary>
    Private Sub CodeBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CodeBox.KeyPress
        If e.KeyChar = ControlChars.Cr AndAlso Trim(CodeBox.Text) <> "" Then
            NameBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same rule for NameBox: Enter moves to AddressBox only when the name is not blank.
    ''' </summary>
    Private Sub NameBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NameBox.KeyPress
        If e.KeyChar = ControlChars.Cr AndAlso Trim(NameBox.Text) <> "" Then
            AddressBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' For the listed boxes Enter works like Tab: SendKeys sends a Tab key, so focus moves in the
    ''' form's tab order and changing that order changes where Enter goes.
    ''' </summary>
    Private Sub EnterToTab_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles EmailBox.KeyPress, FirstNameBox.KeyPress, SecondNameBox.KeyPress, StatusBox.KeyPress, TitleBox.KeyPress, PhoneBox.KeyPress, AddressBox.KeyPress, MiddleNameBox.KeyPress, RegionBox.KeyPress, PostalCodeBox.KeyPress, ExtraBox.KeyPress, ExtraBox2.KeyPress, PasswordBox.KeyPress, ConfirmPasswordBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' AmountBox is also handled by Lookup_KeyDown and Lookup_DoubleClick, so F1, F2 and
    ''' double-click work on it as on StatusBox and TitleBox.
    ''' </summary>
    Private Sub AmountBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AmountBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{TAB}")
        End If
        ' AmountBox is read-only, so a typed ASCII letter or digit (65-90, 97-122, 48-57) is not
        ' entered. It is handed through LookupStartText to the lookup as its starting search text, while
        ' Enter still moves focus.
        If (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            AppSettings.LookupStartText = CStr(e.KeyChar)
            ' The text passed on is built from the box Tag; a Tag of "Location" gives "Search For
            ' Location ". ShowDialog is modal, so this handler waits until the lookup closes.
            AppSettings.bvyi = CStr("Search For " & sender.Tag & " ")
            My.Forms.LookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid through LoadGridData; its signature matches a standard event handler, so it
    ''' can be attached to any event that takes (sender, e).
    ''' </summary>
    Private Sub RefreshGrid(sender As Object, e As System.EventArgs)
        LoadGridData()
    End Sub

    ''' <summary>
    ''' F1 opens the lookup for StatusBox, AmountBox or TitleBox, using the box Tag in the search
    ''' caption. F2 stores the box text as a new lookup value with the Tag as its category.
    ''' </summary>
    Private Sub Lookup_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles StatusBox.KeyDown, AmountBox.KeyDown, TitleBox.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.bvyi = CStr("Search For " & sender.Tag & " ")
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                ' A blank Tag gives no category to store under, so F2 stops with a message naming
                ' the control.
                If Trim(CStr(sender.Tag)) = "" Then
                    MsgBox("Invalid Object Tag : " & sender.Name, MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' F2 adds the typed text as a new lookup value, with the box's Tag as its
                ' category, unless LookupEntryExists reports that the value already exists.
                If Not AppSettings.LookupEntryExists(CStr(sender.Text), Trim(CStr(sender.Tag))) Then
                    WriteAuditLog(CStr(sender.Text), Trim(CStr(sender.Tag)))
                    MsgBox(sender.Tag & " Saved Data", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' Reached only when LookupEntryExists returns True for the text and category, so
                ' nothing is written.
                MsgBox(sender.Text & " Duplicate Code", MsgBoxStyle.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Double-click opens the same lookup as F1 on these three boxes.
    ''' </summary>
    Private Sub Lookup_DoubleClick(sender As Object, e As System.EventArgs) Handles StatusBox.DoubleClick, AmountBox.DoubleClick, TitleBox.DoubleClick
        AppSettings.bvyi = CStr("Search For " & sender.Tag & " ")
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' BrowseImage returns a path, and setting ImageLocation makes the PictureBox load the image
    ''' from that path, so the path box and the picture stay matched.
    ''' </summary>
    Private Sub PhotoPathBox_DoubleClick(sender As Object, e As System.EventArgs) Handles PhotoPathBox.DoubleClick
        PhotoPathBox.Text = AppSettings.BrowseImage(Me)
        PhotoBox.ImageLocation = PhotoPathBox.Text
    End Sub

    Private Sub PhotoPathBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PhotoPathBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the picture and path, removes the stored Face photo for the ID in NoticeLabel
    ''' and then runs ClearInputs, which ends any open add or edit and empties the other boxes too.
    ''' F1 picks a new file the same way as double-click.
    ''' </summary>
    Private Sub PhotoPathBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles PhotoPathBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If MsgBox("Are you Sure to Delete?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    PhotoBox.Image = Nothing
                    PhotoPathBox.Clear()
                    strQuery = "DELETE FROM CustomerPhoto WHERE CustomerID = " & CStr(Val(NoticeLabel.Text)) & " AND PhotoType = 'Face'"
                    slExecuteQuery.ExecuteNonQuery(strQuery)
                    ClearInputs()
                End If
            Case Keys.F1
                PhotoPathBox.Text = AppSettings.BrowseImage(Me)
                PhotoBox.ImageLocation = PhotoPathBox.Text
        End Select
    End Sub

    ''' <summary>
    ''' Stores the photo for the given ID through spCustomerPhotoSave, with "Customer" as the owner.
    ''' With no image in PhotoBox, Photo is sent as DBNull; otherwise the file named in PhotoPathBox
    ''' is read and sent as JPEG bytes. Photo2 and Photo3 are sent as DBNull in both cases.
    ''' </summary>
    Public Sub SavePhoto(ByVal recordId As Integer)
        slExecuteQuery.SetCommand("spCustomerPhotoSave", CommandKind.StoredProcedure)
        slExecuteQuery.AddParameter("PhotoOwner", SqlDataType.varchar, "Customer", ParamDirection.Input, True)
        slExecuteQuery.AddParameter("ID", SqlDataType.int, recordId, ParamDirection.Input, True)
        ' The null check looks at the picture shown, but the bytes below come from the file path,
        ' so the path must still name a readable image when a picture is shown.
        If IsNothing(PhotoBox.Image) Then
            slExecuteQuery.AddParameter("Photo", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
        Else
            Dim photoStream As New MemoryStream
            ' The image is read again from disk instead of taken from PhotoBox.Image, then encoded
            ' as JPEG into memory whatever the original file format was.
            Dim photo As New Bitmap(Trim(PhotoPathBox.Text))
            photo.Save(photoStream, ImageFormat.Jpeg)
            ' ToArray copies the stream's bytes into a new array before the stream is closed.
            Dim photoBytes As Byte() = photoStream.ToArray()
            photoStream.Close()
            slExecuteQuery.AddParameter("Photo", SqlDataType.img, photoBytes, ParamDirection.Input, True)
        End If
        slExecuteQuery.AddParameter("Photo2", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
        slExecuteQuery.AddParameter("Photo3", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
        slExecuteQuery.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Replaces the customer's face photo: any Face row for the ID is deleted, SavePhoto stores the
    ''' new image and CustomerInfo.PhotoPath is set to the path text with its quotes doubled. A
    ''' blank path skips all three steps and shows a message. CInt(Val(...)) turns a label of "57"
    ''' into 57.
    ''' </summary>
    Private Sub PhotoUploadButton_Click(sender As System.Object, e As System.EventArgs) Handles PhotoUploadButton.Click
        If Trim(PhotoPathBox.Text).Length > 0 Then
            strQuery = "DELETE FROM CustomerPhoto WHERE CustomerID = " & CStr(Val(NoticeLabel.Text)) & " AND PhotoType = 'Face'"
            slExecuteQuery.ExecuteNonQuery(strQuery)
            SavePhoto(CInt(Val(NoticeLabel.Text)))
            slExecuteQuery.ExecuteNonQuery("UPDATE CustomerInfo SET PhotoPath = '" & Replace(PhotoPathBox.Text, "'", "''") & "' WHERE ID = " & NoticeLabel.Text)
            MsgBox("Photo saved", MsgBoxStyle.Information)
            Exit Sub
        End If
        MsgBox("Please select a photo", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Delete in the grid asks the user to type DELETE; UCase makes "delete" or "Delete" match as
    ''' well. It deletes nothing in the database: it clears the boxes and opens add mode. F8 shows
    ''' the New and Confirm buttons and F10 hides them, until ApplyBrowseState sets their visibility
    ''' again.
    ''' </summary>
    Private Sub ItemsGridView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ItemsGridView.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If UCase(InputBox("PRESS (DELETE) TO CONFIRM", "EMPLOYEE", "")) = "DELETE" Then
                    ClearInputs()
                    EnterAddMode()
                End If
            Case Keys.F8
                NewButton.Visible = True
                ConfirmButton.Visible = True
            Case Keys.F10
                NewButton.Visible = False
                ConfirmButton.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Writes the grid view to an Excel file through DevExpress ExportToXls; cancelling the dialog
    ''' writes nothing.
    ''' </summary>
    Private Sub ExportMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportMenuItem.Click
        Dim saveDialog As New SaveFileDialog
        If saveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' ".xls" is appended unless the chosen name ends with it, so picking "list" writes
            ' list.xls.
            Me.ItemsGridView.ExportToXls(If(saveDialog.FileName.EndsWith(".xls", StringComparison.OrdinalIgnoreCase), saveDialog.FileName, saveDialog.FileName & ".xls"))
        End If
    End Sub

    ''' <summary>
    ''' Hands the view, the title "Customer List" and this form to AppSettings.ShowGridMenu; it is
    ''' the same title LoadGridData uses for the saved layout.
    ''' </summary>
    Private Sub PrintMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintMenuItem.Click
        AppSettings.ShowGridMenu(ItemsGridView, "Customer List", Me)
    End Sub
End Class
