Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the rows of the latest search; SaveInvoiceLine clears and refills it, then binds its
    ''' first table to SummaryGrid.
    ''' </summary>
    Dim dsSource As New DataSet
    ''' <summary>
    ''' One data-access object shared by every method in the class, for lookups, scalar queries,
    ''' statements and stored-procedure calls.
    ''' </summary>
    Dim clDBCONN As New DataAccess3
    ''' <summary>
    ''' Scratch text for the statement about to run. Each method overwrites it before each call, so
    ''' no value carries over between calls and it holds only the last statement built.
    ''' </summary>
    Dim SQLSTR As String
    ''' <summary>
    ''' Backs CategoryComboBox; BindCustomerCombo clears and refills it on each call.
    ''' </summary>
    Dim dsRouts As New DataSet
    ''' <summary>
    ''' Backs ProductComboBox. InsertOrderRecord also reads its first table directly by the combo's
    ''' selected index, so this set must stay filled while an order is entered.
    ''' </summary>
    Dim dsPriceCats As New DataSet

    Friend txtNote As New System.Windows.Forms.TextBox
    Friend DateToPicker As New System.Windows.Forms.DateTimePicker
    Friend DateFromPicker As New System.Windows.Forms.DateTimePicker
    Friend ProductComboBox As New System.Windows.Forms.ComboBox
    Friend DriverTextBox As New System.Windows.Forms.TextBox
    Friend AccountIdLabel As New System.Windows.Forms.Label
    Friend ParentIdLabel As New System.Windows.Forms.Label
    Friend TypeIdLabel As New System.Windows.Forms.Label
    Friend PriceTextBox As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned. SubmitStoredCalculation reads its
    ''' first four rows and needs it set and filled.
    ''' </summary>
    Friend DetailsGrid As System.Windows.Forms.DataGridView
    Friend FeeTextBox As New System.Windows.Forms.TextBox
    Friend RateTextBox As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared without New, so it must be assigned before SubmitStoredCalculation reads its first
    ''' row.
    ''' </summary>
    Friend ChargesGrid As System.Windows.Forms.DataGridView
    Friend RecordIdLabel As New System.Windows.Forms.Label
    ''' <summary>
    ''' Declared without New; SaveInvoiceLine and ConfigureSummaryGrid both dereference it and need
    ''' it assigned first.
    ''' </summary>
    Friend SummaryGrid As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Runs the given query and binds the combo to the first result table. The query must return
    ''' the key in its first column and the label in its second, because ValueMember and
    ''' DisplayMember are taken by position.
    ''' </summary>
    Public Sub BindFirstCombo(combo As ComboBox, sql As String)
        ' Clearing first drops rows from the previous fill, so a repeated call does not stack old
        ' items under new ones.
        _firstLookupSet.Clear()
        SQLSTR = sql
        clDBCONN.FillDataSet(SQLSTR, _firstLookupSet)
        combo.DataSource = _firstLookupSet.Tables(0).DefaultView
        combo.ValueMember = _firstLookupSet.Tables(0).Columns(0).ColumnName
        combo.DisplayMember = _firstLookupSet.Tables(0).Columns(1).ColumnName
    End Sub
    ''' <summary>
    ''' Same pattern as BindFirstCombo but with its own data set, so the two combos can be bound
    ''' from different queries without overwriting each other's source.
    ''' </summary>
    Public Sub BindSecondCombo(combo As ComboBox, sql As String)
        _customerDataSet.Clear()
        SQLSTR = sql
        clDBCONN.FillDataSet(SQLSTR, _customerDataSet)
        combo.DataSource = _customerDataSet.Tables(0).DefaultView
        combo.ValueMember = _customerDataSet.Tables(0).Columns(0).ColumnName
        combo.DisplayMember = _customerDataSet.Tables(0).Columns(1).ColumnName
    End Sub
    ''' <summary>
    ''' The query's result must have columns named Description and Item, since the combo binds to
    ''' them by name.
    ''' </summary>
    Public Sub BindProductCombo()
        dsPriceCats.Clear()
        SQLSTR = "" & AppSettings.ProductCategoryCode & ""
        clDBCONN.FillDataSet(SQLSTR, dsPriceCats)
        ' DefaultView is neither sorted nor filtered here, so the combo's item order matches the
        ' table's row order. InsertOrderRecord relies on this when it indexes the rows by
        ' SelectedIndex.
        ProductComboBox.DataSource = dsPriceCats.Tables(0).DefaultView
        ProductComboBox.DisplayMember = "Description"
        ProductComboBox.ValueMember = "Item"
    End Sub
    ''' <summary>
    ''' Refills dsRouts from the customer-category setting and binds it to CategoryComboBox, using
    ''' the same clear-then-fill order as the other binders.
    ''' </summary>
    Public Sub BindCustomerCombo()
        dsRouts.Clear()
        SQLSTR = "" & AppSettings.CustomerCategoryCode & ""
        clDBCONN.FillDataSet(SQLSTR, dsRouts)
        CategoryComboBox.DataSource = dsRouts.Tables(0).DefaultView
        CategoryComboBox.DisplayMember = ""
        CategoryComboBox.ValueMember = ""
    End Sub
    ''' <summary>
    ''' Hides most of the result columns, renames several headers, centres one column and
    ''' right-aligns two, then repaints and resizes. Each Columns lookup by name returns Nothing
    ''' when that column is absent, so this must run after SummaryGrid has been bound to a result
    ''' holding those columns, for example after SaveInvoiceLine.
    ''' </summary>
    Public Sub ConfigureSummaryGrid()
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").HeaderText = ""
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        SummaryGrid.Columns("").Visible = False
        ' Repaints once after all the property changes above rather than after each one.
        SummaryGrid.Refresh()
        ' Set last so the sizing measures the final header texts; every column then widens to fit
        ' its header and all its cells.
        SummaryGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub
    ''' <summary>
    ''' Builds a search from the criteria text, the date range, four text fields and optional
    ''' filters, fills dsSource and shows the result in SummaryGrid. A nonzero vehicleId replaces
    ''' every optional filter with a single vehicle match.
    ''' </summary>
    Public Sub SaveInvoiceLine(ByVal criteria As String, vehicleId As Integer)

        ' Collects extra conditions; each one starts with " AND", so the text must be appended
        ' after an existing condition.
        Dim whePart As String = ""

        ' With no vehicle given, the filters come from the status, city, note and driver boxes.
        ' Val turns blank or non-numeric text into 0, and 0 means that filter is unused.
        If vehicleId = 0 Then

            ' Status without a city filters by person only. Example: status "7", city blank and
            ' driver "3" give " AND Person_Number =7 AND Driver_Acc_IDX =3".
            If Val(StatusTextBox.Text) > 0 And Val(CityTextBox.Text) = 0 Then
                whePart = " AND Person_Number =" & Val(StatusTextBox.Text)
            End If
            ' When both numbers are positive, this overwrites the person-only clause rather than
            ' adding to it, so the person condition appears once.
            If Val(StatusTextBox.Text) > 0 And Val(CityTextBox.Text) > 0 Then
                whePart = " AND Person_Number =" & Val(StatusTextBox.Text) & " AND Movement_Number =" & Val(CityTextBox.Text)
            End If
            ' Apostrophes are doubled so the note stays inside its quotes. The N prefix makes it a
            ' Unicode literal, so non-ASCII notes compare correctly.
            If Trim(txtNote.Text) <> "" Then
                whePart = whePart & " AND Note= N'" & Replace(Trim(txtNote.Text), "'", "''") & "'"
            End If
            ' The driver clause is appended after the person and note clauses, whichever of them
            ' were set.
            If Val(DriverTextBox.Text) > 0 Then
                whePart = whePart & " AND Driver_Acc_IDX =" & Val(DriverTextBox.Text)
            End If

        Else
            ' Assignment, not append: with a vehicle id, the status, city, note and driver boxes
            ' are all ignored.
            whePart = " AND Howo_Vehicle_ID=" & vehicleId
        End If

        ' Removes the previous search's rows so the fill shows only the new result.
        dsSource.Clear()
        ' The pieces go in a fixed order: criteria, the two dates formatted as text, the name,
        ' phone, email and note boxes with apostrophes doubled, then the optional clauses last so
        ' they extend the final condition.
        SQLSTR = "" & criteria & "" & Format(DateFromPicker.Value, "") & "" & Format(DateToPicker.Value, "") & "" & Replace(Trim(NameTextBox.Text), "'", "''") & "" & Replace(Trim(PhoneTextBox.Text), "'", "''") & "" & Replace(Trim(EmailTextBox.Text), "'", "''") & "" & Replace(Trim(NoteTextBox.Text), "'", "''") & "" & whePart & ""

        clDBCONN.FillDataSet(SQLSTR, dsSource)
        SummaryGrid.DataSource = dsSource.Tables(0).DefaultView
        ' The title shows the grid's row count after binding.
        TitleLabel.Text = "" & SummaryGrid.Rows.Count
        ' Only an empty result changes the buttons, and this method never re-enables them. A later
        ' non-empty search leaves them disabled until something else turns them back on.
        If SummaryGrid.RowCount = 0 Then
            DeleteButton.Enabled = False
            EditButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends one stored-procedure call built from form fields, grid cells and fixed values, then
    ''' reads a value back for the current record and runs a follow-up statement with the quantity,
    ''' price and record id.
    ''' </summary>
    Public Sub SubmitStoredCalculation()

        ' Must come first, so the AddParameter calls that follow attach to this command;
        ' ExecuteCommand runs it after the last one is added.
        clDBCONN.PrepareCommand("", CommandKind.StoredProcedure)
        ' Numeric fields go through Val, so blank or non-numeric text is sent as 0 instead of
        ' raising an error.
        clDBCONN.AddParameter("", SqlDataType.Int, Val(BarcodeTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.DateTime, ExpiryDatePicker.Text, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, Val(RecordIdLabel.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, Val(BinLabel.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, Val(AccountIdLabel.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, Val(ParentIdLabel.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, Val(TypeIdLabel.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, Val(FaxLabel.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.VarChar, Trim(DescriptionTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.VarChar, Trim(RemarksTextBox.Text), ParamDirection.Input, True)
        ' The two 15s are fixed and do not depend on anything on the form.
        clDBCONN.AddParameter("", SqlDataType.Int, 15, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, 15, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        ' Rows 0 to 3 of DetailsGrid must exist with non-empty numeric cells. A missing row or
        ' Nothing value throws, and CDbl throws on non-numeric text. Because this happens before
        ' ExecuteCommand, a failure here sends nothing.
        clDBCONN.AddParameter("", SqlDataType.Float, CDbl(DetailsGrid.Rows(0).Cells("").Value.ToString()), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, CDbl(DetailsGrid.Rows(1).Cells("").Value.ToString()), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, CDbl(DetailsGrid.Rows(2).Cells("").Value.ToString()), ParamDirection.Input, True)
        ' The zero parameters keep their place in the sequence; the values the form does not
        ' supply are sent as 0.
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, CDbl(DetailsGrid.Rows(3).Cells("").Value.ToString()), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(FeeTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(GroupTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(BinTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(BatchTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' ChargesGrid must have at least one row; the same CDbl rule applies to its cell.
        clDBCONN.AddParameter("", SqlDataType.Float, CDbl(ChargesGrid.Rows(0).Cells("").Value.ToString()), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(RateTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(RowTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(WeightTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(ColumnTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(DiscountTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(BalanceTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(CodeTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, Val(TotalTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' The user and branch ids from AppSettings close the list, so every call records who sent
        ' it and from which branch.
        clDBCONN.AddParameter("", SqlDataType.Int, AppSettings.CurrentUserId, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, AppSettings.CurrentBranchId, ParamDirection.Input, True)
        ' The follow-up queries below run only after this returns, so an exception here leaves the
        ' label and the later statement untouched.
        clDBCONN.ExecuteCommand()

        ' Queries by the same record id sent to the procedure, and shows the scalar result as
        ' text.
        SQLSTR = "" & Val(RecordIdLabel.Text)
        AddressLabel.Text = CStr(clDBCONN.ExecuteScalar(SQLSTR))
        ' Sends the quantity and price again, through Val, keyed by the record id.
        SQLSTR = "" & Val(QuantityTextBox.Text) & "" & Val(PriceTextBox.Text) & "" & Val(RecordIdLabel.Text)
        clDBCONN.ExecuteNonQuery(SQLSTR)

    End Sub

    ''' <summary>
    ''' Resolves accounts from the selected product, runs DuplicateTransaction, fetches a detail id,
    ''' posts the amount through a stored procedure, then rebuilds a text summary of the movement's
    ''' detail rows and writes it to the row found by RowNo.
    ''' </summary>
    Public Sub InsertOrderRecord(movementNum As Integer, movementSum As Integer, receiver As String, period As String, disType As String)

        ' A SelectedIndex of -1, with nothing selected, makes this row lookup throw. The value is
        ' an Object, so the comparisons below are late-bound.
        Dim itemType As Object = dsPriceCats.Tables(0).Rows(ProductComboBox.SelectedIndex)("Item")
        Dim BalanceAcc As Integer = 0
        Dim BalanceAccParent As Integer = 0
        Dim typeLevel As Integer = 0

        ' Items 4, 12 and 13 look up the account linked to the selected value and take the parent
        ' account from FaxLabel. Any other item leaves all three values at 0, and the queries
        ' below then run with 0.
        If itemType = 4 OrElse itemType = 12 Then
            SQLSTR = "SELECT Account_IDX FROM dbo.Bind_Howo_Type_Account WHERE Bind_Howo_Vhicle_Account_IDX=" & ProductComboBox.SelectedValue
            BalanceAcc = CInt(clDBCONN.ExecuteScalar(SQLSTR))
            ' CInt, unlike Val, throws when FaxLabel holds non-numeric or blank text.
            BalanceAccParent = CInt(FaxLabel.Text)
            typeLevel = CInt(ProductComboBox.SelectedValue)
        ElseIf itemType = 13 Then
            SQLSTR = "SELECT Account_IDX FROM dbo.Bind_Howo_Type_Account WHERE Bind_Howo_Vhicle_Account_IDX=" & ProductComboBox.SelectedValue
            BalanceAcc = CInt(clDBCONN.ExecuteScalar(SQLSTR))
            BalanceAccParent = CInt(FaxLabel.Text)
            typeLevel = CInt(ProductComboBox.SelectedValue)
        End If

        Dim MovementAcc As Integer = 0
        ' period goes through Val, so non-numeric text filters on movement 0.
        SQLSTR = "" & BalanceAcc & " AND Movement_Number =" & Val(period)
        MovementAcc = CInt(clDBCONN.ExecuteScalar(SQLSTR))

        ' Receives the accounts resolved above plus disType. It runs before the detail id is
        ' fetched and before the stored procedure posts the amount.
        DuplicateTransaction(BalanceAcc, BalanceAccParent, typeLevel, MovementAcc, movementNum, disType)

        ' The lookup includes the user id, machine name and user name. Its scalar result becomes
        ' DetailedID, which the procedure call below needs, so this must run first.
        SQLSTR = "" & BalanceAcc & "" & MovementAcc & "" & AppSettings.CurrentUserId & "" & My.Computer.Name & "" & AppSettings.CurrentUserName & ""
        Dim DetailedID As Integer = CInt(clDBCONN.ExecuteScalar(SQLSTR))

        clDBCONN.PrepareCommand("", CommandKind.StoredProcedure)
        clDBCONN.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, movementNum, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, DetailedID, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, BalanceAcc, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
        ' The amount is read through Val, so blank text posts 0. The same value is used again in
        ' the statement after the call.
        clDBCONN.AddParameter("", SqlDataType.Float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        clDBCONN.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        clDBCONN.ExecuteCommand()

        SQLSTR = "" & Val(AmountTextBox.Text) & "" & Val(AmountTextBox.Text) & "" & movementNum
        clDBCONN.ExecuteNonQuery(SQLSTR)

        ' Finds the row number for this product, sum and movement; the summary built below is
        ' written to that row.
        SQLSTR = "" & ProductComboBox.SelectedValue & "" & movementSum & "" & movementNum
        Dim RowNo As Integer = CInt(clDBCONN.ExecuteScalar(SQLSTR))

        ' Starts empty; if the query below returns no rows the loop never runs, and the final
        ' statement still executes with this value.
        Dim details As String = ""
        Dim detailsSet As New DataSet
        SQLSTR = "" & movementNum & ""
        clDBCONN.FillDataSet(SQLSTR, detailsSet)
        ' Each row contributes two fields when its checked column is 0 and three fields otherwise.
        ' Row 0 starts the text and later rows are appended after a separator, so the order
        ' follows the query's row order.
        For i As Integer = 0 To detailsSet.Tables(0).Rows.Count - 1
            If i = 0 Then
                If detailsSet.Tables(0).Rows(i)("") = 0 Then
                    details = detailsSet.Tables(0).Rows(i)("") & "" & detailsSet.Tables(0).Rows(i)("") & ""
                Else
                    details = detailsSet.Tables(0).Rows(i)("") & "" & detailsSet.Tables(0).Rows(i)("") & "" & detailsSet.Tables(0).Rows(i)("") & ""
                End If
            Else
                If detailsSet.Tables(0).Rows(i)("") = 0 Then
                    details = details & "" & detailsSet.Tables(0).Rows(i)("") & "" & detailsSet.Tables(0).Rows(i)("") & ""
                Else
                    details = details & "" & detailsSet.Tables(0).Rows(i)("") & "" & detailsSet.Tables(0).Rows(i)("") & "" & detailsSet.Tables(0).Rows(i)("") & ""
                End If
            End If
        Next

        ' Apostrophes in the built text are doubled before it is embedded in the statement, so row
        ' values containing quotes do not break the literal.
        SQLSTR = "" & Replace(details, "'", "''") & "" & RowNo
        clDBCONN.ExecuteNonQuery(SQLSTR)

    End Sub

End Class
