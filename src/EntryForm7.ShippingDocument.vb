' Loads, edits and saves one document record and its detail rows through stored procedures called
' on _dataGateway. LoadFocusedRow copies the focused XtraGrid row into the form's controls and the
' hidden id labels. PrepareEdit and SetBrowseMode open GroupBox1 for input and lock the grid.
' SaveRecord sends the header, then sends each filled detail row through SaveItemRow or
' SaveDetailRow. CurrentIdLabel holds the record id shared by SaveRecord, SaveDetailRow,
' LoadRecordList and LoadFocusedRow. _editMode records the form state (-1 idle, 0 browse, 1 new
' entry), and ConfirmAndClose reads it to decide whether to ask before closing.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class EntryForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LoadFocusedRow fills this box with the l04 composite text, and ResetFields clears it.
    ''' SaveRecord never reads it or TextBox12, so changes to either box are not saved by this code.
    ''' </summary>
    Friend TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each state method here (InitializeForm, PrepareEdit, SetBrowseMode, ResetFields) sets
    ''' BtnEdit.Enabled to False, so nothing shown ever enables it.
    ''' </summary>
    Friend BtnEdit As System.Windows.Forms.Button
    ''' <summary>
    ''' Only PrepareEdit and SetBrowseMode enable BtnSave; they are the two methods that open
    ''' GroupBox1 for input.
    ''' </summary>
    Friend BtnSave As System.Windows.Forms.Button
    Friend TextBox12 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Saves the header with one CP0020 call: SetCommand starts the call, the AddParameter lines
    ''' attach values read from the form, and ExecuteNonQuery sends it. The header call finishes
    ''' before the row loop, because SaveDetailRow calls SetCommand again on the same gateway.
    ''' </summary>
    Public Sub SaveRecord()
        _dataGateway.SetCommand("CP0020", CommandKind.StoredProcedure)

        ' @pgenNo and @pdocSt both come from FilePathBox. Val keeps only the leading number, so
        ' "125/A" gives 125 and text with no leading digits gives 0. @pdocSt gets the whole
        ' trimmed text.
        _dataGateway.AddParameter("@pgenNo", SqlDataType.int, Val(FilePathBox.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pdocSt", SqlDataType.varchar, Trim(FilePathBox.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pdocDate", SqlDataType.DateTime, DateTimePicker1.Text, ParamDirection.Input, True)
        ' Label28, Label4, Label13, Label16 and Label23 hold ids set by LoadFocusedRow or
        ' PrepareEdit. Val turns an empty label into 0.
        _dataGateway.AddParameter("@pCusNo", SqlDataType.varchar, Val(Label28.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pPaymentTerm", SqlDataType.varchar, ComboBox1.Text, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pExDocNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter("@pVessel", SqlDataType.int, Val(Label4.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pVoyage", SqlDataType.int, Val(Label13.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pDestination", SqlDataType.int, Val(Label16.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pOrigin", SqlDataType.int, Val(Label23.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pRefDoc", SqlDataType.varchar, Trim(TextBox9.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pItem", SqlDataType.varchar, Trim(TextBox10.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pContent", SqlDataType.varchar, Trim(TextBox24.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pRem", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter("@pRem1", SqlDataType.varchar, "", ParamDirection.Input, True)

        _dataGateway.AddParameter("@pFilter1", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pFilter2", SqlDataType.float, Val(TextBox26.Text), ParamDirection.Input, True)
        ' This reads row 0 of DataGridView1, so the grid must hold at least one row.
        ' ClearDetailGrid provides 26 rows, but ResetFields leaves none, and then indexing row 0
        ' throws. A cell that was never set (Nothing) converts to 0.
        _dataGateway.AddParameter("@pFilter3", SqlDataType.float, CDbl(DataGridView1.Rows(0).Cells("clm02").Value), ParamDirection.Input, True)

        _dataGateway.AddParameter("@pAmount", SqlDataType.float, Val(TextBox2.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pExRate", SqlDataType.float, Val(StatusBox.Text), ParamDirection.Input, True)

        _dataGateway.AddParameter("@pQty", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pQty2", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pKgs", SqlDataType.float, 0, ParamDirection.Input, True)

        _dataGateway.AddParameter("@puCus", SqlDataType.varchar, ComboBox3.Text, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pfCus", SqlDataType.varchar, ComboBox2.Text, ParamDirection.Input, True)

        _dataGateway.AddParameter("@pdcDocNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter("@pdiDocNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter("@pdCon2", SqlDataType.varchar, "", ParamDirection.Input, True)

        ' The company id comes from AppSettings, not from the form, so every save uses the current
        ' company.
        _dataGateway.AddParameter("@pCompany", SqlDataType.int, AppSettings.Company, ParamDirection.Input, True)
        _dataGateway.AddParameter("@paUsr", SqlDataType.varchar, Trim(TextBox19.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pcCus", SqlDataType.varchar, Trim(TextBox18.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pGAmount", SqlDataType.float, Val(TextBox17.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@plCus", SqlDataType.varchar, Trim(TextBox16.Text), ParamDirection.Input, True)

        _dataGateway.AddParameter("@pnet", SqlDataType.float, Val(TextBox20.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pgros", SqlDataType.float, Val(TextBox23.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pVat", SqlDataType.float, Val(TextBox22.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pUSDAmount", SqlDataType.float, Val(TextBox21.Text), ParamDirection.Input, True)

        ' ResetFields sets EditValue to 0, so a reset form sends 0 here.
        _dataGateway.AddParameter("@pfdpCus", SqlDataType.int, CDbl(LookUpCustomer.EditValue), ParamDirection.Input, True)
        ' The picker's checkbox decides the value. Checked sends the date formatted with
        ' AppSettings.DateFormat; unchecked sends DBNull. ResetFields unchecks the picker, and
        ' LoadFocusedRow checks it only when exDate is not DBNull.
        If DateTimePicker4.Checked Then
            _dataGateway.AddParameter("@puDate", SqlDataType.DateTime, Format(DateTimePicker4.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _dataGateway.AddParameter("@puDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If

        _dataGateway.AddParameter("@ptdpCus", SqlDataType.varchar, Trim(TextBox25.Text), ParamDirection.Input, True)
        ' The record id comes from CurrentIdLabel, which LoadFocusedRow fills. An empty label
        ' makes Val return 0.
        _dataGateway.AddParameter("@pRowId", SqlDataType.int, Val(CurrentIdLabel.Text), ParamDirection.Input, True)

        _dataGateway.ExecuteNonQuery()

        ' Rows with an empty belowitem are skipped, so the blank rows from ClearDetailGrid are
        ' never sent. A belowseq of 0 sends the row to SaveItemRow with the current record id. Any
        ' other value sends it to SaveDetailRow, which passes belowseq on as @pn28. Example: a row
        ' with belowitem "X1" and belowseq 3 goes to SaveDetailRow.
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells("belowitem").Value <> "" Then
                If DataGridView1.Rows(i).Cells("belowseq").Value = 0 Then
                    SaveItemRow(i, CInt(Val(CurrentIdLabel.Text)))
                Else
                    SaveDetailRow(i)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends one grid row, chosen by index, as a separate CP0020 call with its own parameter set.
    ''' SaveRecord calls it only for rows with a non-empty belowitem and a nonzero belowseq, after
    ''' the header call has run.
    ''' </summary>
    Public Sub SaveDetailRow(ByVal index As Integer)
        _dataGateway.SetCommand("CP0020", CommandKind.StoredProcedure)

        ' @pn1 links the row to its header through the same CurrentIdLabel value that SaveRecord
        ' sent as @pRowId.
        _dataGateway.AddParameter("@pn1", SqlDataType.int, Val(CurrentIdLabel.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn2", SqlDataType.varchar, Trim(CStr(DataGridView1.Rows(index).Cells("belowitem").Value)), ParamDirection.Input, True)
        ' CDbl of an unset cell (Nothing) gives 0, and Trim(CStr(Nothing)) gives "". Blank numeric
        ' cells are therefore sent as 0 and blank text cells as "".
        _dataGateway.AddParameter("@pn3", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("Clm07").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn4", SqlDataType.varchar, Trim(CStr(DataGridView1.Rows(index).Cells("uom01").Value)), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn5", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("Clm02").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn6", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("clm03").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn7", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("clm04").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn8", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("clm05").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn9", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("clm06").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn29", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("clm12").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn30", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("clm13").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn31", SqlDataType.varchar, Trim(CStr(DataGridView1.Rows(index).Cells("c10").Value)), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn32", SqlDataType.varchar, Trim(CStr(DataGridView1.Rows(index).Cells("c11").Value)), ParamDirection.Input, True)
        ' IIf evaluates both branches but returns only one. A date cell that was never set is sent
        ' as DBNull, so the column gets NULL rather than a default date.
        _dataGateway.AddParameter("@pn33", SqlDataType.DateTime, IIf(DataGridView1.Rows(index).Cells("dt01").Value Is Nothing, DBNull.Value, DataGridView1.Rows(index).Cells("dt01").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn34", SqlDataType.varchar, Trim(CStr(DataGridView1.Rows(index).Cells("c12").Value)), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn35", SqlDataType.DateTime, IIf(DataGridView1.Rows(index).Cells("dt02").Value Is Nothing, DBNull.Value, DataGridView1.Rows(index).Cells("dt02").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn10", SqlDataType.varchar, Trim(CStr(DataGridView1.Rows(index).Cells("h01").Value)), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn11", SqlDataType.varchar, Trim(CStr(DataGridView1.Rows(index).Cells("h02").Value)), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn12", SqlDataType.varchar, Trim(CStr(DataGridView1.Rows(index).Cells("h03").Value)), ParamDirection.Input, True)

        ' These parameters are not collected by the form, so each call sends a fixed "" or 0 for
        ' them.
        _dataGateway.AddParameter("@pn13", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn14", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn15", SqlDataType.varchar, "", ParamDirection.Input, True)

        _dataGateway.AddParameter("@pn16", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn17", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn18", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn19", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn20", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("Clm08").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn21", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("Clm09").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn22", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn23", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn24", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn25", SqlDataType.float, 0, ParamDirection.Input, True)

        _dataGateway.AddParameter("@d01", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _dataGateway.AddParameter("@n01", SqlDataType.int, 0, ParamDirection.Input, True)

        _dataGateway.AddParameter("@h04", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@h05", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@h06", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@h07", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter("@h08", SqlDataType.float, 0, ParamDirection.Input, True)

        _dataGateway.AddParameter("@c01", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter("@c02", SqlDataType.varchar, "", ParamDirection.Input, True)

        _dataGateway.AddParameter("@pn26", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("Clm10").Value), ParamDirection.Input, True)
        _dataGateway.AddParameter("@pn27", SqlDataType.float, CDbl(DataGridView1.Rows(index).Cells("clm11").Value), ParamDirection.Input, True)
        ' The value comes from CDbl but the parameter is declared int. It is never 0 here, because
        ' SaveRecord routes rows with belowseq 0 to SaveItemRow instead.
        _dataGateway.AddParameter("@pn28", SqlDataType.int, CDbl(DataGridView1.Rows(index).Cells("belowseq").Value), ParamDirection.Input, True)

        _dataGateway.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Val runs before CStr, so only a number reaches the SQL text. "  42" becomes "CP0021 42", and
    ''' a blank label becomes "CP0021 0".
    ''' </summary>
    Public Sub LoadRecordList()
        _commandText = "CP0021 " & CStr(Val(Me.CurrentIdLabel.Text))
        _dataGateway.RunQuery(_commandText)
    End Sub

    ''' <summary>
    ''' Runs SqlQuery and binds the first returned table to the lookup editor. The query must return
    ''' columns named rec and u01: u01 is shown to the user and rec is the stored value.
    ''' </summary>
    Public Sub BindLookUp(ByVal Combo As DevExpress.XtraEditors.LookUpEdit, ByVal SqlQuery As String, ByVal Caption As String)
        'Now we create and fill the variable
        Dim contador As DataSet = New DataSet
        ' _commandText is shared state, so this call overwrites whatever the last query left
        ' there.
        _commandText = SqlQuery
        _dataGateway.FillDataSet(_commandText, contador)

        'We Asign the source to the Objectorigen
        Combo.Properties.DataSource = (contador.Tables(0))

        'We asign the DisplayMember to show
        Combo.Properties.DisplayMember = "u01"

        Combo.Properties.ValueMember = "rec"

        ' PopulateColumns builds the columns from the bound table. It must run after DataSource is
        ' set and before the rec and u01 columns are looked up by name.
        Combo.Properties.PopulateColumns()
        Combo.Properties.Columns("rec").Visible = False
        Combo.Properties.Columns("u01").Caption = Caption

        Combo.Properties.PopupWidth = 500
    End Sub

    ''' <summary>
    ''' Puts the form in its idle browse state. The date range comes from AppSettings, the grid is
    ''' usable, GroupBox1 is locked, and the customer lookup is filled.
    ''' </summary>
    Public Sub InitializeForm()

        DateTimePicker3.Value = AppSettings.FromDate
        _toDatePicker.Value = AppSettings.ToDate

        ' This two-argument call is a different overload from the parameterless SaveRecord above.
        ' It runs before ConfigureGridColumns.
        SaveRecord(AppSettings.DefaultFilter, "")
        ConfigureGridColumns()

        ' Delete and Button5 stay available, but BtnEdit, BtnSave and BtnNew are disabled until
        ' another state method changes them.
        BtnDelete.Enabled = True
        BtnEdit.Enabled = False
        BtnSave.Enabled = False
        _deleteButton.Enabled = False
        BtnNew.Enabled = False
        Button5.Enabled = True
        _gridControl.Enabled = True
        GroupBox1.Enabled = False

        ' The query text is "exec CP0002 <company> ,'', 'PC' ". The lookup's column caption is
        ' "inventoryCode".
        BindLookUp(LookUpCustomer, "exec CP0002 " & CStr(AppSettings.Company) & " ,'', 'PC' ", "inventoryCode")
        ' ItemIndex is zero-based, so 1 selects the second row of the list.
        LookUpCustomer.ItemIndex = 1
    End Sub

    ''' <summary>
    ''' Fills TB's suggestion list from the first column of each row that mySql returns.
    ''' </summary>
    Public Sub BindAutoComplete(ByVal mySql As String, ByVal TB As System.Windows.Forms.TextBox)
        Dim x As New System.Windows.Forms.AutoCompleteStringCollection
        Dim ds As DataSet = New DataSet

        _commandText = mySql
        _dataGateway.FillDataSet(_commandText, ds)

        ' Each value in the first column must convert to a string with CStr. An empty result table
        ' leaves an empty suggestion list.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            x.Add(CStr(ds.Tables(0).Rows(i)(0)))
        Next

        ' AutoCompleteSource must be CustomSource for the custom collection to be used.
        ' SuggestAppend both shows the drop-down and completes the text inline.
        TB.AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
        TB.AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
        TB.AutoCompleteCustomSource = x
    End Sub

    ''' <summary>
    ''' Starts a new entry. It loads suggestions, unlocks the input group and locks the grid, and
    ''' gets a new FilePathBox value. It then prefills single-choice lookups, gives the detail grid
    ''' fresh blank rows, and applies fixed values that depend on AppSettings.
    ''' </summary>
    Public Sub PrepareEdit()
        BindAutoComplete("CP0009", TextBox24)
        GroupBox1.Enabled = True
        _gridControl.Enabled = False

        BtnDelete.Enabled = False
        BtnEdit.Enabled = False
        BtnSave.Enabled = True
        _deleteButton.Enabled = False
        BtnNew.Enabled = True
        Button5.Enabled = True
        ' 1 marks a new entry. SetBrowseMode uses 0 and ResetFields uses -1, and ConfirmAndClose
        ' asks before closing whenever the value is not -1.
        _editMode = 1
        ' Calls CP0002 with the from and to dates (formatted with SqlDateFormat) and the company.
        ' The scalar it returns becomes FilePathBox.Text, which SaveRecord later sends as @pgenNo
        ' and @pdocSt.
        _commandText = "CP0002 '" & Format(AppSettings.FromDate, AppSettings.SqlDateFormat) & "','" & Format(AppSettings.ToDate, AppSettings.SqlDateFormat) & "'," & CStr(AppSettings.Company)
        FilePathBox.Text = CStr(_dataGateway.ExecuteScalar(_commandText))

        ' UCase makes the "Y" test case-insensitive. A field is prefilled only when its data set
        ' has exactly one row; with zero or several rows it stays empty. The rec value goes into
        ' the hidden label that SaveRecord reads, so Label4 becomes @pVessel.
        If UCase(AppSettings.WriteFormControl) = "Y" AndAlso _contactsData.Tables(0).Rows.Count = 1 Then
            Me.Label4.Text = CStr(_contactsData.Tables(0).Rows(0)("rec"))
            Me.ItemCodeBox.Text = CStr(_contactsData.Tables(0).Rows(0)("u01"))
        End If
        If UCase(AppSettings.ReadFormControl) = "Y" AndAlso _addressesData.Tables(0).Rows.Count = 1 Then
            Me.Label13.Text = CStr(_addressesData.Tables(0).Rows(0)("rec"))
            Me.DescriptionBox.Text = CStr(_addressesData.Tables(0).Rows(0)("u02"))
        End If
        If UCase(AppSettings.PaymentTerm) = "Y" AndAlso _lookupDataSet.Tables(0).Rows.Count = 1 Then
            Me.Label16.Text = CStr(_lookupDataSet.Tables(0).Rows(0)("rec"))
            Me.NameBox.Text = CStr(_lookupDataSet.Tables(0).Rows(0)("u02"))
        End If

        ' Replaces any loaded detail rows with 26 blank rows, so SaveRecord has a row 0 to read.
        ClearDetailGrid()

        ' Index 0 selects the first entry, so each combo must hold at least one item. SaveRecord
        ' sends their text as @puCus and @pfCus.
        ComboBox3.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0

        ' When the setting is "Y", the box gets a fixed value from AppSettings and is removed from
        ' the tab order. TextBox9 is sent as @pRefDoc and TextBox10 as @pItem.
        If UCase(AppSettings.rewriteData) = "Y" Then
            TextBox9.TabStop = False
            TextBox9.Text = AppSettings.blankValue
        End If
        If UCase(AppSettings.Exchange) = "Y" Then
            TextBox10.TabStop = False
            TextBox10.Text = AppSettings.exchangeValue
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with 26 rows (indexes 0 through 25). Each row gets h03 and Clm10 set to 0
    ''' and belowitem set to "". An empty belowitem keeps SaveRecord from saving the row until an
    ''' item is entered.
    ''' </summary>
    Public Sub ClearDetailGrid()
        DataGridView1.Rows.Clear()

        Dim i As Integer
        For i = 0 To 25
            DataGridView1.Rows.Add()
            DataGridView1.Rows(i).Cells("h03").Value = 0
            DataGridView1.Rows(i).Cells("Clm10").Value = 0
            DataGridView1.Rows(i).Cells("belowitem").Value = ""
        Next
    End Sub

    ''' <summary>
    ''' Uses the same button and panel layout as PrepareEdit, but loads nothing and sets _editMode
    ''' to 0. The loaded fields and grid rows stay available for editing.
    ''' </summary>
    Public Sub SetBrowseMode()
        Me.GroupBox1.Enabled = True

        Me._gridControl.Enabled = False
        Me.BtnDelete.Enabled = False
        Me.BtnEdit.Enabled = False
        Me.BtnSave.Enabled = True
        Me._deleteButton.Enabled = False
        Me.BtnNew.Enabled = True
        Me.Button5.Enabled = True

        _editMode = 0
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state. It locks the input group, unlocks the grid, clears every
    ''' input and the detail grid, and sets _editMode to -1.
    ''' </summary>
    Public Sub ResetFields()
        Me.GroupBox1.Enabled = False

        Me._gridControl.Enabled = True
        ' This leaves the grid with no rows. Because SaveRecord reads row 0, PrepareEdit or a
        ' record load must refill the grid before a save.
        Me.DataGridView1.Rows.Clear()

        Me.BtnDelete.Enabled = True
        Me.BtnEdit.Enabled = False
        Me.BtnSave.Enabled = False
        Me._deleteButton.Enabled = False
        Me.BtnNew.Enabled = True
        Me.Button5.Enabled = True

        Me.BtnDelete.Focus()
        Me.FilePathBox.Clear()
        Me.TextBox6.Clear()
        Me.DescriptionBox.Clear()
        Me.ItemCodeBox.Clear()
        Me.NameBox.Clear()
        Me.TextBox2.Clear()
        Me.TextBox10.Clear()
        Me.TextBox9.Clear()
        Me.TextBox5.Clear()
        Me.TextBox4.Clear()
        Me.StatusBox.Clear()
        Me.AmountBox.Clear()
        Me.QuantityBox.Clear()
        ' Index -1 removes the selection, so SaveRecord would send "" for @pPaymentTerm.
        Me.ComboBox1.SelectedIndex = -1
        Me.TextBox12.Clear()
        Me.TextBox13.Clear()
        Me.TextBox19.Clear()
        Me.TextBox18.Clear()
        Me.TextBox17.Clear()
        Me.TextBox16.Clear()
        Me.TextBox20.Clear()
        Me.TextBox26.Clear()
        Me.TextBox23.Clear()
        Me.TextBox22.Clear()
        Me.TextBox21.Clear()
        Me.TextBox24.Clear()
        ' EditValue is set to 0 rather than Nothing, so SaveRecord's CDbl gives 0.
        Me.LookUpCustomer.EditValue = 0
        Me.TextBox25.Clear()

        ' An unchecked picker makes SaveRecord send DBNull for @puDate.
        Me.DateTimePicker4.Checked = False

        ' -1 lets ConfirmAndClose close the form without asking.
        _editMode = -1
    End Sub

    ''' <summary>
    ''' Runs the two-argument SaveRecord with the default filter, then clears the form.
    ''' </summary>
    Public Sub ClearAndReset()
        SaveRecord(AppSettings.DefaultFilter, "")

        Me.ResetFields()
    End Sub

    ''' <summary>
    ''' Runs the same steps as ClearAndReset.
    ''' </summary>
    Public Sub ClearAndReset2()
        SaveRecord(AppSettings.DefaultFilter, "")

        Me.ResetFields()
    End Sub

    ''' <summary>
    ''' Clears the form without running SaveRecord first.
    ''' </summary>
    Public Sub ResetForm()
        Me.ResetFields()
    End Sub

    ''' <summary>
    ''' In the idle state (-1) the form closes at once. In any other state a Yes/No box appears, and
    ''' only Yes closes the form.
    ''' </summary>
    Public Sub ConfirmAndClose()
        If _editMode = -1 Then
            Me.Close()
        Else
            Dim msgYN As MsgBoxResult

            msgYN = MsgBox("Are you sure you want to close this form?", MsgBoxStyle.YesNo)

            If msgYN = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the form. Negative row handles (such as group rows) are
    ''' ignored, and so are calls made while no row is selected.
    ''' </summary>
    Public Sub LoadFocusedRow()
        If Me._gridView.FocusedRowHandle >= 0 AndAlso Me._gridView.SelectedRowsCount > 0 Then
            ' CurrentIdLabel is set first, because SaveRecord, SaveDetailRow and LoadRecordList
            ' all read the record id from it.
            Me.CurrentIdLabel.Text = CStr(Me._gridView.GetFocusedRowCellValue("RowId"))
            Me.FilePathBox.Text = CStr(Me._gridView.GetFocusedRowCellValue("d02"))
            Me.DateTimePicker1.Value = CDate(Me._gridView.GetFocusedRowCellValue("d01"))
            Me.QuantityBox.Text = CStr(Me._gridView.GetFocusedRowCellValue("RefNameReceipt"))
            Me.Label28.Text = CStr(Me._gridView.GetFocusedRowCellValue("refcus"))
            Me.ComboBox1.Text = CStr(Me._gridView.GetFocusedRowCellValue("s01"))
            Me.Label27.Text = CStr(Me._gridView.GetFocusedRowCellValue("RefDest"))
            Me.TextBox12.Text = CStr(Me._gridView.GetFocusedRowCellValue("RefNameReceipt2"))
            ' Builds the text by trimming n07 and then adding " + " and each non-blank trimmed
            ' part in order. Example: n07 "A", Rem21 "", Rem20 "B", h02 " ", h03 "C" gives "A + B
            ' + C".
            Me.TextBox13.Text = Trim(CStr(Me._gridView.GetFocusedRowCellValue("n07"))) &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem21")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem21"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem20")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem20"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("h02")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("h02"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("h03")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("h03"))), "")
            ' Label4, Label13, Label16 and Label23 receive ids that SaveRecord sends back as
            ' @pVessel, @pVoyage, @pDestination and @pOrigin.
            Me.Label4.Text = CStr(Me._gridView.GetFocusedRowCellValue("RefVessel"))
            Me.ItemCodeBox.Text = CStr(Me._gridView.GetFocusedRowCellValue("Clm5"))
            ' Uses the same joining rule as TextBox13, with l02 as the base and Rem22 to Rem25 as
            ' the parts.
            Me.TextBox4.Text = Trim(CStr(Me._gridView.GetFocusedRowCellValue("l02"))) &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem22")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem22"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem23")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem23"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem24")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem24"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem25")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem25"))), "")
            Me.Label13.Text = CStr(Me._gridView.GetFocusedRowCellValue("RefLoad"))
            Me.DescriptionBox.Text = CStr(Me._gridView.GetFocusedRowCellValue("RefNameReceipt1"))
            Me.TextBox5.Text = Trim(CStr(Me._gridView.GetFocusedRowCellValue("l03"))) &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem26")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem26"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem27")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem27"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem28")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem28"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem29")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem29"))), "")
            Me.Label16.Text = CStr(Me._gridView.GetFocusedRowCellValue("refint01"))
            Me.NameBox.Text = CStr(Me._gridView.GetFocusedRowCellValue("RefNameReceipt0"))
            Me.TextBox6.Text = Trim(CStr(Me._gridView.GetFocusedRowCellValue("l04"))) &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem40")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem40"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem41")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem41"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem42")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem42"))), "") &
                IIf(Len(Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem43")))) > 0, " + " & Trim(CStr(Me._gridView.GetFocusedRowCellValue("Rem43"))), "")
            Me.Label23.Text = CStr(Me._gridView.GetFocusedRowCellValue("RowRef"))
            Me.AmountBox.Text = CStr(Me._gridView.GetFocusedRowCellValue("n08"))
            Me.TextBox9.Text = CStr(Me._gridView.GetFocusedRowCellValue("c01"))
            Me.TextBox10.Text = CStr(Me._gridView.GetFocusedRowCellValue("invType"))
            Me.TextBox2.Text = CStr(Me._gridView.GetFocusedRowCellValue("n09"))
            Me.StatusBox.Text = CStr(Me._gridView.GetFocusedRowCellValue("n01"))
            Me.ComboBox2.Text = CStr(Me._gridView.GetFocusedRowCellValue("u01"))
            Me.ComboBox3.Text = CStr(Me._gridView.GetFocusedRowCellValue("u02"))
            Me.TextBox24.Text = CStr(Me._gridView.GetFocusedRowCellValue("c02"))
            Me.TextBox19.Text = CStr(Me._gridView.GetFocusedRowCellValue("RefRe"))
            Me.TextBox18.Text = CStr(Me._gridView.GetFocusedRowCellValue("l01"))
            Me.TextBox17.Text = CStr(Me._gridView.GetFocusedRowCellValue("n02"))
            Me.TextBox16.Text = CStr(Me._gridView.GetFocusedRowCellValue("donVi"))
            Me.TextBox26.Text = CStr(Me._gridView.GetFocusedRowCellValue("Rem30"))
            Me.TextBox20.Text = CStr(Me._gridView.GetFocusedRowCellValue("n10"))
            Me.TextBox23.Text = CStr(Me._gridView.GetFocusedRowCellValue("n11"))
            Me.TextBox22.Text = CStr(Me._gridView.GetFocusedRowCellValue("n12"))
            Me.TextBox21.Text = CStr(Me._gridView.GetFocusedRowCellValue("n13"))
            ' The raw cell value is passed without conversion, so the lookup matches it against
            ' its rec column.
            Me.LookUpCustomer.EditValue = Me._gridView.GetFocusedRowCellValue("Rem14")

            ' When exDate is DBNull the picker is unchecked, and SaveRecord will send DBNull.
            ' Otherwise the picker takes the d04 value and is checked.
            If IsDBNull(Me._gridView.GetFocusedRowCellValue("exDate")) Then
                Me.DateTimePicker4.Checked = False
            Else
                Me.DateTimePicker4.Value = CDate(Me._gridView.GetFocusedRowCellValue("d04"))
                Me.DateTimePicker4.Checked = True
            End If

            Me.TextBox25.Text = CStr(Me._gridView.GetFocusedRowCellValue("s03"))

            ' LoadEntries runs last, after every field, including CurrentIdLabel, has been filled.
            LoadEntries()
        End If
    End Sub
End Class
