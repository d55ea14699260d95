' Loads the focused row of the main grid into an edit panel, fills a detail grid and a set of
' counters from database queries, recomputes derived money totals held as text, and prints through
' Stimulsoft or Crystal Reports. InitializeDefaults loads the main grid and then calls ResetForm,
' which returns every control to an empty browse state. LoadSelectedRecord copies the row's cells
' into the controls and then calls RefreshGrid, LoadCounts and LoadDetailSection. Those three read
' what it has just set: _idLabel, MasterLookUpEdit and the PartyTypeComboBox selection. All
' queries go through the shared _sqlText field, so each method overwrites the text left by the
' previous one.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report

Partial Public Class ReportForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empty detail source that ResetForm binds to DetailGridControl, replacing whatever view
    ''' RefreshGrid bound there.
    ''' </summary>
    Dim _detailTable As DataTable
    ''' <summary>
    ''' Reused by LoadDetailSection, which clears it before each fill so rows from an earlier record
    ''' do not pile up.
    ''' </summary>
    Dim _detailData As DataSet
    ''' <summary>
    ''' The six reference ids are read from the focused row's cells in LoadSelectedRecord and set
    ''' back to 0 by ResetForm.
    ''' </summary>
    Dim _firstRefId As Integer
    Dim _secondRefId As Integer
    Dim _thirdRefId As Integer
    Dim _fourthRefId As Integer
    Dim _fifthRefId As Integer
    Dim _sixthRefId As Integer

    Friend EditButton As System.Windows.Forms.Button
    Friend DeleteButton As System.Windows.Forms.Button
    Friend NewButton As System.Windows.Forms.Button
    Friend VoyageTextBox As System.Windows.Forms.TextBox
    Friend FirstPercentLabel As System.Windows.Forms.Label
    Friend FirstPercentTextBox As System.Windows.Forms.TextBox
    Friend SecondPercentLabel As System.Windows.Forms.Label
    Friend GrandTotalTextBox As System.Windows.Forms.TextBox
    Friend ExtraChargeTextBox As System.Windows.Forms.TextBox
    Friend PartyTypeComboBox As System.Windows.Forms.ComboBox
    Friend ItemLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend MasterLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend OtherChargeTextBox As System.Windows.Forms.TextBox
    Friend CaptionLabel As System.Windows.Forms.Label
    Friend DescriptionTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Puts the form into browse mode. The details group is disabled, and only New, Export and
    ''' Close stay enabled with the main grid. Every input is cleared, the reference ids are zeroed
    ''' and _editMode is set to -1, the value ConfirmClose treats as nothing to lose.
    ''' </summary>
    Public Sub ResetForm()
        DetailsGroupBox.Enabled = False
        MainGridControl.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        ExportButton.Enabled = True
        CloseButton.Enabled = True
        NewButton.Focus()
        ZoneTextBox.Clear()
        ReportTextBox.Clear()
        DepartmentTextBox.Clear()
        ApproverTextBox.Clear()
        CommentTextBox.Clear()
        RequesterTextBox.Clear()
        LocationTextBox.Clear()
        DescriptionTextBox.Clear()
        ReasonTextBox.Clear()
        NumberTextBox.Clear()
        ReferenceTextBox.Clear()
        ReviewTextBox.Clear()
        FilterTextBox.Clear()
        ' A numeric 0 rather than empty text keeps the later CDbl(MasterLookUpEdit.EditValue)
        ' calls convertible.
        MasterLookUpEdit.EditValue = 0
        _nameTextBox.Clear()
        VoyageTextBox.Clear()
        CodeTextBox.Clear()
        RateTextBox.Clear()
        UnitTextBox.Clear()
        WidthTextBox.Clear()
        FirstPercentTextBox.Clear()
        NoteTextBox.Clear()
        FirstAmountTextBox.Clear()
        SecondAmountTextBox.Clear()
        ExtraChargeTextBox.Clear()
        OtherChargeTextBox.Clear()
        GrandTotalTextBox.Clear()
        SectionTextBox.Clear()
        GradeTextBox.Clear()
        HeightTextBox.Clear()
        WeightTextBox.Clear()
        DepthTextBox.Clear()
        WidthTextBox.Clear()
        LevelTextBox.Clear()
        ShiftTextBox.Clear()
        VolumeTextBox.Clear()
        ContactTextBox.Clear()
        CityTextBox.Clear()
        RegionTextBox.Clear()
        AddressTextBox.Clear()
        CountryTextBox.Clear()
        PhoneTextBox.Clear()
        TotalTextBox.Clear()
        ItemLookUpEdit.EditValue = ""
        ' Rebinds the detail grid to the empty _detailTable, dropping the rows RefreshGrid loaded
        ' for the last record.
        DetailGridControl.DataSource = _detailTable
        StatusLabel.Text = ""
        _countLabel.Text = ""
        AddressLabel.Text = ""
        SerialLabel.Text = CStr(0)
        _firstRefId = 0
        _secondRefId = 0
        _thirdRefId = 0
        _fourthRefId = 0
        _fifthRefId = 0
        _sixthRefId = 0
        ' With no selection the index is -1. LoadCounts indexes _lookupData rows with it, so it
        ' must not run until a party type is selected again.
        PartyTypeComboBox.SelectedIndex = -1
        _filterComboBox.Enabled = False
        _editMode = -1
    End Sub

    ''' <summary>
    ''' Loads the main grid with the default filter, then resets the panel. InitializeDefaultsSecond
    ''' below does exactly the same.
    ''' </summary>
    Public Sub InitializeDefaults()
        LoadGridData(AppSettings.DefaultFilter, "")
        ResetForm()
    End Sub

    Public Sub InitializeDefaultsSecond()
        LoadGridData(AppSettings.DefaultFilter, "")
        ResetForm()
    End Sub

    Public Sub ResetFormView()
        ResetForm()
    End Sub

    ''' <summary>
    ''' Closes at once when _editMode is -1. In any other mode the form closes only if the user
    ''' answers Yes to the prompt.
    ''' </summary>
    Public Sub ConfirmClose()
        If _editMode = -1 Then
            Me.Close()
            Return
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A negative row handle or an empty grid leaves every control untouched. Each cell is assigned
    ''' directly, so the controls take whatever the grid holds for the focused row.
    ''' </summary>
    Public Sub LoadSelectedRecord()
        If MainGridView.FocusedRowHandle >= 0 AndAlso MainGridView.RowCount > 0 Then
            _idLabel.Text = MainGridView.GetFocusedRowCellValue("PartyId")
            _typeComboBox.Text = MainGridView.GetFocusedRowCellValue("PartyType")
            _nameTextBox.Text = MainGridView.GetFocusedRowCellValue("CommodityName")
            VoyageTextBox.Text = MainGridView.GetFocusedRowCellValue("LoadingPlace")
            CodeTextBox.Text = MainGridView.GetFocusedRowCellValue("DischargingLocation")
            MasterLookUpEdit.EditValue = MainGridView.GetFocusedRowCellValue("VesselName")
            UpdateFormState()
            DiscountLabel.Text = MainGridView.GetFocusedRowCellValue("Brokerageper")
            ' CDate throws if the cell is DBNull or is not a date, and the rest of the record is
            ' then not loaded.
            ToDatePicker.Value = CDate(MainGridView.GetFocusedRowCellValue("DateRequest"))
            RateTextBox.Text = MainGridView.GetFocusedRowCellValue("CommenceDate")
            FromDatePicker.Value = CDate(MainGridView.GetFocusedRowCellValue("DateArrival"))
            ' The Select Case below reads the _lookupData row at PartyTypeComboBox.SelectedIndex,
            ' so this selection has to resolve to a real item first.
            PartyTypeComboBox.SelectedValue = MainGridView.GetFocusedRowCellValue("")
            WidthTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            UnitTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            SerialLabel.Text = MainGridView.GetFocusedRowCellValue("")
            ' "Vessel" and "Shipping" fill the same four boxes from the same cells. Any other type
            ' blanks those boxes but leaves the two percent labels as they were.
            Select Case _lookupData.Tables(0).Rows(PartyTypeComboBox.SelectedIndex)("PartyType")
                Case "Vessel"
                    FirstPercentTextBox.Text = MainGridView.GetFocusedRowCellValue("PartyAddress")
                    FirstAmountTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalAgentUnpaidQty")
                    NoteTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalFreightandOthersAmount")
                    SecondAmountTextBox.Text = MainGridView.GetFocusedRowCellValue("")
                    FirstPercentLabel.Text = ""
                    SecondPercentLabel.Text = ""

                Case "Shipping"
                    FirstPercentTextBox.Text = MainGridView.GetFocusedRowCellValue("PartyAddress")
                    FirstAmountTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalAgentUnpaidQty")
                    NoteTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalFreightandOthersAmount")
                    SecondAmountTextBox.Text = MainGridView.GetFocusedRowCellValue("")
                    FirstPercentLabel.Text = ""
                    SecondPercentLabel.Text = ""
                Case Else
                    FirstPercentTextBox.Text = ""
                    FirstAmountTextBox.Text = ""
                    NoteTextBox.Text = ""
                    SecondAmountTextBox.Text = ""
            End Select

            ExtraChargeTextBox.Text = MainGridView.GetFocusedRowCellValue("BalanceCargoSpotempty")
            OtherChargeTextBox.Text = MainGridView.GetFocusedRowCellValue("UnrealizedFreightFSAmount")
            GrandTotalTextBox.Text = MainGridView.GetFocusedRowCellValue("UnrealizedFreightFSQty")
            SectionTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalBankFundsAmount")
            GradeTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalExtenedFSCommissionAmount")
            HeightTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalEarnedFreightBrokerageAmount")
            WeightTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalBankFundsQty")
            DepthTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalExtendedBrokerageQty")
            LevelTextBox.Text = MainGridView.GetFocusedRowCellValue("TotalEarnedFreightBrokerageQty")
            ShiftTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            VolumeTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            ContactTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            CityTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            RegionTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            AddressTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            CountryTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            PhoneTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            TotalTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            ' The scalar for VolumeLabel is keyed on the vessel lookup value set above, converted
            ' to Double.
            _sqlText = "" & CDbl(MasterLookUpEdit.EditValue)
            VolumeLabel.Text = _database.GetScalar(_sqlText)
            ItemLookUpEdit.EditValue = MainGridView.GetFocusedRowCellValue("CommodityName")
            ' CInt throws on DBNull and rounds halves to even, so a cell holding 2.5 gives 2 and
            ' one holding 3.5 gives 4.
            _firstRefId = CInt(MainGridView.GetFocusedRowCellValue("TotalFreightandOthers"))
            _secondRefId = CInt(MainGridView.GetFocusedRowCellValue("TotalFreightbasic"))
            _thirdRefId = CInt(MainGridView.GetFocusedRowCellValue("IsVesselTotalFreight"))
            _fourthRefId = CInt(MainGridView.GetFocusedRowCellValue("TongSS"))
            _sixthRefId = CInt(MainGridView.GetFocusedRowCellValue("VesselId"))
            _fifthRefId = CInt(MainGridView.GetFocusedRowCellValue(""))
            ' These run last because each reads _idLabel, MasterLookUpEdit or the party type
            ' selection set above.
            RefreshGrid()
            LoadCounts()
            LoadDetailSection()
        End If

    End Sub

    ''' <summary>
    ''' Sets the summary and caption labels in every case. When the focused row's CurrencyRate is
    ''' above zero, it fills thirteen boxes from a currency lookup and the row itself; a rate of 0
    ''' or less, for example 0, blanks those same thirteen boxes instead.
    ''' </summary>
    Public Sub LoadDetailSection()
        ReportLabel.Text = MainGridView.GetFocusedRowCellValue("Summary")
        CaptionLabel.Text = AppSettings.DetailCaption
        ' CDbl throws if the cell is DBNull, so every row reaching here must carry a rate.
        If CDbl(MainGridView.GetFocusedRowCellValue("CurrencyRate")) > 0 Then
            _detailData.Clear()
            _sqlText = "Select * from CurrencyTable where CurrencyId = " & MainGridView.GetFocusedRowCellValue("")
            _database.FillDataSet(_sqlText, _detailData)
            ' Expects the currency query to return at least one row, since Rows(0) on an empty
            ' table throws.
            ZoneTextBox.Text = _detailData.Tables(0).Rows(0)("")
            ReportTextBox.Text = "" & _detailData.Tables(0).Rows(0)("") & "" & "" & _detailData.Tables(0).Rows(0)("") & "" & "" & _detailData.Tables(0).Rows(0)("")
            DepartmentTextBox.Text = MainGridView.GetFocusedRowCellValue("BankFunds")
            ApproverTextBox.Text = MainGridView.GetFocusedRowCellValue("CurrencyAmount")
            CommentTextBox.Text = MainGridView.GetFocusedRowCellValue("TransportDetailId")
            RequesterTextBox.Text = MainGridView.GetFocusedRowCellValue("VoyageNo")
            LocationTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            DescriptionTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            ReasonTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            NumberTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            ReferenceTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            ReviewTextBox.Text = MainGridView.GetFocusedRowCellValue("")
            ' FilterTextBox gets a scalar keyed on the record id in _idLabel, _currentId and the
            ' extra condition from settings.
            _sqlText = "" & CDbl(_idLabel.Text) & "" & _currentId & "" & AppSettings.ExtraCondition
            FilterTextBox.Text = _database.GetScalar(_sqlText)
        Else
            ZoneTextBox.Text = ""
            ReportTextBox.Text = ""
            DepartmentTextBox.Text = ""
            ApproverTextBox.Text = ""
            CommentTextBox.Text = ""
            RequesterTextBox.Text = ""
            LocationTextBox.Text = ""
            DescriptionTextBox.Text = ""
            ReasonTextBox.Text = ""
            NumberTextBox.Text = ""
            ReferenceTextBox.Text = ""
            ReviewTextBox.Text = ""
            FilterTextBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Zeroes all three counters first, so only the counters for the current party type can end up
    ''' non-zero. "Vessel" sets _codeValue; "Shipping" sets _countValue and _doneCount; any other
    ''' type leaves all three at 0.
    ''' </summary>
    Public Sub LoadCounts()

        _codeValue = 0
        _countValue = 0
        _doneCount = 0
        Select Case _lookupData.Tables(0).Rows(PartyTypeComboBox.SelectedIndex)("PartyType")
            Case "Vessel"
                _sqlText = "" & CDbl(_idLabel.Text) & "" & _currentId & "" & CDbl(MasterLookUpEdit.EditValue) & "" & AppSettings.CodeCondition & ""
                ' CInt of the scalar throws if the query returns DBNull or nothing.
                _codeValue = CInt(_database.GetScalar(_sqlText))

            Case "Shipping"
                _sqlText = "" & CDbl(_idLabel.Text) & "" & _currentId & "" & CDbl(MasterLookUpEdit.EditValue) & "" & AppSettings.CountCondition & ""
                _countValue = CInt(_database.GetScalar(_sqlText))
                _sqlText = "" & CDbl(_idLabel.Text) & "" & _currentId & "" & CDbl(MasterLookUpEdit.EditValue) & "" & AppSettings.DoneCondition & ""
                _doneCount = CInt(_database.GetScalar(_sqlText))
        End Select

    End Sub

    ''' <summary>
    ''' Clears the columns and the source first so the grid regenerates its columns from the new
    ''' result rather than keeping the previous layout.
    ''' </summary>
    Public Sub RefreshGrid()

        DetailGridView.Columns.Clear()
        DetailGridControl.DataSource = Nothing

        Dim data As DataSet = New DataSet
        ' Every branch builds the same query, filtered by the vessel lookup value and by the
        ' record id in _idLabel.
        Select Case AppSettings.GridMode
            Case "Vessel"
                _sqlText = "select * from TransportDetail where  VesselId = " & CDbl(MasterLookUpEdit.EditValue) & " and DateRequest='" & CDbl(_idLabel.Text) & "'"
            Case "Shipping"
                _sqlText = "select * from TransportDetail where  VesselId = " & CDbl(MasterLookUpEdit.EditValue) & " and DateRequest='" & CDbl(_idLabel.Text) & "'"
            Case ""
                If Trim(AppSettings.SubMode) = "Unrealized Freight FS" Then
                    _sqlText = "select * from TransportDetail where  VesselId = " & CDbl(MasterLookUpEdit.EditValue) & " and DateRequest='" & CDbl(_idLabel.Text) & "'"
                Else
                    _sqlText = "select * from TransportDetail where  VesselId = " & CDbl(MasterLookUpEdit.EditValue) & " and DateRequest='" & CDbl(_idLabel.Text) & "'"
                End If
        End Select
        _database.FillDataSet(_sqlText, data)
        ' Binds the table's DefaultView and makes every column read-only except TransportDetailId.
        ' That column must be in the result, because Columns("TransportDetailId") gives Nothing
        ' otherwise.
        DetailGridControl.DataSource = data.Tables(0).DefaultView
        For i As Integer = 0 To DetailGridView.Columns.Count - 1
            DetailGridView.Columns(i).OptionsColumn.AllowEdit = False
        Next
        DetailGridView.Columns("TransportDetailId").OptionsColumn.AllowEdit = True
        ConfigureGridColumns2()
        AppSettings.ApplyGridLayout(DetailGridView, "")
        ' Both labels show the number of rows the grid holds after binding.
        _countLabel.Text = CStr(DetailGridView.RowCount)
        AddressLabel.Text = CStr(DetailGridView.RowCount)
    End Sub

    ''' <summary>
    ''' Recomputes the two percentage amounts, the grand total and the balance from the current text
    ''' boxes. CDbl throws on empty text, so after ResetForm every input must hold a number first.
    ''' Example: Unit 1000, FirstPercent 5 and Note 2 give amounts 50 and 20. With Extra 10, Other 5
    ''' and Depth 15 the total is 1100, or 1030 for Shipping, which leaves out the two amounts.
    ''' Section 100, Review 0, Level 50 and Shift 0 then give 950.
    ''' </summary>
    Public Sub RecalculateTotals()

        FirstAmountTextBox.Text = Format(CDbl(UnitTextBox.Text) * CDbl(FirstPercentTextBox.Text) / 100, AppSettings.PercentFormat)
        SecondAmountTextBox.Text = Format(CDbl(UnitTextBox.Text) * CDbl(NoteTextBox.Text) / 100, AppSettings.PercentFormat)
        If _typeComboBox.Text = "Shipping" Then
            ' The total re-reads the amounts and the grade re-reads the total from their formatted
            ' text, so rounding done by PercentFormat and TotalFormat carries into the later sums.
            GrandTotalTextBox.Text = Format(CDbl(UnitTextBox.Text) + CDbl(ExtraChargeTextBox.Text) + CDbl(OtherChargeTextBox.Text) + CDbl(DepthTextBox.Text), AppSettings.TotalFormat)
        Else
            GrandTotalTextBox.Text = Format(CDbl(UnitTextBox.Text) + CDbl(FirstAmountTextBox.Text) + CDbl(SecondAmountTextBox.Text) + CDbl(ExtraChargeTextBox.Text) + CDbl(OtherChargeTextBox.Text) + CDbl(DepthTextBox.Text), AppSettings.TotalFormat)
        End If

        GradeTextBox.Text = Format(CDbl(GrandTotalTextBox.Text) - CDbl(SectionTextBox.Text) - CDbl(ReviewTextBox.Text) - CDbl(LevelTextBox.Text) + CDbl(ShiftTextBox.Text), AppSettings.TotalFormat)
    End Sub

    ''' <summary>
    ''' Rebuilds UnitTextBox as Width + Height + Weight formatted with SubtotalFormat, then runs the
    ''' same steps as RecalculateTotals. For example 400 + 350 + 250 gives 1000, and the rest
    ''' follows the worked numbers there.
    ''' </summary>
    Public Sub RecalculateSummary()
        UnitTextBox.Text = Format(CDbl(WidthTextBox.Text) + CDbl(HeightTextBox.Text) + CDbl(WeightTextBox.Text), AppSettings.SubtotalFormat)
        FirstAmountTextBox.Text = Format(CDbl(UnitTextBox.Text) * CDbl(FirstPercentTextBox.Text) / 100, AppSettings.PercentFormat)
        SecondAmountTextBox.Text = Format(CDbl(UnitTextBox.Text) * CDbl(NoteTextBox.Text) / 100, AppSettings.PercentFormat)


        If _typeComboBox.Text = "Shipping" Then
            GrandTotalTextBox.Text = Format(CDbl(UnitTextBox.Text) + CDbl(ExtraChargeTextBox.Text) + CDbl(OtherChargeTextBox.Text) + CDbl(DepthTextBox.Text), AppSettings.TotalFormat)
        Else
            GrandTotalTextBox.Text = Format(CDbl(UnitTextBox.Text) + CDbl(FirstAmountTextBox.Text) + CDbl(SecondAmountTextBox.Text) + CDbl(ExtraChargeTextBox.Text) + CDbl(OtherChargeTextBox.Text) + CDbl(DepthTextBox.Text), AppSettings.TotalFormat)
        End If

        GradeTextBox.Text = Format(CDbl(GrandTotalTextBox.Text) - CDbl(SectionTextBox.Text) - CDbl(ReviewTextBox.Text) - CDbl(LevelTextBox.Text) + CDbl(ShiftTextBox.Text), AppSettings.TotalFormat)
    End Sub

    ''' <summary>
    ''' Picks the engine by file name: any name containing ".mrt" uses Stimulsoft, and everything
    ''' else is loaded as a Crystal report.
    ''' </summary>
    Public Sub PrintReport(ByVal reportId As Integer, ByVal printDirect As Boolean, _
                 ByVal skipPrompt As Boolean, ByVal reportFile As String, ByVal reportTitle As String, ByVal exportFile As Boolean)

        If (reportFile.Contains(".mrt")) Then


            Dim mReport As StiReport = New StiReport()

            ' Both branches drop the last 9 characters of the startup path before adding
            ' "Reports\". For example "C:\App\bin\Debug" becomes "C:\App\Reports\" plus the file
            ' name.
            mReport.Load(Strings.Left(System.Windows.Forms.Application.StartupPath, Len(System.Windows.Forms.Application.StartupPath) - 9) & "Reports\" & reportFile)
            ' The report is compiled first because the loop below edits the compiled report's
            ' dictionary, pointing each SQL source at the application's connection string.
            mReport.Compile()

            For Each database As Stimulsoft.Report.Dictionary.StiSqlDatabase In mReport.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next

            mReport("Year") = AppSettings.WorkingYear
            Dim languages As String

            languages = AppSettings.LanguageId

            ' "vi" and the other branch set identical text. Any other language value leaves
            ' CompanyInfo unset.
            If languages = "vi" Then
                mReport("CompanyInfo") = "Address :  " & Format(AppSettings.HeaderValue1, "") & ",Tel:+" & Format(AppSettings.HeaderValue2, "") & ""
            ElseIf languages = "" Then
                mReport("CompanyInfo") = "Address :  " & Format(AppSettings.HeaderValue1, "") & ",Tel:+" & Format(AppSettings.HeaderValue2, "") & ""
            End If
            mReport("") = reportTitle
            mReport("PartyName") = "" & reportId
            ' The empty Catch means a focused cell that cannot be converted leaves PartyAmount
            ' unset, and printing carries on.
            Try
                mReport("PartyAmount") = AppSettings.NumberToWords(CDec(CDbl(MainGridView.GetFocusedRowCellValue(""))))
            Catch ex As Exception
            End Try

            ' Rendered without a progress window before being handed to a viewer form parented to
            ' the session form.
            mReport.Render(False)
            mReport.Dictionary.Synchronize()
            Dim f As ReportViewerForm = New ReportViewerForm("", Nothing, "", printDirect)
            f.Viewer.Report = mReport
            f.Viewer.Refresh()

            f.MdiParent = My.Forms.SessionInfo
            ' The viewer form is built in both cases but shown only when not printing directly.
            ' Direct printing goes through Print(True).
            If printDirect Then

                mReport.Print(True)
            Else
                f.Show()
            End If
            ' True only when exportFile is set. The report is then also written as a PDF whose
            ' name includes the text of CodeTextBox.
            If (exportFile And exportFile) Then
                If Not Directory.Exists("") Then
                    Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "")
                End If
                Dim fileName As String = System.Windows.Forms.Application.StartupPath & "" & CodeTextBox.Text & ""
                f.Viewer.Report = mReport
                f.Viewer.Refresh()
                mReport.ExportDocument(StiExportFormat.Pdf, fileName)
            End If


        Else

            ' Copies the query rows into the typed dataset by column position, cell by cell. The
            ' typed table's columns must match the query's column order.
            Dim chitiet As DataSet = New DataSet
            _sqlText = "" & reportId & ""
            _database.FillDataSet(_sqlText, chitiet)

            Dim reportData As New TypedDataSet
            For i As Integer = 0 To chitiet.Tables(0).Rows.Count - 1
                reportData.ReportTables("").Rows.Add(New Object() {})
                For j As Integer = 0 To chitiet.Tables(0).Columns.Count - 1
                    reportData.ReportTables("").Rows(i)(j) = chitiet.Tables(0).Rows(i)(j)
                Next
            Next

            Dim cs As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            cs.Load(Strings.Left(System.Windows.Forms.Application.StartupPath, Len(System.Windows.Forms.Application.StartupPath) - 9) & "Reports\" & reportFile)
            cs.SetDataSource(reportData)
            ' A single discrete value is reused for every parameter. Each block sets its value,
            ' then clears the field's current values, adds it and applies them.
            Dim ps As New ParameterValues
            Dim dpv As New ParameterDiscreteValue

            ' Expects at least one data row. Val reads only a leading number and gives 0 for
            ' anything else, so that amount is put into words from 0.
            dpv.Value = AppSettings.NumberToWords(CDec(Val(chitiet.Tables(0).Rows(0)("TransportDetailId"))))
            Dim edp As ParameterFieldDefinition = cs.DataDefinition.ParameterFields("TransportDetailId")
            ps = edp.CurrentValues
            ps.Clear()
            ps.Add(dpv)
            edp.ApplyCurrentValues(ps)

            dpv.Value = reportFile
            Dim trp As ParameterFieldDefinition = cs.DataDefinition.ParameterFields("ReportName")
            ps = trp.CurrentValues
            ps.Clear()
            ps.Add(dpv)
            trp.ApplyCurrentValues(ps)

            dpv.Value = AppSettings.ReportHeader1

            Dim trp1p As ParameterFieldDefinition = cs.DataDefinition.ParameterFields("")
            ps = trp1p.CurrentValues
            ps.Clear()
            ps.Add(dpv)
            trp1p.ApplyCurrentValues(ps)

            dpv.Value = AppSettings.ReportHeader2
            Dim c1p As ParameterFieldDefinition = cs.DataDefinition.ParameterFields("")
            ps = c1p.CurrentValues
            ps.Clear()
            ps.Add(dpv)
            c1p.ApplyCurrentValues(ps)

            dpv.Value = AppSettings.ReportHeader3
            Dim l1p As ParameterFieldDefinition = cs.DataDefinition.ParameterFields("")
            ps = l1p.CurrentValues
            ps.Clear()
            ps.Add(dpv)
            l1p.ApplyCurrentValues(ps)

            dpv.Value = AppSettings.ReportHeader4
            Dim cp As ParameterFieldDefinition = cs.DataDefinition.ParameterFields("")
            ps = cp.CurrentValues
            ps.Clear()
            ps.Add(dpv)
            cp.ApplyCurrentValues(ps)


            dpv.Value = "Address :  " & Format(AppSettings.HeaderValue1, "") & ",Tel:+" & Format(AppSettings.HeaderValue2, "") & ""
            Dim a As ParameterFieldDefinition = cs.DataDefinition.ParameterFields("CompanyInfo")
            ps = a.CurrentValues
            ps.Clear()
            ps.Add(dpv)
            a.ApplyCurrentValues(ps)


            ' With no prompt, direct printing sends one copy covering pages 0 to 0, and preview
            ' shows the ReportConfig viewer.
            If skipPrompt Then
                If printDirect Then
                    cs.PrintToPrinter(1, False, 0, 0)
                Else
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = cs
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
                End If
            Else

                ' The reply is read with Val, so text that is not a number gives 0. A cancelled
                ' box gives 0 too, and nothing is printed or shown. Math.Round rounds half to even, so
                ' "1.5" becomes 2 and opens the preview.
                Select Case Math.Round(Val(InputBox("  ( " & AppSettings.PrintCopies & ") ", "", "1")))

                    ' Reply 1 prints the copy count from settings; for example "3" passes through
                    ' Val and CInt as 3. Reply 2 opens the preview.
                    Case 1
                        cs.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                    Case 2
                        My.Forms.ReportConfig.CrystalViewer.ReportSource = cs
                        My.Forms.ReportConfig.CrystalViewer.Refresh()
                        My.Forms.ReportConfig.Show()
                End Select
            End If

        End If
    End Sub

End Class
