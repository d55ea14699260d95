' Records outgoing stock and driver entries against one delivery header. The header is picked in
' the delivery list grid. On load the form fills its lookups and location list, and in EDIT mode
' it copies the focused header and its detail rows into the controls. Submitting checks the
' location and quantity and can compare the quantity against the header's stored Remaining.
' SaveTransaction then writes a stock card row through SaveDetailRecord, a stock header and a link
' row. It runs the recalculation functions, lowers the header's Remaining and rewrites the invoice
' notes. MaxCaption's text carries the header ID that both save paths read back with Val.
Imports DevExpress.XtraEditors

Public Class EntryForm6
    Dim myDs As New DataSet
    ''' <summary>
    ''' One data-access object serves every query here, and each method overwrites sqlQuery before
    ''' using it, so the field only ever holds the most recent statement.
    ''' </summary>
    Dim sqlFunction As New DataAccess3
    Dim sqlQuery As String
    ''' <summary>
    ''' ConfirmClose closes without asking only while this is -1, and ClearFields puts it back to
    ''' -1.
    ''' </summary>
    Dim rowIndex As Integer = -1
    ''' <summary>
    ''' Records whether a decimal point has been let through in the numeric box being typed. All
    ''' numeric boxes share it, and NumericKeyPress resets it whenever the current box's text holds
    ''' no dot.
    ''' </summary>
    Dim dotCounted As Boolean = False
    Dim SearchCounted As DataSet = New DataSet
    ''' <summary>
    ''' Location rows bound to SecondaryComboBox in table order, so SaveTransaction reads a row's
    ''' TypeID by the combo's SelectedIndex.
    ''' </summary>
    Dim Warehouse As DataSet = New DataSet
    ''' <summary>
    ''' ID of the period named "Current", set in LoadAllData; SaveTransaction compares each detail
    ''' row's PeriodID with it to pick the note format.
    ''' </summary>
    Dim count As Integer
    Dim dspdm As String
    Dim HeaderID As DataSet = New DataSet
    Dim CustProsesCek As DataSet = New DataSet
    Dim dsDelivery As DataSet = New DataSet
    Dim dsdetdelivery As DataSet = New DataSet
    Dim dsAktNilai As DataSet = New DataSet
    Dim TypeID As Object
    Dim Status As Object
    Dim tAwld As DataTable
    Dim VtBr As String
    Dim IsKeyDown As Boolean = False
    Dim StoreCode As DataSet = New DataSet
    Dim TglCariHdr As String = ""
    Dim TglCari As String = ""
    Dim CondX As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Both queries read the ID of the row focused in DeliveryListForm's grid at call time, so that
    ''' row must still be focused. If no header has that ID, Rows(0) throws before any control is
    ''' filled.
    ''' </summary>
    Public Sub ShowRecord()
        BindAutoComplete("SELECT DISTINCT DriverName FROM DeliveryEntry", PartnerTextBox)
        BindAutoComplete("SELECT DISTINCT ReffNo FROM DeliveryEntry", RefTextBox)
        DetailsGroup.Enabled = False
        SecondaryPanel.Enabled = True
        EntryPanel.Enabled = True
        ItemComboBox.SelectedIndex = 0
        Dim dsnol As DataSet = New DataSet
        sqlQuery = "SELECT * FROM DeliveryHeader WHERE ID = " & My.Forms.DeliveryListForm.ListGridView.GetFocusedRowCellValue("ID")
        sqlFunction.FillDataSet(sqlQuery, dsnol)
        ' MaxCaption receives the header ID, which SubmitButton and AddButton later turn back into
        ' a number with Val.
        MaxCaption.Text = dsnol.Tables(0).Rows(0)("ID")
        CodeTextBox.Text = dsnol.Tables(0).Rows(0)("VoucherNo")
        GroupCodeTextBox.Text = dsnol.Tables(0).Rows(0)("GroupCode")
        StartDatePicker.Value = dsnol.Tables(0).Rows(0)("DeliveryTime")
        TransporterLookUp.EditValue = dsnol.Tables(0).Rows(0)("TransporterID")
        RegionLookUp.EditValue = dsnol.Tables(0).Rows(0)("RegionID")
        CustomerLookUp.EditValue = dsnol.Tables(0).Rows(0)("CustomerID")
        CategoryLookUp.Text = dsnol.Tables(0).Rows(0)("Category")
        ProductLookUp.Text = dsnol.Tables(0).Rows(0)("Product")
        GoodsLookUp.EditValue = dsnol.Tables(0).Rows(0)("GoodsID")
        StatusComboBox.Text = dsnol.Tables(0).Rows(0)("Status")
        TypeComboBox.Text = dsnol.Tables(0).Rows(0)("ShipType")
        CostTextBox.Text = dsnol.Tables(0).Rows(0)("Cost")
        SubtotalTextBox.Text = dsnol.Tables(0).Rows(0)("Subtotal")
        TaxTextBox.Text = dsnol.Tables(0).Rows(0)("Tax")
        RemainingTextBox.Text = dsnol.Tables(0).Rows(0)("Remaining")
        BalanceTextBox.Text = dsnol.Tables(0).Rows(0)("Balance")
        ToTextBox.Text = dsnol.Tables(0).Rows(0)("ToValue")
        FromTextBox.Text = dsnol.Tables(0).Rows(0)("FromValue")
        WeightTextBox.Text = dsnol.Tables(0).Rows(0)("Weight")
        NetTextBox.Text = dsnol.Tables(0).Rows(0)("Net")
        DiscountTextBox.Text = dsnol.Tables(0).Rows(0)("Discount")

        Dim ds As DataSet = New DataSet
        sqlQuery = "SELECT * FROM DeliveryDetail WHERE HeaderID = " & My.Forms.DeliveryListForm.ListGridView.GetFocusedRowCellValue("ID")
        sqlFunction.FillDataSet(sqlQuery, ds)
        ' The detail rows are bound first so the HeaderID and Affst columns exist to be hidden
        ' before the shared grid formatting runs.
        MainGrid.DataSource = ds.Tables(0).DefaultView
        MainGridView.Columns("HeaderID").Visible = False
        MainGridView.Columns("Affst").Visible = False
        AppSettings.FormatGrid(MainGridView, "Detail")
        EntryDatePicker.Focus()
    End Sub

    Public Sub LoadSecondaryChoices()
        ' Clearing first keeps repeated calls from appending a second copy of the locations to the
        ' table.
        Warehouse.Clear()
        ' A location is listed only if it is valid across the whole period. For example, with a
        ' period of the 1st to the 31st, a location valid from the 5th fails ValidFrom <= start
        ' and is left out.
        sqlQuery = "SELECT ID, Name, TypeID FROM Location WHERE Company = '" & AppSettings.CompanyCode & "' AND ValidFrom <= '" & AppSettings.PeriodStartText & "' AND ValidTo >= '" & AppSettings.PeriodEndText & "' ORDER BY Name"
        sqlFunction.FillDataSet(sqlQuery, Warehouse)
        SecondaryComboBox.DataSource = Warehouse.Tables(0).DefaultView
        SecondaryComboBox.DisplayMember = "Name"
        SecondaryComboBox.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' The query must return ID, Name, Address and Phone, because PopulateColumns builds the popup
    ''' columns from the data and three of them are then hidden by name. ValueMember is ID, so
    ''' EditValue holds the record ID.
    ''' </summary>
    Public Sub ConfigureLookUp(ByVal dsCombo As LookUpEdit, ByVal query As String, ByVal byValue As String)
        Dim ds As DataSet = New DataSet
        sqlQuery = query
        sqlFunction.FillDataSet(sqlQuery, ds)
        dsCombo.Properties.DataSource = ds.Tables(0)
        dsCombo.Properties.DisplayMember = "Name"
        dsCombo.Properties.ValueMember = "ID"
        dsCombo.Properties.PopulateColumns()
        dsCombo.Properties.Columns("ID").Visible = False
        dsCombo.Properties.Columns("Name").Caption = byValue
        dsCombo.Properties.PopupWidth = 1000
        dsCombo.Properties.Columns("Address").Visible = False
        dsCombo.Properties.Columns("Phone").Visible = False
    End Sub

    ''' <summary>
    ''' Like ConfigureLookUp, but the query must return ID, Name and Unit, and Unit is hidden in the
    ''' popup.
    ''' </summary>
    Public Sub ConfigureItemLookUp(ByVal dsCombo As LookUpEdit, ByVal query As String, ByVal byValue As String)
        Dim ds As DataSet = New DataSet
        sqlQuery = query
        sqlFunction.FillDataSet(sqlQuery, ds)
        dsCombo.Properties.DataSource = ds.Tables(0)
        dsCombo.Properties.DisplayMember = "Name"
        dsCombo.Properties.ValueMember = "ID"
        dsCombo.Properties.PopulateColumns()
        dsCombo.Properties.Columns("ID").Visible = False
        dsCombo.Properties.Columns("Name").Caption = byValue
        dsCombo.Properties.PopupWidth = 500
        dsCombo.Properties.Columns("ID").Visible = False
        dsCombo.Properties.Columns("Unit").Visible = False
    End Sub

    ''' <summary>
    ''' Value and display are both Name, so EditValue is the text itself. This is why ShowRecord
    ''' sets these controls through Text and ClearFields resets them to "".
    ''' </summary>
    Public Sub ConfigureSimpleLookUp(ByVal dsCombo As LookUpEdit, ByVal query As String, ByVal byValue As String)
        Dim ds As DataSet = New DataSet
        sqlQuery = query
        sqlFunction.FillDataSet(sqlQuery, ds)
        dsCombo.Properties.DataSource = ds.Tables(0)
        dsCombo.Properties.DisplayMember = "Name"
        dsCombo.Properties.ValueMember = "Name"
        dsCombo.Properties.PopulateColumns()
        dsCombo.Properties.Columns("Name").Caption = byValue
        dsCombo.Properties.PopupWidth = 500
    End Sub

    Public Sub ConfigureItemSearch()
        Dim ds As DataSet = New DataSet
        sqlQuery = "SELECT ID, Name FROM Item ORDER BY Name"
        sqlFunction.FillDataSet(sqlQuery, ds)
        ItemSearchEdit.DataSource = ds.Tables(0)
        ItemSearchEdit.ValueMember = "ID"
        ItemSearchEdit.DisplayMember = "Name"
        ItemSearchEdit.PopulateViewColumns()
        ItemSearchEdit.View.Columns("ID").Width = 300
    End Sub

    ''' <summary>
    ''' ClearFields runs before the lookups are rebuilt. SecondaryPanel is disabled here and only
    ''' ShowRecord turns it back on, so outside EDIT mode the location panel stays disabled.
    ''' </summary>
    Public Sub LoadAllData()
        ClearFields()
        LoadSecondaryChoices()
        ConfigureItemSearch()
        ' Stored in count for the note format choice in SaveTransaction.
        count = GetPeriodId("Current")
        ExitButton.Enabled = True
        SecondaryPanel.Enabled = False
        ConfigureLookUp(CustomerLookUp, "SELECT ID, Name, Address, Phone FROM Customer WHERE BranchID = " & AppSettings.BranchId & " ORDER BY Name", "Customer")
        ConfigureLookUp(TransporterLookUp, "SELECT ID, Name, Address, Phone FROM Transporter WHERE BranchID = " & AppSettings.BranchId & " ORDER BY Name", "Transporter")
        ConfigureLookUp(RegionLookUp, "SELECT ID, Name, Address, Phone FROM Region WHERE BranchID = " & AppSettings.BranchId & " ORDER BY Name", "Region")
        ConfigureItemLookUp(GoodsLookUp, "SELECT ID, Name, Unit FROM Goods ORDER BY Name", "Goods")
        ConfigureSimpleLookUp(CategoryLookUp, "SELECT Name FROM Category ORDER BY Name", "Category")
        ConfigureSimpleLookUp(ProductLookUp, "SELECT Name FROM Product ORDER BY Name", "Product")
    End Sub

    ''' <summary>
    ''' Only the first column of each result row is added, so the query should select a single
    ''' column; the box's suggestion list is replaced, not merged.
    ''' </summary>
    Public Sub BindAutoComplete(ByVal query As String, ByVal textbox As System.Windows.Forms.TextBox)
        Dim mylist As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        Dim ds As DataSet = New DataSet

        sqlQuery = query
        sqlFunction.FillDataSet(sqlQuery, ds)

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            mylist.Add(ds.Tables(0).Rows(i)(0))
        Next

        textbox.AutoCompleteSource = AutoCompleteSource.CustomSource
        textbox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        textbox.AutoCompleteCustomSource = mylist
    End Sub

    ''' <summary>
    ''' ID-valued lookups go back to 0 and name-valued ones to "", matching what each lookup uses as
    ''' its value member.
    ''' </summary>
    Public Sub ClearFields()
        DetailsGroup.Enabled = False
        ExitButton.Enabled = True
        ' With "ID" in the caption, Val(MaxCaption.Text) gives 0 in AddButton and SubmitButton
        ' until ShowRecord loads a header.
        MaxCaption.Text = "ID"
        CodeTextBox.Clear()
        TransporterLookUp.EditValue = 0
        RegionLookUp.EditValue = 0
        CustomerLookUp.EditValue = 0
        CostTextBox.Clear()
        CategoryLookUp.EditValue = ""
        ProductLookUp.EditValue = ""
        GoodsLookUp.EditValue = ""
        SubtotalTextBox.Clear()
        RemainingTextBox.Clear()
        TaxTextBox.Clear()
        FromTextBox.Clear()
        WeightTextBox.Clear()
        DiscountTextBox.Clear()
        NetTextBox.Clear()
        ToTextBox.Clear()
        BalanceTextBox.Clear()
        ItemComboBox.SelectedIndex = 0
        RefTextBox.Clear()
        PartnerTextBox.Clear()
        QuantityTextBox.Clear()
        NotesTextBox.Clear()
        MainGrid.DataSource = Nothing

        rowIndex = -1
    End Sub

    Public Sub ConfirmClose()
        If rowIndex = -1 Then
            Me.Close()
        Else
            If MsgBox("Data has not been saved. Close anyway?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub EntryForm6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The picker range is limited to the working period before the data loads.
        StartDatePicker.MinDate = AppSettings.PeriodStart
        StartDatePicker.MaxDate = AppSettings.PeriodEnd
        LoadAllData()
        If AppSettings.FormMode = "EDIT" Then
            ShowRecord()
        End If
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        ConfirmClose()
    End Sub

    ''' <summary>
    ''' Enter in these controls moves focus on as Tab would.
    ''' </summary>
    Private Sub EnterKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ProductLookUp.KeyPress, CategoryLookUp.KeyPress, CustomerLookUp.KeyPress, TransporterLookUp.KeyPress, RegionLookUp.KeyPress, TypeComboBox.KeyPress, StatusComboBox.KeyPress, StartDatePicker.KeyPress, NotesTextBox.KeyPress, ItemComboBox.KeyPress, EntryDatePicker.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub CodeTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodeTextBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Filters typing in the amount boxes. Enter on an empty box first writes "0", then moves
    ''' focus. Backspace always passes. The first dot passes and sets dotCounted. Any other key
    ''' reaches IsNumericKey, and setting KeyChar to Nothing stops the character from being entered.
    ''' </summary>
    Private Sub NumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QuantityTextBox.KeyPress, DiscountTextBox.KeyPress, NetTextBox.KeyPress, WeightTextBox.KeyPress, FromTextBox.KeyPress, ToTextBox.KeyPress, CostTextBox.KeyPress, SubtotalTextBox.KeyPress, TaxTextBox.KeyPress, RemainingTextBox.KeyPress, BalanceTextBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If Trim(sender.Text) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = ControlChars.Back Then
            Exit Sub
        End If

        ' Once the dot is deleted from the text, the next dot typed is accepted again.
        If Not sender.Text.Contains(".") Then
            dotCounted = False
        End If

        If e.KeyChar = "."c And Not dotCounted Then
            dotCounted = True
            Exit Sub
        End If

        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Nothing
        End If

        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Subtotal is the sum of seven boxes, and Remaining is Subtotal minus Tax. For example, Cost
    ''' 100, Discount 20, the rest empty and Tax 10 give a Subtotal of 120 and a Remaining of 110.
    ''' </summary>
    Public Sub RecalculateTotals()
        SubtotalTextBox.Text = Format(Val(CostTextBox.Text) + Val(ToTextBox.Text) + Val(BalanceTextBox.Text) + Val(FromTextBox.Text) + Val(WeightTextBox.Text) + Val(NetTextBox.Text) + Val(DiscountTextBox.Text), AppSettings.NumberFormat)
        RemainingTextBox.Text = CStr(Val(SubtotalTextBox.Text) - Val(TaxTextBox.Text))
    End Sub

    Public Function GetPeriodId(ByVal periodName As String) As Integer
        ' Doubling single quotes keeps a name like O'Neil inside the SQL string literal.
        sqlQuery = "SELECT ID FROM Period WHERE Name = '" & periodName.Replace("'", "''") & "'"
        Return CInt(sqlFunction.ExecuteScalar(sqlQuery))
    End Function

    ''' <summary>
    ''' The checks run in order, and any failure stops the save with a message and puts focus on the
    ''' field at fault.
    ''' </summary>
    Private Sub SubmitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitButton.Click
        If SecondaryComboBox.SelectedIndex = -1 Then
            MsgBox("Please select a location.", MsgBoxStyle.Information)
            SecondaryComboBox.Focus()
            Exit Sub
        End If
        If Val(QuantityTextBox.Text) = 0 Then
            MsgBox("Please enter a quantity.", MsgBoxStyle.Information)
            QuantityTextBox.Focus()
            Exit Sub
        End If
        If SecondaryComboBox.SelectedIndex = -1 And Val(QuantityTextBox.Text) > 0 Then
            MsgBox("Please select a location.", MsgBoxStyle.Information)
            SecondaryComboBox.Focus()
            Exit Sub
        End If

        ' Remaining is read again from the database into the box, so the stock check compares
        ' against the stored value rather than whatever the box showed. For example, with
        ' Remaining 50 and StockCheck "Y", a quantity of 60 is refused.
        sqlQuery = "SELECT Remaining FROM DeliveryHeader WHERE ID = " & Val(MaxCaption.Text)
        RemainingTextBox.Text = sqlFunction.ExecuteScalar(sqlQuery)
        If AppSettings.StockCheck = "Y" AndAlso Val(QuantityTextBox.Text) > Val(RemainingTextBox.Text) Then
            MsgBox("Quantity exceeds the remaining amount.", MsgBoxStyle.Information)
            QuantityTextBox.Focus()
            Exit Sub
        End If

        Dim dateRange As String = ""
        ' The clause limits the StockCard lookup in SaveTransaction to entries dated inside the
        ' working period.
        dateRange = " AND EntryDate BETWEEN '" & Format(AppSettings.PeriodStart, AppSettings.ShortDateFormat) & "' AND '" & Format(AppSettings.PeriodEnd, AppSettings.ShortDateFormat) & "'"
        Dim stockPeriodId As Integer = GetPeriodId("Stock")
        ' A stock period ID of 0 is treated as missing, and nothing is saved.
        If stockPeriodId = 0 Then
            MsgBox("No active stock period found.", MsgBoxStyle.Information)
            Exit Sub
        End If

        SaveTransaction(CInt(Val(MaxCaption.Text)), stockPeriodId, CodeTextBox.Text, dateRange, Format(SecondDatePicker.Value, AppSettings.DateFormat))
        MsgBox("Data saved.", MsgBoxStyle.Information)
        ' Only quantity and notes are cleared, so further lines for the same header and location
        ' can be entered straight away.
        QuantityTextBox.Clear()
        NotesTextBox.Clear()
    End Sub

    ''' <summary>
    ''' Writes one outgoing movement, with each step using IDs produced by the one before. A stock
    ''' card row goes in through SaveDetailRecord, then a StockHeader row and a link row. Next come
    ''' the recalculation calls and the header's QtyOut and Remaining update, then the invoice notes
    ''' rebuilt from the detail rows.
    ''' </summary>
    Public Sub SaveTransaction(ByVal transactionId As Integer, ByVal periodId As Integer, ByVal code As String, ByVal dateRange As String, ByVal entryDate As String)
        Dim kind As Object = Warehouse.Tables(0).Rows(SecondaryComboBox.SelectedIndex)("TypeID")
        Dim sourceId As Integer = 0
        Dim customerId As Integer = 0
        Dim locationId As Integer = 0
        ' Location types 4 and 12 take the location's WarehouseID as the source, and type 13 takes
        ' its StoreID. Any other type leaves source, customer and location at 0, and the save
        ' continues with those zeros.
        If kind = 4 OrElse kind = 12 Then
            sqlQuery = "SELECT WarehouseID FROM Location WHERE ID = " & SecondaryComboBox.SelectedValue
            sourceId = CInt(sqlFunction.ExecuteScalar(sqlQuery))
            customerId = CInt(CustomerLookUp.EditValue)
            locationId = CInt(SecondaryComboBox.SelectedValue)
        ElseIf kind = 13 Then
            sqlQuery = "SELECT StoreID FROM Location WHERE ID = " & SecondaryComboBox.SelectedValue
            sourceId = CInt(sqlFunction.ExecuteScalar(sqlQuery))
            customerId = CInt(CustomerLookUp.EditValue)
            locationId = CInt(SecondaryComboBox.SelectedValue)
        End If

        Dim detailId As Integer = 0
        ' The highest StockCard ID for this source, branch and period, or 0 if there is none. It
        ' is read before SaveDetailRecord inserts, so it is the previous maximum. It goes to the
        ' stock card as DetailID and RefNo, and to StockHeader.
        sqlQuery = "SELECT ISNULL(MAX(ID), 0) FROM StockCard WHERE SourceID = " & sourceId & "" & dateRange & " AND BranchID = " & AppSettings.BranchId
        detailId = CInt(sqlFunction.ExecuteScalar(sqlQuery))
        SaveDetailRecord(sourceId, locationId, customerId, detailId, transactionId, entryDate)

        ' SCOPE_IDENTITY in the same batch returns the identity of the StockHeader row just
        ' inserted, which becomes @HeaderID of the link.
        sqlQuery = "INSERT INTO StockHeader (SourceID, DetailID, BranchID, ComputerName, UserName) VALUES (" & sourceId & ", " & detailId & ", " & AppSettings.BranchId & ", '" & My.Computer.Name.Replace("'", "''") & "', '" & AppSettings.UserName.Replace("'", "''") & "'); SELECT SCOPE_IDENTITY()"
        Dim linkHeaderId As Integer = CInt(sqlFunction.ExecuteScalar(sqlQuery))

        ' The link ties the delivery, the new stock header and the source together as an OUT
        ' movement with status 1.
        sqlFunction.SetCommand("spInsertStockLink", CommandKind.StoredProcedure)
        sqlFunction.AddParameter("@TransactionID", SqlDataType.int, transactionId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@HeaderID", SqlDataType.int, linkHeaderId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@SourceID", SqlDataType.int, sourceId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Status", SqlDataType.int, "1", ParamDirection.Input, True)
        sqlFunction.AddParameter("@Qty", SqlDataType.float, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        sqlFunction.AddParameter("@Kind", SqlDataType.varchar, "OUT", ParamDirection.Input, True)
        sqlFunction.AddParameter("@Remark", SqlDataType.varchar, "", ParamDirection.Input, True)
        sqlFunction.ExecuteCommand()

        Dim checkValue As Double
        ' The three functions run in this order for the delivery. Each result replaces the
        ' previous one in checkValue.
        sqlQuery = "SELECT dbo.fnRecalcLoad(" & transactionId & ")"
        checkValue = CDbl(sqlFunction.ExecuteScalar(sqlQuery))
        sqlQuery = "SELECT dbo.fnRecalcShipping(" & transactionId & ")"
        checkValue = CDbl(sqlFunction.ExecuteScalar(sqlQuery))
        sqlQuery = "SELECT dbo.fnRecalcRemaining(" & transactionId & ")"
        checkValue = CDbl(sqlFunction.ExecuteScalar(sqlQuery))

        ' QtyOut rises and Remaining falls by the same quantity. For example, Remaining 50 and
        ' quantity 20 leave 30, which the next submit reads back.
        sqlQuery = "UPDATE DeliveryHeader SET QtyOut = QtyOut + " & Val(QuantityTextBox.Text) & ", Remaining = Remaining - " & Val(QuantityTextBox.Text) & " WHERE ID = " & transactionId
        sqlFunction.ExecuteNonQuery(sqlQuery)

        ' The latest invoice for this customer, stock period and delivery, or 0 if there is none.
        ' With 0, the notes update at the end targets ID 0.
        sqlQuery = "SELECT ISNULL(MAX(ID), 0) FROM Invoice WHERE CustomerID = " & Val(CustomerLookUp.EditValue) & " AND PeriodID = " & periodId & " AND DeliveryID = " & transactionId
        Dim invoiceId As Integer = CInt(sqlFunction.ExecuteScalar(sqlQuery))

        Dim ds As DataSet = New DataSet
        sqlQuery = "SELECT * FROM DeliveryDetail WHERE HeaderID = " & transactionId & " ORDER BY ID"
        sqlFunction.FillDataSet(sqlQuery, ds)
        Dim noteList As String = ""
        ' The note lists every detail row in ID order, joined by ", ". Rows in the current period
        ' show ItemCode (Qty), rows with Returned = 0 show ItemName (Qty), and the rest show
        ' ItemName (Qty Unit). For example, "X1" qty 5 in the current period and "Pipe" qty 2 pcs
        ' with Returned 1 give "X1 (5), Pipe (2 pcs)".
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            If ds.Tables(0).Rows(i)("PeriodID") = count Then
                If i = 0 Then
                    noteList = ds.Tables(0).Rows(i)("ItemCode") & " (" & ds.Tables(0).Rows(i)("Qty") & ")"
                Else
                    noteList = noteList & ", " & ds.Tables(0).Rows(i)("ItemCode") & " (" & ds.Tables(0).Rows(i)("Qty") & ")"
                End If
            ElseIf ds.Tables(0).Rows(i)("Returned") = 0 Then
                If i = 0 Then
                    noteList = ds.Tables(0).Rows(i)("ItemName") & " (" & ds.Tables(0).Rows(i)("Qty") & ")"
                Else
                    noteList = noteList & ", " & ds.Tables(0).Rows(i)("ItemName") & " (" & ds.Tables(0).Rows(i)("Qty") & ")"
                End If
            Else
                If i = 0 Then
                    noteList = ds.Tables(0).Rows(i)("ItemName") & " (" & ds.Tables(0).Rows(i)("Qty") & " " & ds.Tables(0).Rows(i)("Unit") & ")"
                Else
                    noteList = noteList & ", " & ds.Tables(0).Rows(i)("ItemName") & " (" & ds.Tables(0).Rows(i)("Qty") & " " & ds.Tables(0).Rows(i)("Unit") & ")"
                End If
            End If
        Next
        sqlQuery = "UPDATE Invoice SET Notes = '" & noteList.Replace("'", "''") & "' WHERE ID = " & invoiceId
        sqlFunction.ExecuteNonQuery(sqlQuery)
    End Sub

    ''' <summary>
    ''' Copies the note template into dspdm and replaces [CODE], [CATEGORY] and [PRODUCT] with the
    ''' trimmed control text. An unmatched "[" or an unknown token ends the scan, so everything
    ''' after it stays as written. For example, "[X] [CODE]" stays unchanged, while "Out [CODE]"
    ''' with code D-01 becomes "Out D-01".
    ''' </summary>
    Public Sub ExpandPlaceholders()
        dspdm = AppSettings.NoteTemplate
        Dim searchFrom As Integer = 0
        While dspdm.IndexOf("[", searchFrom) >= 0
            Dim openAt As Integer = dspdm.IndexOf("[", searchFrom)
            Dim closeAt As Integer = dspdm.IndexOf("]", openAt)
            If closeAt < 0 Then Exit While
            Dim token As String = dspdm.Substring(openAt, closeAt - openAt + 1)
            Dim value As String
            Select Case token
                Case "[CODE]"
                    value = Trim(CodeTextBox.Text)
                Case "[CATEGORY]"
                    value = Trim(CategoryLookUp.Text)
                Case "[PRODUCT]"
                    value = Trim(ProductLookUp.Text)
                Case Else
                    Exit While
            End Select
            ' Scanning goes on after the text filled in, so a "[" typed in a box is kept as it is.
            dspdm = dspdm.Remove(openAt, token.Length).Insert(openAt, value)
            searchFrom = openAt + value.Length
        End While
    End Sub

    Public Sub SaveDetailRecord(ByVal sourceId As Integer, ByVal locationId As Integer, ByVal customerId As Integer, ByVal detailId As Integer, ByVal transactionId As Integer, ByVal entryDate As String)
        ' The note is expanded first so @Notes carries the current code, category and product.
        ExpandPlaceholders()
        sqlFunction.SetCommand("spInsertStockCard", CommandKind.StoredProcedure)
        ' Both ends of the date range are the single entry date.
        sqlFunction.AddParameter("@DateFrom", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        sqlFunction.AddParameter("@DateTo", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        sqlFunction.AddParameter("@SourceID", SqlDataType.int, sourceId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@DetailID", SqlDataType.int, detailId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@QtyIn", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The quantity is sent as QtyOut, Qty and Amount, while QtyIn is fixed at 0 for this
        ' outgoing movement.
        sqlFunction.AddParameter("@QtyOut", SqlDataType.float, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        sqlFunction.AddParameter("@LocationID", SqlDataType.int, locationId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Qty", SqlDataType.float, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        sqlFunction.AddParameter("@CustomerID", SqlDataType.int, customerId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Notes", SqlDataType.varchar, dspdm, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Remark", SqlDataType.varchar, Trim(NotesTextBox.Text), ParamDirection.Input, True)
        sqlFunction.AddParameter("@RefNo", SqlDataType.varchar, detailId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Returned", SqlDataType.int, 0, ParamDirection.Input, True)
        sqlFunction.AddParameter("@TransactionID", SqlDataType.int, transactionId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Kind", SqlDataType.varchar, "OUT", ParamDirection.Input, True)
        sqlFunction.AddParameter("@Amount", SqlDataType.float, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        sqlFunction.AddParameter("@Price", SqlDataType.float, 0, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Discount", SqlDataType.float, 0, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Code", SqlDataType.varchar, 0, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Flag1", SqlDataType.int, 0, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Flag2", SqlDataType.int, 0, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Extra", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' With PostingMode "AUTO" the card is saved as POSTED and dated with the entry date;
        ' otherwise it is saved as OPEN with a null post date.
        If AppSettings.PostingMode = "AUTO" Then
            sqlFunction.AddParameter("@Status", SqlDataType.varchar, "POSTED", ParamDirection.Input, True)
            sqlFunction.AddParameter("@PostDate", SqlDataType.DateTime, entryDate, ParamDirection.Input, True)
        Else
            sqlFunction.AddParameter("@Status", SqlDataType.varchar, "OPEN", ParamDirection.Input, True)
            sqlFunction.AddParameter("@PostDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        sqlFunction.AddParameter("@ComputerName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The creation time is the local clock, formatted with the application's date format plus
        ' hours, minutes and seconds.
        sqlFunction.AddParameter("@CreatedAt", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        sqlFunction.AddParameter("@UserName", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Field1", SqlDataType.varchar, "", ParamDirection.Input, True)
        sqlFunction.AddParameter("@Field2", SqlDataType.varchar, "", ParamDirection.Input, True)
        sqlFunction.AddParameter("@BranchID", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Source", SqlDataType.varchar, "DELIVERY", ParamDirection.Input, True)
        sqlFunction.AddParameter("@Rate", SqlDataType.float, 0, ParamDirection.Input, True)
        sqlFunction.AddParameter("@Memo", SqlDataType.varchar, "", ParamDirection.Input, True)
        sqlFunction.ExecuteCommand()
    End Sub

    Private Sub Highlight_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeTextBox.Enter, NotesTextBox.Enter, QuantityTextBox.Enter
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub Highlight_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeTextBox.Leave, NotesTextBox.Leave, QuantityTextBox.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Entering the box opens its list and selects the first item if none is selected.
    ''' </summary>
    Private Sub ItemComboBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemComboBox.Enter
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Type and driver are required and the reference is optional. HeaderID comes from MaxCaption,
    ''' so before ShowRecord the caption "ID" gives 0.
    ''' </summary>
    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        If Trim(ItemComboBox.Text) = "" Then
            MsgBox("Please select a type.", MsgBoxStyle.Information)
            ItemComboBox.Focus()
            Exit Sub
        End If
        If Trim(PartnerTextBox.Text) = "" Then
            MsgBox("Please enter the driver name.", MsgBoxStyle.Information)
            PartnerTextBox.Focus()
            Exit Sub
        End If

        sqlFunction.SetCommand("spInsertDeliveryEntry", CommandKind.StoredProcedure)
        sqlFunction.AddParameter("@Item", SqlDataType.varchar, ItemComboBox.Text, ParamDirection.Input, True)
        sqlFunction.AddParameter("@EntryDate", SqlDataType.DateTime, Format(EntryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        sqlFunction.AddParameter("@Driver", SqlDataType.varchar, Trim(PartnerTextBox.Text), ParamDirection.Input, True)
        sqlFunction.AddParameter("@ReffNo", SqlDataType.varchar, Trim(RefTextBox.Text), ParamDirection.Input, True)
        sqlFunction.AddParameter("@ComputerName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        sqlFunction.AddParameter("@CreatedAt", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        sqlFunction.AddParameter("@UserName", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        sqlFunction.AddParameter("@HeaderID", SqlDataType.int, Val(MaxCaption.Text), ParamDirection.Input, True)
        sqlFunction.ExecuteCommand()
        MsgBox("Data saved.", MsgBoxStyle.Information)
        ' Only driver and reference are cleared; type and date stay for the next entry. The driver
        ' and reference suggestion lists are rebuilt only when ShowRecord runs again.
        RefTextBox.Clear()
        PartnerTextBox.Clear()
    End Sub

    ''' <summary>
    ''' These two boxes handle Enter on KeyDown rather than KeyPress and move focus on as Tab would.
    ''' </summary>
    Private Sub EnterKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartnerTextBox.KeyDown, RefTextBox.KeyDown
        If e.KeyCode = Keys.Return Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
