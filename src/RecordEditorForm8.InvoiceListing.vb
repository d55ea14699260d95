Partial Public Class RecordEditorForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set after the first successful bind in ApplyFilter so that InitializeColumns runs only once
    ''' per form instance, however many times the filter is applied.
    ''' </summary>
    Private _columnsInitialized As Boolean
    ''' <summary>
    ''' Key included in the scalar queries of SaveRecord and LoadDetails, next to the numeric value
    ''' of _codeLabel.
    ''' </summary>
    Private _currentId As Integer
    ''' <summary>
    ''' Cleared to 0 at the start of each SaveRecord call and filled only by the debit-account query
    ''' branch, so it stays 0 when the other type is chosen.
    ''' </summary>
    Private _secondId As Integer
    Friend TextBox4 As TextBox
    Friend TotalLabel As Label

    ''' <summary>
    ''' Rebuilds MainDataSet from one of two query shapes, binds its first table to GridSecondary,
    ''' and shows the resulting row count in LabelField30.
    ''' </summary>
    Public Sub ApplyFilter()
        ' Clear removes the rows of every table, so the grid shows only this query's rows and not
        ' leftovers from an earlier filter.
        MainDataSet.Clear()
        If AppSettings.SelectionSource = "" Then
            ' Builds the query from the company id and a cell of the current row of ListingForm's
            ' SessionInfo grid, so that grid must have a current row when this branch runs.
            _sqlText = "" & AppSettings.CompanyId & "" & My.Forms.ListingForm.SessionInfo.CurrentRow.Cells("").Value
            AppSettings.SelectionSource = ""
        Else
            ' Builds the query from the company id, the two date pickers and the optional combo
            ' and text filters below; each filter value has single quotes doubled so it stays
            ' inside its SQL literal, for example O'Neil becomes O''Neil.
            _sqlText = "" & AppSettings.CompanyId & "" & Format(DatePicker5.Value, "") & "" & Format(DatePicker4.Value, "") & ""
            If ComboBox5.Text <> "" Then
                _sqlText = _sqlText & "" & ComboBox5.Text.Replace("'", "''") & ""
            End If
            ' When the untrimmed text starts with the marker, the trimmed text loses its first
            ' character before it is appended; otherwise the whole trimmed text is used.
            If TextBox29.Text.StartsWith("") Then
                _sqlText = _sqlText & "" & TextBox29.Text.Trim().Substring(1).Replace("'", "''") & ""
            Else
                _sqlText = _sqlText & "" & TextBox29.Text.Trim().Replace("'", "''") & ""
            End If
            If TextBox28.Text.StartsWith("") Then
                _sqlText = _sqlText & "" & TextBox28.Text.Trim().Substring(1).Replace("'", "''") & ""
            Else
                _sqlText = _sqlText & "" & TextBox28.Text.Trim().Replace("'", "''") & ""
            End If
            _sqlText = _sqlText & ""
        End If
        ' Both branches end here, so the binding and column setup below run whichever query was
        ' built.
        _database.FillDataSet(_sqlText, MainDataSet)
        GridSecondary.DataSource = MainDataSet.Tables(0).DefaultView
        ' Columns are set up only after the DataSource is assigned, because the bound table is
        ' what creates the grid columns.
        If Not _columnsInitialized Then
            InitializeColumns()
            _columnsInitialized = True
        End If
        LabelField30.Text = GridSecondary.Rows.Count & ""
    End Sub

    ''' <summary>
    ''' Runs one or two scalar queries chosen by the type in the lookup row at ComboBox4's selected
    ''' index; each query combines the code, _currentId, the LabelField11 value and an account code
    ''' from AppSettings.
    ''' </summary>
    Public Sub SaveRecord()
        ' All three results are reset first, so a type matching neither branch leaves them all at
        ' 0 rather than holding values from a previous record.
        _firstId = 0
        _secondId = 0
        _auxResult = 0
        Dim selectedType As Object = LookupDataSet.Tables(0).Rows(ComboBox4.SelectedIndex)("")
        If selectedType = "" Then
            ' Val reads the leading number of the label text; "12abc" gives 12, and text with no
            ' leading digits gives 0.
            _sqlText = "" & Val(_codeLabel.Text) & "" & _currentId & "" & Val(LabelField11.Text) & "" & AppSettings.AccountCode & ""
            _firstId = CInt(_database.ExecuteScalar(_sqlText))
        ElseIf selectedType = "" Then
            ' The debit and credit queries differ only in the account code, so _secondId and
            ' _auxResult are two parallel lookups for the same record.
            _sqlText = "" & Val(_codeLabel.Text) & "" & _currentId & "" & Val(LabelField11.Text) & "" & AppSettings.DebitAccountCode & ""
            _secondId = CInt(_database.ExecuteScalar(_sqlText))
            _sqlText = "" & Val(_codeLabel.Text) & "" & _currentId & "" & Val(LabelField11.Text) & "" & AppSettings.CreditAccountCode & ""
            _auxResult = CInt(_database.ExecuteScalar(_sqlText))
        End If
    End Sub

    ''' <summary>
    ''' Copies the current GridSecondary row into the editor controls, so the grid must have a
    ''' current row or every cell access fails.
    ''' </summary>
    Public Sub LoadFormFields()
        _codeLabel.Text = GridSecondary.CurrentRow.Cells("").Value
        _categoryComboBox.Text = GridSecondary.CurrentRow.Cells("").Value
        CategoryCombo.Text = GridSecondary.CurrentRow.Cells("").Value
        ComboBox2.Text = GridSecondary.CurrentRow.Cells("").Value
        TextBox8.Text = GridSecondary.CurrentRow.Cells("").Value
        LabelField11.Text = GridSecondary.CurrentRow.Cells("").Value
        TextBox6.Text = GridSecondary.CurrentRow.Cells("").Value & "" & GridSecondary.CurrentRow.Cells("").Value
        TextBox7.Text = GridSecondary.CurrentRow.Cells("").Value & "" & GridSecondary.CurrentRow.Cells("").Value & "" & GridSecondary.CurrentRow.Cells("").Value & "" & GridSecondary.CurrentRow.Cells("").Value & "" & GridSecondary.CurrentRow.Cells("").Value
        LabelField3.Text = GridSecondary.CurrentRow.Cells("").Value
        ReferenceBox.Text = GridSecondary.CurrentRow.Cells("").Value & "" & GridSecondary.CurrentRow.Cells("").Value
        CustomerBox.Text = GridSecondary.CurrentRow.Cells("").Value
        ' CDate requires these cells to hold values that convert to dates.
        _startDatePicker.Value = CDate(GridSecondary.CurrentRow.Cells("").Value)
        _endDatePicker.Value = CDate(GridSecondary.CurrentRow.Cells("").Value)
        ComboBox4.SelectedValue = GridSecondary.CurrentRow.Cells("").Value
        DaysBox.Text = GridSecondary.CurrentRow.Cells("").Value
        DatePicker1.Value = CDate(GridSecondary.CurrentRow.Cells("").Value)
        TextBox4.Text = GridSecondary.CurrentRow.Cells("").Value
        TextBox3.Text = GridSecondary.CurrentRow.Cells("").Value
        BaseBox.Text = GridSecondary.CurrentRow.Cells("").Value
        Dim selectedType As Object = LookupDataSet.Tables(0).Rows(ComboBox4.SelectedIndex)("")
        ' Each type fills the same four boxes from its own set of columns; the last branch blanks
        ' them, and a type matching no branch leaves their earlier text unchanged.
        If selectedType = "" Then
            RatioBox.Text = GridSecondary.CurrentRow.Cells("").Value
            ExtraBox.Text = GridSecondary.CurrentRow.Cells("").Value
            ShareBox.Text = GridSecondary.CurrentRow.Cells("").Value
            FeeBox.Text = GridSecondary.CurrentRow.Cells("").Value
        ElseIf selectedType = "" Then
            RatioBox.Text = GridSecondary.CurrentRow.Cells("").Value
            ExtraBox.Text = GridSecondary.CurrentRow.Cells("").Value
            ShareBox.Text = GridSecondary.CurrentRow.Cells("").Value
            FeeBox.Text = GridSecondary.CurrentRow.Cells("").Value
        ElseIf selectedType = "" Then
            RatioBox.Text = GridSecondary.CurrentRow.Cells("").Value
            ExtraBox.Text = GridSecondary.CurrentRow.Cells("").Value
            ShareBox.Text = GridSecondary.CurrentRow.Cells("").Value
            FeeBox.Text = GridSecondary.CurrentRow.Cells("").Value
        ElseIf selectedType = "" Then
            RatioBox.Text = GridSecondary.CurrentRow.Cells("").Value
            ExtraBox.Text = GridSecondary.CurrentRow.Cells("").Value
            ShareBox.Text = GridSecondary.CurrentRow.Cells("").Value
            FeeBox.Text = GridSecondary.CurrentRow.Cells("").Value
        ElseIf selectedType = "" OrElse selectedType = "" Then
            RatioBox.Text = ""
            ExtraBox.Text = ""
            ShareBox.Text = ""
            FeeBox.Text = ""
        End If
        DecimalBox.Text = GridSecondary.CurrentRow.Cells("").Value
        GrandBox.Text = GridSecondary.CurrentRow.Cells("").Value
        ' The calls below read _codeLabel, LabelField11 and ComboBox4, so all of them must be set
        ' above before these run.
        LoadDetails()
        LoadGridSummary()
        SaveRecord()
    End Sub

    ''' <summary>
    ''' A positive value in the current row's count cell triggers the detail query and populates the
    ''' detail boxes; a zero or negative value blanks every detail box, ReportBox included.
    ''' </summary>
    Public Sub LoadDetails()
        LabelField20.Text = GridSecondary.CurrentRow.Cells("").Value
        CountLabel.Text = GridSecondary.CurrentRow.Cells("").Value
        If CDbl(GridSecondary.CurrentRow.Cells("").Value) > 0 Then
            ' Cleared before filling so that Rows(0) below is this row's detail and not one left
            ' from a previous selection.
            DetailDataSet.Clear()
            _sqlText = "" & GridSecondary.CurrentRow.Cells("").Value
            _database.FillDataSet(_sqlText, DetailDataSet)
            ' Reads the first detail row, which assumes the query returns at least one row
            ' whenever the count is positive.
            CodeBox.Text = DetailDataSet.Tables(0).Rows(0)("")
            NoteBox.Text = "" & DetailDataSet.Tables(0).Rows(0)("") & "" & "" & DetailDataSet.Tables(0).Rows(0)("") & "" & "" & DetailDataSet.Tables(0).Rows(0)("")
            FinalBox.Text = GridSecondary.CurrentRow.Cells("").Value
            RateBox.Text = GridSecondary.CurrentRow.Cells("").Value
            SubtotalBox.Text = GridSecondary.CurrentRow.Cells("").Value
            TextBox17.Text = GridSecondary.CurrentRow.Cells("").Value
            MarginBox.Text = GridSecondary.CurrentRow.Cells("").Value
            TextBox12.Text = GridSecondary.CurrentRow.Cells("").Value
            ProfitBox.Text = GridSecondary.CurrentRow.Cells("").Value
            BrandBox.Text = GridSecondary.CurrentRow.Cells("").Value
            TaxBox.Text = GridSecondary.CurrentRow.Cells("").Value
            TextBox14.Text = GridSecondary.CurrentRow.Cells("").Value
            ' ReportBox takes the scalar result of a query keyed by the code, _currentId and
            ' AppSettings.ReportSuffix.
            _sqlText = "" & Val(_codeLabel.Text) & "" & _currentId & "" & AppSettings.ReportSuffix
            ReportBox.Text = _database.ExecuteScalar(_sqlText)
        Else
            CodeBox.Text = ""
            NoteBox.Text = ""
            FinalBox.Text = ""
            RateBox.Text = ""
            SubtotalBox.Text = ""
            TextBox17.Text = ""
            MarginBox.Text = ""
            TextBox12.Text = ""
            ProfitBox.Text = ""
            BrandBox.Text = ""
            TaxBox.Text = ""
            TextBox14.Text = ""
            ReportBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds _itemsGrid by hand from a summary query keyed by company, the LabelField11 value
    ''' and the code, then writes row counts and three column totals to the labels.
    ''' </summary>
    Public Sub LoadGridSummary()
        _sqlText = "" & AppSettings.CompanyId & "" & Val(LabelField11.Text) & "" & Val(_codeLabel.Text) & ""
        ' A new DataSet on each call means no earlier rows need clearing.
        Dim summaryData As DataSet = New DataSet()
        _database.FillDataSet(_sqlText, summaryData)
        ' Emptying the grid first keeps grid row i aligned with source row i inside the loop.
        _itemsGrid.Rows.Clear()
        Dim amountTotal As Double = 0
        Dim secondTotal As Double = 0
        Dim thirdTotal As Double = 0
        Dim positiveCount As Integer = 0
        For i As Integer = 0 To summaryData.Tables(0).Rows.Count - 1
            _itemsGrid.Rows.Add()
            _itemsGrid.Rows(i).Cells("").Value = 0
            _itemsGrid.Rows(i).Cells("").Value = True
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = Format(summaryData.Tables(0).Rows(i)(""), "")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = Format(summaryData.Tables(0).Rows(i)(""), "")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            ' These two computed cells add cells already filled earlier in this row, so they must
            ' stay after those assignments.
            _itemsGrid.Rows(i).Cells("").Value = Format(CDbl(_itemsGrid.Rows(i).Cells("").Value) + CDbl(_itemsGrid.Rows(i).Cells("").Value), "")
            _itemsGrid.Rows(i).Cells("").Value = Format(CDbl(_itemsGrid.Rows(i).Cells("").Value) + CDbl(_itemsGrid.Rows(i).Cells("").Value), "")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            _itemsGrid.Rows(i).Cells("").Value = summaryData.Tables(0).Rows(i)("")
            ' The totals add values that are already in the grid cells, so they use the formatted
            ' or converted cell values and not the raw source values.
            amountTotal += CDbl(_itemsGrid.Rows(i).Cells("").Value)
            secondTotal += CDbl(_itemsGrid.Rows(i).Cells("").Value)
            thirdTotal += CDbl(_itemsGrid.Rows(i).Cells("").Value)
            ' Counts the rows whose checked cell is above zero; for values 2, 0 and 3.5 the count
            ' is 2.
            If CDbl(_itemsGrid.Rows(i).Cells("").Value) > 0 Then
                positiveCount += 1
            End If
        Next
        _itemsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
        ' With no result rows the loop is skipped, so both counts show 0 and every total is the
        ' formatted 0.
        LabelField47.Text = CStr(_itemsGrid.Rows.Count)
        CountLabel2.Text = CStr(_itemsGrid.Rows.Count)
        ' _averageLabel receives the plain sum amountTotal; no division takes place here.
        _averageLabel.Text = Format(amountTotal, "")
        TotalLabel.Text = Format(secondTotal, "")
        LabelField54.Text = Format(thirdTotal, "")
        ItemCountLabel.Text = CStr(positiveCount)
    End Sub

End Class
