Partial Public Class EntryForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the rows of the latest search. SearchRecords clears it and reloads it, and ResultsGrid
    ''' stays bound to its first table's DefaultView.
    ''' </summary>
    Dim _resultsDataSet As New DataSet

    ''' <summary>
    ''' Binds any combo box to the first table of the query result. Column 0 is the shown text and
    ''' column 1 the selected value, so the query must return at least two columns or Columns(1)
    ''' throws. The data lives in the shared _firstDataSet, so a second call replaces the rows seen
    ''' by any combo filled earlier.
    ''' </summary>
    Public Sub FillComboFromQuery(ByVal e As ComboBox, ByVal sqlText As String)
        ' Clearing first keeps rows from an earlier query from piling up in the set that Load_Data
        ' fills.
        _firstDataSet.Clear()
        _commandText = sqlText
        _database.Load_Data(_commandText, _firstDataSet)
        e.DataSource = _firstDataSet.Tables(0).DefaultView
        e.DisplayMember = _firstDataSet.Tables(0).Columns(0).ColumnName
        e.ValueMember = _firstDataSet.Tables(0).Columns(1).ColumnName
    End Sub
    ''' <summary>
    ''' Each of the three Fill methods has its own DataSet, so their combos never share rows. They
    ''' do share _commandText, which each call overwrites. InitializeForm calls all three once
    ''' before the first search.
    ''' </summary>
    Public Sub FillKindCombo()
        _kindData.Clear()
        _commandText = "" & AppSettings.KindFilter & ""
        _database.Load_Data(_commandText, _kindData)
        ' Binding to DefaultView means the combo follows later changes to _kindData, such as the
        ' Clear at the start of a repeat call.
        KindComboBox.DataSource = _kindData.Tables(0).DefaultView
        KindComboBox.ValueMember = ""
        KindComboBox.DisplayMember = ""
    End Sub
    Public Sub FillLookupCombo()
        _fourthDataSet.Clear()
        _commandText = "" & AppSettings.LookupFilter & ""
        _database.Load_Data(_commandText, _fourthDataSet)
        LookupComboBox.DataSource = _fourthDataSet.Tables(0).DefaultView
        LookupComboBox.ValueMember = ""
        LookupComboBox.DisplayMember = ""
    End Sub
    Public Sub FillTypeCombo()
        _secondDataSet.Clear()
        _commandText = "" & AppSettings.TypeFilter & ""
        _database.Load_Data(_commandText, _secondDataSet)
        TypeComboBox.DataSource = _secondDataSet.Tables(0).DefaultView
        TypeComboBox.ValueMember = ""
        TypeComboBox.DisplayMember = ""
    End Sub
    ''' <summary>
    ''' The columns are looked up by name, so they must already exist from binding. InitializeForm
    ''' calls this right after the first SearchRecords for that reason. Before binding, the name
    ''' lookup finds no column and the property access fails.
    ''' </summary>
    Public Sub ConfigureResultsGrid()
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").HeaderText = ""
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ResultsGrid.Columns("").Visible = False
        ' AutoResizeColumns sizes the columns once after the visibility and header changes above.
        ' Setting AutoSizeColumnsMode to AllCells then keeps them sized to content as later
        ' searches rebind the grid.
        ResultsGrid.AutoResizeColumns()
        ResultsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub
    ''' <summary>
    ''' With choose 0, an extra filter is built from the range, discount and note boxes. Any other
    ''' value is appended as the filter by itself. Every caller shown passes 0, either with
    ''' AppSettings.DefaultFilter or with an empty filter from OnSearchClick.
    ''' </summary>
    Public Sub SearchRecords(ByVal id_cuoc As String, ByVal choose As Integer)
        Dim sqldp As String = ""

        If choose = 0 Then
            ' Val reads only a leading number, so an empty or non-numeric box counts as 0.
            ' Example: Min "5" and Max "" match this branch. Min "5" and Max "10" skip it and
            ' match the next one. Min "" and Max "10" add no range at all.
            If Val(MinValueTextBox.Text) > 0 And Val(MaxValueTextBox.Text) = 0 Then
                sqldp = "" & Val(MinValueTextBox.Text)
            End If
            If Val(MinValueTextBox.Text) > 0 And Val(MaxValueTextBox.Text) > 0 Then
                sqldp = "" & Val(MinValueTextBox.Text) & "" & Val(MaxValueTextBox.Text)
            End If
            ' The discount and note parts are appended after whatever range part was set, and each
            ' is added on its own whenever its value is above 0.
            If Val(DiscountTextBox.Text) > 0 Then
                sqldp = sqldp & "" & Val(DiscountTextBox.Text)
            End If
            If Val(NoteTextBox.Text) > 0 Then
                sqldp = sqldp & "" & Val(NoteTextBox.Text)
            End If
        Else
            sqldp = "" & choose
        End If

        ' Clearing before the load drops the old rows, so the bound grid shows only this search.
        _resultsDataSet.Clear()
        ' Each typed text has its single quotes doubled, so an apostrophe stays inside its
        ' literal; e.g. O'Neil becomes O''Neil. sqldp is built only from Val results and the
        ' integer choose, so it goes in as is. The two dates pass through Format.
        _commandText = "" & Replace(id_cuoc, "'", "''") & "" & Format(ToDatePicker.Value, "") & "" & Format(FromDatePicker.Value, "") & _
        "" & Replace(Trim(RemarksTextBox.Text), "'", "''") & "" & Replace(Trim(QuantityTextBox.Text), "'", "''") & _
        "" & Replace(Trim(UnitPriceTextBox.Text), "'", "''") & "" & Replace(Trim(TotalTextBox.Text), "'", "''") & "" & sqldp & ""

        _database.Load_Data(_commandText, _resultsDataSet)

        ' Rebinding to DefaultView lets ResultsGrid regenerate its columns. ConfigureResultsGrid's
        ' settings depend on those columns.
        ResultsGrid.DataSource = _resultsDataSet.Tables(0).DefaultView
        ' The count is read from the grid after binding, so it reflects the rows the grid shows.
        ResultCountLabel.Text = "Số lượng: " & ResultsGrid.Rows.Count

        ' An empty result hides Print and Save. A non-empty result leaves their visibility
        ' unchanged here.
        If ResultsGrid.RowCount = 0 Then
            PrintButton.Visible = False
            SaveButton.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' OnSaveClick calls this in add mode (_selectedIndex 1), after all checks and the duplicate
    ''' test pass. The values follow the same order and control sources as InsertRecord's list, one
    ''' for one. Only the procedure and the last two values differ.
    ''' </summary>
    Public Sub SaveRecord()
        _database.SetCommand("Dalterel_dralavo_laysocuoc", CommandKind.StoredProcedure)
        ' Val turns empty or non-numeric text into 0, so a missing number is sent as 0, not
        ' rejected.
        _database.Proc_Add_Param("", SqlDataType.int, Val(IdTextBox.Text), ParamDirection.Input, True)
        ' The picker's display text is sent here, not its Value.
        _database.Proc_Add_Param("", SqlDataType.DateTime, EntryDatePicker.Text, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.int, Val(IdLabel.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.int, Val(LineLabel.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.int, Val(CodeLabel.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.int, Val(SequenceLabel.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.int, Val(BatchLabel.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.int, Val(TypeCodeLabel.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.varchar, Trim(NameTextBox.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.varchar, Trim(DescriptionTextBox.Text), ParamDirection.Input, True)
        ' The fixed 15 and 0 match the values InsertRecord sends in the same two positions.
        _database.Proc_Add_Param("", SqlDataType.int, 15, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(WeightTextBox.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' DetailGrid rows are read by position (0 to 3, with a fixed 0 between rows 2 and 3). This
        ' needs the four rows ConfigureDetailRows creates. ResetFormState zeroes their values but
        ' keeps the rows, so the indexes stay valid.
        _database.Proc_Add_Param("", SqlDataType.float, Val(DetailGrid.Rows(0).Cells("").Value), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(DetailGrid.Rows(1).Cells("").Value), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(DetailGrid.Rows(2).Cells("").Value), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(DetailGrid.Rows(3).Cells("").Value), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(TaxTextBox.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(CreditTextBox.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Reads the single row ConfigureSummaryRows creates on SummaryGrid.
        _database.Proc_Add_Param("", SqlDataType.float, Val(SummaryGrid.Rows(0).Cells("").Value), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(ShippingTextBox.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(HandlingTextBox.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(DiscountRateTextBox.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, Val(RateTextBox.Text), ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Unlike InsertRecord, whose last two values are AppSettings.ActiveStatus and StatusLabel,
        ' these last two come from AppSettings.UserId and AppSettings.BranchId.
        _database.Proc_Add_Param("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        _database.Proc_Add_Param("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)

        ' Every parameter must be added before this call, because the procedure runs with the list
        ' as built. The two queries below start only after it returns.
        _database.Proc_Execute_NonQuery()

        ' The scalar is keyed by the number in IdLabel. Its result goes to StatusLabel, the label
        ' CheckDuplicateRecords, IsDuplicateRecord and LoadSummaryRows key on. OnSaveClick then
        ' calls ResetToNewRecord, which sets StatusLabel back to "0".
        _commandText = "" & Val(IdLabel.Text)
        StatusLabel.Text = CStr(_database.Execute_Scalar(_commandText))

        ' This statement is built only from Val results of WeightTextBox and IdLabel, so only
        ' numbers enter its text. It runs after the stored procedure and the scalar query.
        _commandText = "" & Val(WeightTextBox.Text) & "" & Val(IdLabel.Text)
        _database.Execute_Query(_commandText)
    End Sub
End Class
