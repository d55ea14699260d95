' Loads a record from the list grid into an entry form, works out its totals and prints its bill.
' LoadRecord copies the focused row of GridViewTwo into the edit controls and then calls
' RefreshHistoryGrid, LoadPendingCounts and LoadItems, which build their queries from
' RecordNoLabel, LookUpTwo, NoteBox and _periodId, so those controls must be filled first.
' ClearForm resets controls and counters and sets _recordId to -1, which CloseForm reads to decide
' whether to ask before closing. The two recalculation methods derive the percentage, total and
' balance boxes from the amount boxes. PrintReport sends a bill through a Stimulsoft .mrt report
' or a Crystal Reports document, chosen by the report file name.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports System.IO

Partial Public Class EntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ClearForm sets this to -1, and CloseForm closes without asking only while it holds -1.
    ''' </summary>
    Dim _recordId As Integer
    Dim _periodId As Integer
    ''' <summary>
    ''' LoadPendingCounts resets these three to 0 on every call and then fills either the first
    ''' alone or the second and third together.
    ''' </summary>
    Dim _firstCount As Integer
    Dim _secondCount As Integer
    Dim _thirdCount As Integer
    ''' <summary>
    ''' ClearForm binds GridOne to this table so the history grid shows no rows until
    ''' RefreshHistoryGrid rebinds it.
    ''' </summary>
    Dim _emptyTable As DataTable
    ''' <summary>
    ''' LoadItems clears this before each query and then reads the first row of its first table.
    ''' </summary>
    Dim _itemsData As New DataSet
    ''' <summary>
    ''' These quantities are taken from the focused row in LoadRecord and set back to 0 by
    ''' ClearForm.
    ''' </summary>
    Dim _existingQuantity As Integer
    Dim _pendingQuantity As Integer
    ''' <summary>
    ''' These three are also read from the focused row in LoadRecord and zeroed in ClearForm.
    ''' </summary>
    Dim _valueOne As Integer
    Dim _valueTwo As Integer
    Dim _valueThree As Integer

    Friend RecordNoLabel As System.Windows.Forms.Label
    Friend btnCancel As System.Windows.Forms.Button
    Friend btnSave As System.Windows.Forms.Button
    Friend btnEdit As System.Windows.Forms.Button
    Friend btnDelete As System.Windows.Forms.Button
    Friend StartPicker As System.Windows.Forms.DateTimePicker
    Friend TaxModeComboBox As System.Windows.Forms.ComboBox
    Friend TaxRateTextBox As System.Windows.Forms.TextBox
    Friend RateLabel As System.Windows.Forms.Label
    Friend TotalTextBox As System.Windows.Forms.TextBox
    Friend ChargeTextBox As System.Windows.Forms.TextBox
    Friend InfoLabel As System.Windows.Forms.Label
    Friend GroupBox1 As System.Windows.Forms.GroupBox
    Friend CmbAcknowledgement As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Returns the form to its browse state: the edit group and the save, edit and delete buttons
    ''' are disabled while the list grid, ApplyButton and cancel/close stay usable, and then every
    ''' entry box, label and counter is emptied.
    ''' </summary>
    Public Sub ClearForm()
        GroupBox1.Enabled = False
        GridTwo.Enabled = True
        ApplyButton.Enabled = True
        btnSave.Enabled = False
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        btnCancel.Enabled = True
        btnClose.Enabled = True
        ApplyButton.Focus()
        FieldTextBox24.Clear()
        FieldTextBox13.Clear()
        FieldTextBox22.Clear()
        FieldTextBox20.Clear()
        FieldTextBox19.Clear()
        FieldTextBox21.Clear()
        FieldTextBox23.Clear()
        FieldTextBox16.Clear()
        FieldTextBox17.Clear()
        FieldTextBox14.Clear()
        FieldTextBox15.Clear()
        FieldTextBox18.Clear()
        FieldTextBox12.Clear()
        ' LookUpTwo is reset to the number 0, while LookUpOne further down is reset to an empty
        ' string.
        LookUpTwo.EditValue = 0
        DetailTextBox8.Clear()
        NameTextBox.Clear()
        DetailTextBox9.Clear()
        NoteTextBox.Clear()
        OwnerTwoTextBox.Clear()
        FieldTextBox31.Clear()
        TaxRateTextBox.Clear()
        AmountTextBox.Clear()
        RegionTextBox.Clear()
        AmountToTextBox.Clear()
        ChargeTextBox.Clear()
        FieldTextBox11.Clear()
        TotalTextBox.Clear()
        FieldTextBox25.Clear()
        FieldTextBox26.Clear()
        FieldTextBox30.Clear()
        FieldTextBox29.Clear()
        FieldTextBox32.Clear()
        FieldTextBox31.Clear()
        FieldTextBox27.Clear()
        FieldTextBox28.Clear()
        FieldTextBox33.Clear()
        DetailTextBox1.Clear()
        DetailTextBox2.Clear()
        DetailTextBox5.Clear()
        DetailTextBox3.Clear()
        DetailTextBox6.Clear()
        DetailTextBox4.Clear()
        DetailTextBox7.Clear()
        LookUpOne.EditValue = ""
        GridOne.DataSource = _emptyTable
        RemarkLabel.Text = ""
        DetailLabel8.Text = ""
        DetailLabel9.Text = ""
        ' FieldLabel32 shows the text "0" after a reset rather than going blank.
        FieldLabel32.Text = CStr(0)
        _existingRows = 0
        _existingQuantity = 0
        _pendingCount = 0
        _pendingQuantity = 0
        _valueOne = 0
        _valueTwo = 0
        _valueThree = 0
        ' LoadRecord and LoadPendingCounts use NoteBox.SelectedIndex as a row index into
        ' _lookupData, so they need an item selected before they run, and -1 here leaves none
        ' selected.
        NoteBox.SelectedIndex = -1
        CmbAcknowledgement.Enabled = False
        ' Setting this last marks that no record is open, which lets CloseForm close without a
        ' prompt.
        _recordId = -1
    End Sub

    ''' <summary>
    ''' Calls LoadReport with the default filter and then ClearForm. ClearFormWithInfo makes the
    ''' same two calls, while ClearFormSilently only clears.
    ''' </summary>
    Public Sub ClearFormWithWarning()
        LoadReport(AppSettings.DefaultFilter, "")
        ClearForm()
    End Sub

    Public Sub ClearFormWithInfo()
        LoadReport(AppSettings.DefaultFilter, "")
        ClearForm()
    End Sub

    Public Sub ClearFormSilently()
        ClearForm()
    End Sub

    ''' <summary>
    ''' When a record is open, the form closes only on Yes. On No it stays open and nothing is
    ''' reset.
    ''' </summary>
    Public Sub CloseForm()
        If _recordId = -1 Then
            Me.Close()
        Else
            If MsgBox("Do you undo your changes ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The guard skips all loading when no row of GridViewTwo is focused or the view has no rows.
    ''' </summary>
    Public Sub LoadRecord()
        If GridViewTwo.FocusedRowHandle >= 0 AndAlso GridViewTwo.RowCount > 0 Then
            RecordNoLabel.Text = GridViewTwo.GetFocusedRowCellValue("")
            TaxModeComboBox.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox8.Text = GridViewTwo.GetFocusedRowCellValue("")
            NameTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox9.Text = GridViewTwo.GetFocusedRowCellValue("")
            LookUpTwo.EditValue = GridViewTwo.GetFocusedRowCellValue("")
            ' Runs after TaxModeComboBox and LookUpTwo are filled from the row, so anything it
            ' reads from those controls already holds the loaded record.
            RefreshModeLabels(True)
            InfoLabel.Text = GridViewTwo.GetFocusedRowCellValue("")
            StartPicker.Value = GridViewTwo.GetFocusedRowCellValue("")
            NoteTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
            EndPicker.Value = GridViewTwo.GetFocusedRowCellValue("")
            ' NoteBox is set before the Select Case below, because that case reads the _lookupData
            ' row at NoteBox's new SelectedIndex.
            NoteBox.SelectedValue = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox31.Text = GridViewTwo.GetFocusedRowCellValue("")
            OwnerTwoTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldLabel32.Text = GridViewTwo.GetFocusedRowCellValue("")
            ' The two matched cases load the four percentage and amount boxes from the row and set
            ' TypeLabel and RateLabel. Any other value blanks the four boxes and leaves both
            ' labels as they were.
            Select Case _lookupData.Tables(0).Rows(NoteBox.SelectedIndex)("")
                Case ""
                    TaxRateTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
                    RegionTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
                    AmountTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
                    AmountToTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
                    TypeLabel.Text = ""
                    RateLabel.Text = ""
                Case ""
                    TaxRateTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
                    RegionTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
                    AmountTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
                    AmountToTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
                    TypeLabel.Text = ""
                    RateLabel.Text = ""
                Case Else
                    TaxRateTextBox.Text = ""
                    RegionTextBox.Text = ""
                    AmountTextBox.Text = ""
                    AmountToTextBox.Text = ""
            End Select
            ChargeTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox11.Text = GridViewTwo.GetFocusedRowCellValue("")
            TotalTextBox.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox25.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox26.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox30.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox29.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox32.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox27.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox28.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox33.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox1.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox2.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox5.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox3.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox6.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox4.Text = GridViewTwo.GetFocusedRowCellValue("")
            DetailTextBox7.Text = GridViewTwo.GetFocusedRowCellValue("")
            ' LookUpTwo must hold a numeric value here, since CDbl converts it for the query whose
            ' scalar result fills FieldLabel31.
            _sqlText = "" & CDbl(LookUpTwo.EditValue)
            FieldLabel31.Text = _dataAccess.ExecuteScalar(_sqlText)
            LookUpOne.EditValue = GridViewTwo.GetFocusedRowCellValue("")
            ' These cells go into Integer fields, so a fractional value is rounded by VB's
            ' implicit conversion, which uses banker's rounding (2.5 becomes 2, 3.5 becomes 4).
            _existingRows = GridViewTwo.GetFocusedRowCellValue("")
            _existingQuantity = GridViewTwo.GetFocusedRowCellValue("")
            _pendingCount = GridViewTwo.GetFocusedRowCellValue("")
            _pendingQuantity = GridViewTwo.GetFocusedRowCellValue("")
            _valueOne = GridViewTwo.GetFocusedRowCellValue("")
            _valueThree = GridViewTwo.GetFocusedRowCellValue("")
            _valueTwo = GridViewTwo.GetFocusedRowCellValue("")
            ' The three loaders run only after every control above is set, because they build
            ' their queries from RecordNoLabel, LookUpTwo and NoteBox.
            RefreshHistoryGrid()
            LoadPendingCounts()
            LoadItems()
        End If
    End Sub

    ''' <summary>
    ''' Reads the focused row of GridViewTwo directly rather than the form's controls, so it follows
    ''' whichever row is focused when it is called.
    ''' </summary>
    Public Sub LoadItems()
        FieldLabel16.Text = GridViewTwo.GetFocusedRowCellValue("")
        FieldLabel15.Text = AppSettings.ItemCaption
        ' Item boxes are filled only when this cell is above zero. Zero or a negative value blanks
        ' them in the Else branch.
        If CDbl(GridViewTwo.GetFocusedRowCellValue("")) > 0 Then
            _itemsData.Clear()
            _sqlText = "" & GridViewTwo.GetFocusedRowCellValue("")
            _dataAccess.GetDataset(_sqlText, _itemsData)
            ' The first row of the result is read unguarded, so the query must return at least one
            ' row when the cell above is positive.
            FieldTextBox24.Text = _itemsData.Tables(0).Rows(0)("")
            ' Joins three columns of that row, with literal separators, into one display string.
            FieldTextBox13.Text = "" & _itemsData.Tables(0).Rows(0)("") & "" & "" & _itemsData.Tables(0).Rows(0)("") & "" & "" & _itemsData.Tables(0).Rows(0)("")
            FieldTextBox22.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox20.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox19.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox21.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox23.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox16.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox17.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox14.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox15.Text = GridViewTwo.GetFocusedRowCellValue("")
            FieldTextBox18.Text = GridViewTwo.GetFocusedRowCellValue("")
            ' Val reads the leading number of RecordNoLabel, so "12A" gives 12, and the scalar is
            ' also limited by _periodId and AppSettings.ItemCondition.
            _sqlText = "" & Val(RecordNoLabel.Text) & "" & _periodId & "" & AppSettings.ItemCondition
            FieldTextBox12.Text = _dataAccess.ExecuteScalar(_sqlText)
        Else
            ' Blanks the same item boxes that ClearForm clears, so no values from a previous
            ' record remain.
            FieldTextBox24.Text = ""
            FieldTextBox13.Text = ""
            FieldTextBox22.Text = ""
            FieldTextBox20.Text = ""
            FieldTextBox19.Text = ""
            FieldTextBox21.Text = ""
            FieldTextBox23.Text = ""
            FieldTextBox16.Text = ""
            FieldTextBox17.Text = ""
            FieldTextBox14.Text = ""
            FieldTextBox15.Text = ""
            FieldTextBox18.Text = ""
            FieldTextBox12.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' All three counts start at 0, so a NoteBox lookup value matching neither case leaves them all
    ''' zero, and the first case leaves the second and third at zero.
    ''' </summary>
    Public Sub LoadPendingCounts()
        _firstCount = 0
        _secondCount = 0
        _thirdCount = 0
        Select Case _lookupData.Tables(0).Rows(NoteBox.SelectedIndex)("")
            Case ""
                ' The second branch below runs two scalar queries that differ only in their
                ' CountFilter setting.
                _sqlText = "" & Val(RecordNoLabel.Text) & "" & _periodId & "" & CDbl(LookUpTwo.EditValue) & "" & AppSettings.CountFilterOne & ""
                _firstCount = _dataAccess.ExecuteScalar(_sqlText)
            Case ""
                _sqlText = "" & Val(RecordNoLabel.Text) & "" & _periodId & "" & CDbl(LookUpTwo.EditValue) & "" & AppSettings.CountFilterTwo & ""
                _secondCount = _dataAccess.ExecuteScalar(_sqlText)
                _sqlText = "" & Val(RecordNoLabel.Text) & "" & _periodId & "" & CDbl(LookUpTwo.EditValue) & "" & AppSettings.CountFilterThree & ""
                _thirdCount = _dataAccess.ExecuteScalar(_sqlText)
        End Select
    End Sub

    ''' <summary>
    ''' Columns are cleared and the grid unbound first, so the column set is rebuilt from the new
    ''' result rather than kept from the previous one.
    ''' </summary>
    Public Sub RefreshHistoryGrid()
        GridViewOne.Columns.Clear()
        GridOne.DataSource = Nothing
        Dim historyData As New DataSet
        ' AppSettings.HistoryMode picks the query, and its third case further splits on the
        ' trimmed AppSettings.HistoryOption.
        Select Case AppSettings.HistoryMode
            Case ""
                _sqlText = "" & CDbl(LookUpTwo.EditValue) & "" & Val(RecordNoLabel.Text) & ""
            Case ""
                _sqlText = "" & CDbl(LookUpTwo.EditValue) & "" & Val(RecordNoLabel.Text) & ""
            Case ""
                If Trim(AppSettings.HistoryOption) = "" Then
                    _sqlText = "" & CDbl(LookUpTwo.EditValue) & "" & Val(RecordNoLabel.Text) & ""
                Else
                    _sqlText = "" & CDbl(LookUpTwo.EditValue) & "" & Val(RecordNoLabel.Text) & ""
                End If
        End Select
        _dataAccess.GetDataset(_sqlText, historyData)
        GridOne.DataSource = historyData.Tables(0).DefaultView
        ' Every column is made read-only before one named column is made editable again. Reversing
        ' the two steps would lock that column too.
        For i As Integer = 0 To GridViewOne.Columns.Count - 1
            GridViewOne.Columns(i).OptionsColumn.AllowEdit = False
        Next
        GridViewOne.Columns("").OptionsColumn.AllowEdit = True
        ' The column setup runs after binding, because the columns exist only once the new data
        ' source is attached.
        ConfigureGridColumns2()
        AppSettings.SetGridView(GridViewOne, "")
        ' Both labels show the view's row count for the history just loaded.
        DetailLabel8.Text = GridViewOne.RowCount
        DetailLabel9.Text = GridViewOne.RowCount
    End Sub

    ''' <summary>
    ''' Example: OwnerTwo 1000, TaxRate 5, Amount 2 and Charge 30 give Region 50 and AmountTo 20.
    ''' The total is 1030 when TaxModeComboBox reads exactly "Excluding" and 1100 otherwise, and Val
    ''' turns any blank or non-numeric box into 0.
    ''' </summary>
    Public Sub RecalculateTotals()
        RegionTextBox.Text = Format(Val(OwnerTwoTextBox.Text) * Val(TaxRateTextBox.Text) / 100, AppSettings.AmountFormat)
        AmountToTextBox.Text = Format(Val(OwnerTwoTextBox.Text) * Val(AmountTextBox.Text) / 100, AppSettings.AmountFormat)
        If TaxModeComboBox.Text = "Excluding" Then
            TotalTextBox.Text = Format(Val(OwnerTwoTextBox.Text) + Val(ChargeTextBox.Text) + Val(FieldTextBox11.Text) + Val(FieldTextBox32.Text), AppSettings.TotalFormat)
        Else
            TotalTextBox.Text = Format(Val(OwnerTwoTextBox.Text) + Val(RegionTextBox.Text) + Val(AmountToTextBox.Text) _
                + Val(ChargeTextBox.Text) + Val(FieldTextBox11.Text) + Val(FieldTextBox32.Text), AppSettings.TotalFormat)
        End If
        ' The balance re-reads TotalTextBox after it is formatted, so TotalFormat's rounding
        ' carries into it. Continuing the example, a total of 1100 minus FieldTextBox25 of 100,
        ' with the other three boxes at 0, gives 1000.
        FieldTextBox26.Text = Format(Val(TotalTextBox.Text) - Val(FieldTextBox25.Text) - Val(FieldTextBox18.Text) - Val(FieldTextBox27.Text) + Val(FieldTextBox28.Text), AppSettings.TotalFormat)
    End Sub

    ''' <summary>
    ''' Works like RecalculateTotals but first rebuilds OwnerTwoTextBox as the sum of three boxes,
    ''' for example 800 + 150 + 50 = 1000, before the percentages are applied.
    ''' </summary>
    Public Sub RecalculateTotalsWithDiscount()
        OwnerTwoTextBox.Text = Format(Val(FieldTextBox31.Text) + Val(FieldTextBox30.Text) + Val(FieldTextBox29.Text), AppSettings.QuantityFormat)
        RegionTextBox.Text = Format(Val(OwnerTwoTextBox.Text) * Val(TaxRateTextBox.Text) / 100, AppSettings.AmountFormat)
        AmountToTextBox.Text = Format(Val(OwnerTwoTextBox.Text) * Val(AmountTextBox.Text) / 100, AppSettings.AmountFormat)
        If TaxModeComboBox.Text = "Excluding" Then
            TotalTextBox.Text = Format(Val(OwnerTwoTextBox.Text) + Val(ChargeTextBox.Text) + Val(FieldTextBox11.Text) + Val(FieldTextBox32.Text), AppSettings.TotalFormat)
        Else
            TotalTextBox.Text = Format(Val(OwnerTwoTextBox.Text) + Val(RegionTextBox.Text) + Val(AmountToTextBox.Text) _
                + Val(ChargeTextBox.Text) + Val(FieldTextBox11.Text) + Val(FieldTextBox32.Text), AppSettings.TotalFormat)
        End If
        FieldTextBox26.Text = Format(Val(TotalTextBox.Text) - Val(FieldTextBox25.Text) - Val(FieldTextBox18.Text) - Val(FieldTextBox27.Text) + Val(FieldTextBox28.Text), AppSettings.TotalFormat)
    End Sub

    ''' <summary>
    ''' A Reportname containing StrReport.mrt goes through Stimulsoft, and any other name is loaded
    ''' as a Crystal Reports document.
    ''' </summary>
    Public Sub PrintReport(ByVal Billno As Integer, ByVal Print As Boolean, ByVal Preview As Boolean, ByVal Reportname As String, ByVal Printername As String, ByVal ToExcel As Boolean)
        If Reportname.Contains("StrReport.mrt") Then
            Dim report As New StiReport
            ' The folder depends on the TruckHireType cell of the first history row, so
            ' GridViewOne must hold at least one row.
            If GridViewOne.GetRowCellValue(0, "TruckHireType") = "Mill ETC Freight" Then
                ' Drops the last 9 characters of the startup path. A path ending in bin\Debug
                ' keeps its trailing backslash, so a relative report folder can be appended
                ' directly.
                report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & Reportname)
            Else
                report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\TransportMgt\" & Reportname)
            End If
            ' The loop below works on CompiledReport, which Compile builds, so each database
            ' connection is repointed only after compiling.
            report.Compile()

            Dim db As StiSqlDatabase
            For Each db In report.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.pbWebAppConStr
            Next
            report.Item("Heading") = AppSettings.Head
            Dim upto As String = AppSettings.pbUpToMrt
            ' Only the values All and Full set the Upto variable. Any other setting leaves it
            ' untouched.
            Select Case upto
                Case "All"
                    report.Item("Upto") = "" & Format(AppSettings.MillAdd, "") & "" & Format(AppSettings.CompAdd, "") & ""
                Case "Full"
                    report.Item("Upto") = "Site To " & Format(AppSettings.MillAdd, "#") & "" & Format(AppSettings.CompAdd, "") & ""
            End Select

            report.Item("Reportname") = Printername
            report.Item("BillNo") = "" & CStr(Billno)
            ' If the Out cell of the focused GridViewTwo row cannot be converted or GetTerms
            ' throws, the error is ignored and Terms is left as it was.
            Try
                report.Item("Terms") = AppSettings.GetTerms(CDec(CDbl(GridViewTwo.GetFocusedRowCellValue("Out"))))
            Catch

            End Try


            ' The report is rendered before the viewer is attached, and the viewer form is made an
            ' MDI child even when the bill is only printed.
            report.Render(False)
            report.Dictionary.Synchronize()

            Dim repView = New ReportViewerForm("", Nothing, "", Print)
            repView.Viewer.Report = report
            repView.Viewer.Refresh()

            repView.MdiParent = My.Forms.SessionInfo
            ' Printing passes True to Print, which opens the print dialog. Otherwise the viewer
            ' form is shown.
            If Print Then
                report.Print(True)
            Else
                repView.Show()
            End If
            ' The PDF export runs after printing or showing, independently of which one was
            ' chosen.
            If ToExcel And ToExcel = True Then
                If Not System.IO.Directory.Exists("C:\SoltenorEmail") Then
                    System.IO.Directory.CreateDirectory("C:\SoltenorEmail")
                End If

                ' The PDF is named after the text in DetailTextBox9, with characters not allowed in
                ' file names replaced, and written to the email folder, so two bills with the same
                ' text overwrite each other.
                Dim filename As String = Path.Combine("C:\SoltenorEmail", String.Join("_", DetailTextBox9.Text.Split(Path.GetInvalidFileNameChars())) & ".pdf")
                repView.Viewer.Report = report
                repView.Viewer.Refresh()
                report.ExportDocument(StiExportFormat.Pdf, filename)
            End If

        Else


            ' The bill's rows are copied cell by cell into the typed dataset by column position,
            ' so column j of the query must line up with column j of the typed table.
            Dim Ds As New DataSet
            _sqlText = "Select * from VehNotCollected where Num = " & Billno & " "
            _dataAccess.GetDataset(_sqlText, Ds)
            Dim CrDs As New TypedDataSet

            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                CrDs.Tables("").Rows.Add()
                For j As Integer = 0 To Ds.Tables(0).Columns.Count - 1
                    CrDs.Tables("").Rows(i)(j) = Ds.Tables(0).Rows(i)(j)
                Next
            Next
            Dim cryRpt As New ReportDocument
            cryRpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\TransportMgt\" & Reportname)
            cryRpt.SetDataSource(CrDs)
            ' The same discrete value object is reassigned and applied for each of the six
            ' parameters in turn, each time with Clear, Add and then ApplyCurrentValues. Only
            ' these two objects and the field definition are used.
            Dim crParameterValues As ParameterValues = New ParameterValues
            Dim crParameterDiscreteValue As ParameterDiscreteValue = New ParameterDiscreteValue
            Dim crParameterFields As ParameterFields = New ParameterFields
            Dim crParameterField As ParameterField = New ParameterField
            Dim crParameterRangeValue As ParameterRangeValue = New ParameterRangeValue

            ' Terms comes from the Out column of the first result row, so the query must return at
            ' least one row.
            crParameterDiscreteValue.Value = AppSettings.GetTerms(CDec(Val(Ds.Tables(0).Rows(0)("Out"))))
            Dim crParameterFieldDefinition As ParameterFieldDefinition
            crParameterFieldDefinition = cryRpt.DataDefinition.ParameterFields.Item("")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = Reportname
            crParameterFieldDefinition = cryRpt.DataDefinition.ParameterFields.Item("")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = AppSettings.HeaderText1
            crParameterFieldDefinition = cryRpt.DataDefinition.ParameterFields.Item("")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = AppSettings.HeaderText2
            crParameterFieldDefinition = cryRpt.DataDefinition.ParameterFields.Item("")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = AppSettings.HeaderText3
            crParameterFieldDefinition = cryRpt.DataDefinition.ParameterFields.Item("")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = AppSettings.HeaderText4
            crParameterFieldDefinition = cryRpt.DataDefinition.ParameterFields.Item("")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = "Site To " & Format(AppSettings.MillAdd, "#") & " " & Format(AppSettings.CompAdd, "#") & " " & "Only"
            crParameterFieldDefinition = cryRpt.DataDefinition.ParameterFields.Item("")
            crParameterValues = crParameterFieldDefinition.CurrentValues
            crParameterValues.Clear()
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

            ' With Preview set, Print chooses between one copy straight to the printer and the
            ' viewer. Without Preview, the user picks the action in a prompt.
            If Preview = True Then
                If Print = True Then
                    ' One copy, not collated, and start and end pages of 0, which print every
                    ' page.
                    cryRpt.PrintToPrinter(1, False, 0, 0)
                Else
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = cryRpt
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()

                End If
            Else
                ' An empty or cancelled entry gives Val 0, which matches neither case, so nothing
                ' is printed or shown.
                Select Case Math.Round(Val(InputBox("Enter Your Option" & vbCrLf & AppSettings.Printer & vbNewLine & "[1] - For Printer" & vbNewLine & "[2]" & " - For Preview")))
                    ' Math.Round uses banker's rounding, so typing 1.4 prints, 2.5 rounds to 2 and
                    ' previews, and 0.5 rounds to 0 and does nothing.
                    Case 1
                        ' The copy count is Val of AppSettings.Printer, the same setting shown in
                        ' the prompt, so text with no leading number gives 0 copies.
                        cryRpt.PrintToPrinter(CInt(Val(AppSettings.Printer)), False, 0, 0)
                    Case 2
                        My.Forms.ReportConfig.CrystalViewer.ReportSource = cryRpt
                        My.Forms.ReportConfig.CrystalViewer.Refresh()
                        My.Forms.ReportConfig.Show()
                End Select
            End If
        End If
    End Sub

End Class
