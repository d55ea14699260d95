' Builds a bank book for one account code, both as rows in a grid and as a Crystal Reports
' document, and prints page headers to a text printer. FillBalanceRows reads the account's master
' opening balance and its earlier postings to work out an opening row. It then adds each posting
' in the date range and walks the grid to write running and closing balances. The two print
' methods load a report file, limit it to the same date range plus an optional bank or account
' filter, fill its From, To and Loginname parameters, and give it to a shared viewer form. Every
' quoted string value in the SQL and formula text goes through EscapeQuotes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ReportForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used as the BnkCd value when FillBalanceRows reads the account master.
    ''' </summary>
    Private _queryFilter As String
    ''' <summary>
    ''' Used as the FinYr value that limits the postings summed for the opening balance.
    ''' </summary>
    Private _reportDate As String
    Friend dgvPotFBk As System.Windows.Forms.DataGridView
    Friend cmbCOA As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The report currently shown in the shared viewer. It is closed and disposed when either print
    ''' method replaces it, so the form holds at most one live ReportDocument.
    ''' </summary>
    Private _lastReport As ReportDocument

    ''' <summary>
    ''' Clears the grid and rebuilds it for account code e. Rows are an optional opening row, one
    ''' row per posting between EndDatePicker (lower bound) and StartDatePicker (upper bound), and a
    ''' closing row whenever the grid is not empty.
    ''' </summary>
    Public Sub FillBalanceRows(ByVal e As Integer)
        Dim DtSet As New DataSet
        dgvPotFBk.Rows.Clear()
        Dim RId As Integer = 0
        _commandText = "Select DbCr From COAMast Where BnkCd='" & EscapeQuotes(_queryFilter) & "' And COACd=" & e
        Dim BalOp As Double = 0
        Dim DbBA As Double = 0
        ' The master's DbCr flag picks the side that OpBal joins. "D" adds it to the debit sum and
        ' "C" to the credit sum. Any other value leaves both at zero, so only the earlier postings
        ' count.
        Select Case CStr(_dataAccess.ExecuteScalar(_commandText))
            Case "D"
                _commandText = "Select OpBal From COAMast Where BnkCd='" & EscapeQuotes(_queryFilter) & "' And COACd=" & e
                BalOp = CDbl(_dataAccess.ExecuteScalar(_commandText))
                DbBA = 0
            Case "C"
                _commandText = "Select OpBal From COAMast Where BnkCd='" & EscapeQuotes(_queryFilter) & "' And COACd=" & e
                DbBA = CDbl(_dataAccess.ExecuteScalar(_commandText))
                BalOp = 0
        End Select
        ' Sums debits dated strictly before the lower-bound date in the same financial year. A
        ' null SUM (no rows) is treated as zero below.
        _commandText = "Select SUM(AmtDb) from AccountsTbl Where COACd=" & e & " And Dt < #" & Format(EndDatePicker.Value, "MM/dd/yyyy") & "# And FinYr='" & EscapeQuotes(_reportDate) & "'"
        Dim SumDb As Object = _dataAccess.ExecuteScalar(_commandText)
        ' Formatting to N2 and converting back rounds each sum to two decimals before the master
        ' balance is added.
        Dim OpBal As Double = CDbl(Format(If(IsDBNull(SumDb), 0, CDbl(SumDb)), "N2")) + BalOp
        _commandText = "Select SUM(AmtCr) from AccountsTbl Where COACd=" & e & " And Dt < #" & Format(EndDatePicker.Value, "MM/dd/yyyy") & "# And FinYr='" & EscapeQuotes(_reportDate) & "'"
        Dim SumCr As Object = _dataAccess.ExecuteScalar(_commandText)
        Dim ClBal As Double = CDbl(Format(If(IsDBNull(SumCr), 0, CDbl(SumCr)), "N2")) + DbBA
        ' Only the net is shown. For example, a master balance of 5000 flagged D, earlier debits
        ' of 2000 and earlier credits of 3000 give 7000 against 3000, so 4,000.00 goes in ColAmtP
        ' and ColAmtR gets "-". When the sides are equal, no opening row is added and RId stays 0.
        If OpBal > ClBal Then
            OpBal = OpBal - ClBal
            dgvPotFBk.Rows.Add()
            dgvPotFBk.Rows(0).Cells("ColVouNoP").Value = Format(EndDatePicker.Value, "")
            dgvPotFBk.Rows(0).Cells("ColVDtP").Value = Format(EndDatePicker.Value, "MM/dd/yyyy")
            dgvPotFBk.Rows(0).Cells("ColVChqNoP").Value = "OPENING BALANCE"
            dgvPotFBk.Rows(0).Cells("ColAmtP").Value = Format(OpBal, "N2")
            dgvPotFBk.Rows(0).Cells("ColAmtR").Value = "-"
            RId = RId + 1
        ElseIf ClBal > OpBal Then
            ClBal = ClBal - OpBal
            dgvPotFBk.Rows.Add()
            dgvPotFBk.Rows(0).Cells("ColVouNoP").Value = Format(EndDatePicker.Value, "")
            dgvPotFBk.Rows(0).Cells("ColVDtR").Value = Format(EndDatePicker.Value, "MM/dd/yyyy")
            dgvPotFBk.Rows(0).Cells("ColVChqNoP").Value = "OPENING BALANCE"
            dgvPotFBk.Rows(0).Cells("ColAmtR").Value = Format(ClBal, "N2")
            dgvPotFBk.Rows(0).Cells("ColAmtP").Value = "-"
            RId = RId + 1
        Else

        End If

        DtSet.Clear()
        ' Picks up postings where e is either the account or the contra account, ordered by date
        ' and voucher so the running balance below follows posting order.
        _commandText = "Select * from AccountsTbl Where (COACd=" & e & " Or ContraCd=" & e & ") And Dt Between #" & Format(EndDatePicker.Value, "MM/dd/yyyy") & "# And #" & Format(StartDatePicker.Value, "MM/dd/yyyy") & "# Order by Dt,VouNo"
        _dataAccess.FillDataSet(_commandText, DtSet)
        ' Each new row is appended after the RId opening row, so index I + RId is the row just
        ' added.
        For I = 0 To DtSet.Tables(0).Rows.Count - 1
            dgvPotFBk.Rows.Add()
            dgvPotFBk.Rows(I + RId).Cells("ColVouNo").Value = DtSet.Tables(0).Rows(I)("VouNo")
            dgvPotFBk.Rows(I + RId).Cells("ColDt").Value = DtSet.Tables(0).Rows(I)("Dt")
            dgvPotFBk.Rows(I + RId).Cells("ColBnkCd").Value = DtSet.Tables(0).Rows(I)("BnkCd")
            dgvPotFBk.Rows(I + RId).Cells("ColChqDt").Value = DtSet.Tables(0).Rows(I)("VDt")
            dgvPotFBk.Rows(I + RId).Cells("ColVDtR").Value = DtSet.Tables(0).Rows(I)("RDt")
            dgvPotFBk.Rows(I + RId).Cells("ColParticulars").Value = DtSet.Tables(0).Rows(I)("Particulars")
            dgvPotFBk.Rows(I + RId).Cells("ColRNarn").Value = DtSet.Tables(0).Rows(I)("RNarn")
            dgvPotFBk.Rows(I + RId).Cells("ColCOACd").Value = DtSet.Tables(0).Rows(I)("COACd")
            dgvPotFBk.Rows(I + RId).Cells("ColCOANo").Value = DtSet.Tables(0).Rows(I)("COANo")
            dgvPotFBk.Rows(I + RId).Cells("ColVouTy").Value = DtSet.Tables(0).Rows(I)("VouTy")
            dgvPotFBk.Rows(I + RId).Cells("BnkNm").Value = DtSet.Tables(0).Rows(I)("BnkNm")
            dgvPotFBk.Rows(I + RId).Cells("ColCOAOAC").Value = DtSet.Tables(0).Rows(I)("COAOAC")
            dgvPotFBk.Rows(I + RId).Cells("ColCls").Value = DtSet.Tables(0).Rows(I)("Cls")
            dgvPotFBk.Rows(I + RId).Cells("ChqNo").Value = DtSet.Tables(0).Rows(I)("ChqNo")
            dgvPotFBk.Rows(I + RId).Cells("AmtDb").Value = DtSet.Tables(0).Rows(I)("Debit")
            dgvPotFBk.Rows(I + RId).Cells("AmtCr").Value = DtSet.Tables(0).Rows(I)("Credit")
            dgvPotFBk.Rows(I + RId).Cells("ColVouType").Value = DtSet.Tables(0).Rows(I)("VouType")
            dgvPotFBk.Rows(I + RId).Cells("ColUser").Value = DtSet.Tables(0).Rows(I)("UserNm")
            dgvPotFBk.Rows(I + RId).Cells("ColContraCd").Value = DtSet.Tables(0).Rows(I)("ContraCd")
            ' A posting whose contra code is e goes on the payment side with its AmtDb. Any other
            ' posting goes on the receipt side with AmtCr. The unused side is marked "-", which
            ' the balance loop skips.
            If dgvPotFBk.Rows(I + RId).Cells("ColContraCd").Value = e Then
                dgvPotFBk.Rows(I + RId).Cells("ColNarnP").Value = DtSet.Tables(0).Rows(I)("NarnP")
                dgvPotFBk.Rows(I + RId).Cells("ColAmtP").Value = Format(CDbl(DtSet.Tables(0).Rows(I)("AmtDb")), "N2")
                dgvPotFBk.Rows(I + RId).Cells("ColAmtR").Value = "-"
            Else
                dgvPotFBk.Rows(I + RId).Cells("ColNarnR").Value = DtSet.Tables(0).Rows(I)("NarnR")
                dgvPotFBk.Rows(I + RId).Cells("ColAmtR").Value = Format(CDbl(DtSet.Tables(0).Rows(I)("AmtCr")), "N2")
                dgvPotFBk.Rows(I + RId).Cells("ColAmtP").Value = "-"
            End If
            dgvPotFBk.Rows(I + RId).Cells("ColRemarks").Value = DtSet.Tables(0).Rows(I)("Remarks")
            dgvPotFBk.Rows(I + RId).Cells("ColEntBy").Value = DtSet.Tables(0).Rows(I)("EntBy")
        Next
        'now balance
        Dim TAmtP As Double = 0
        Dim TAmtR As Double = 0
        ' Keeps running totals over every row, including the opening row, and writes the balance
        ' so far on each row. Example: an opening 4,000.00 payment followed by a 1,500.00 receipt
        ' shows "4,000.00 Dr" and then "2,500.00 Dr"; equal totals show "0.00" with no suffix.
        For I = 0 To dgvPotFBk.Rows.Count - 1
            If Not dgvPotFBk.Rows(I).Cells("ColAmtP").Value = "-" Then
                TAmtP = TAmtP + CDbl(dgvPotFBk.Rows(I).Cells("ColAmtP").Value)
            End If
            If Not dgvPotFBk.Rows(I).Cells("ColAmtR").Value = "-" Then
                TAmtR = TAmtR + CDbl(dgvPotFBk.Rows(I).Cells("ColAmtR").Value)
            End If
            ' The three tests cover disjoint cases, so each row gets exactly one balance cell
            ' written.
            If TAmtP > TAmtR Then
                dgvPotFBk.Rows(I).Cells("ColVBal").Value = Format(TAmtP - TAmtR, "N2") & " Dr"
            End If
            If TAmtR > TAmtP Then
                dgvPotFBk.Rows(I).Cells("ColVBalR").Value = Format(TAmtR - TAmtP, "N2") & " Cr"
            End If
            If TAmtR = TAmtP Then
                dgvPotFBk.Rows(I).Cells("ColVBalR").Value = Format(TAmtR - TAmtP, "N2")
            End If
        Next

        ' Adds a single closing row only when there is at least one row. The row is dated with the
        ' upper-bound date and carries both totals and the net with its Dr or Cr suffix.
        If dgvPotFBk.Rows.Count > 0 Then
            'now total amt balance
            If TAmtP > TAmtR Then
                dgvPotFBk.Rows.Add()
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("VDt").Value = StartDatePicker.Value
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColVChqNo").Value = "CLOSING BALANCE"
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColAmtD").Value = Format(TAmtP, "N2")
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColTotR").Value = Format(TAmtR, "N2")
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColVBal").Value = Format(TAmtP - TAmtR, "N2") & " Dr"
                RId = RId + 1
            End If
            If TAmtR > TAmtP Then
                dgvPotFBk.Rows.Add()
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColClDt").Value = StartDatePicker.Value
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColClNarn").Value = "CLOSING BALANCE"
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColVAmtP").Value = Format(TAmtP, "N2")
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColTotR").Value = Format(TAmtR, "N2")
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColClBal").Value = Format(TAmtR - TAmtP, "N2") & " Cr"
                RId = RId + 1
            End If
            If TAmtR = TAmtP Then
                dgvPotFBk.Rows.Add()
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColChqDt").Value = StartDatePicker.Value
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColVChqNo").Value = "CLOSING BALANCE"
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColVAmtP").Value = Format(TAmtP, "N2")
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColAmtR").Value = Format(TAmtR, "N2")
                dgvPotFBk.Rows(dgvPotFBk.Rows.Count - 1).Cells("ColVBal").Value = Format(TAmtR - TAmtP, "N2")
                RId = RId + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows BankBook.rpt for the selected date range. The table logon, the record selection
    ''' formula and the report parameters are all set before the document is handed to the viewer.
    ''' </summary>
    Public Sub PrintCrystalReport()
        Dim cr2 As New ReportDocument
        Dim logoInfos As New TableLogOnInfos
        Dim logoInfo As New TableLogOnInfo
        Dim connectionInfo As New ConnectionInfo
        ' The report folder is found by dropping the last nine characters of the startup path and
        ' appending Reports\.
        cr2.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\BankBook.rpt")
        connectionInfo.ServerName = AppSettings.ServerName
        connectionInfo.DatabaseName = AppSettings.DatabaseName
        connectionInfo.UserID = "sa"
        connectionInfo.Password = AppSettings.Password
        Dim StrBnk As String = Nothing
        If FilterCombo2.Text <> "" Then
            StrBnk = " And {AccountsTbl.BnkNm} = '" & EscapeQuotes(FilterCombo2.Text) & "'"
        End If
        ' When both combos have text, this assignment replaces the bank filter, so only the
        ' account filter applies.
        If cmbCOA.Text <> "" Then
            StrBnk = " And {AccountsTbl.COANo} = '" & EscapeQuotes(cmbCOA.Text) & "'"
        End If
        ' The date bounds are inclusive, matching the Between range used in FillBalanceRows.
        cr2.RecordSelectionFormula = "{AccountsTbl.Dt} >= #" & Format(EndDatePicker.Value, "MM/dd/yyyy") & "# And {AccountsTbl.Dt} <= #" & Format(StartDatePicker.Value, "MM/dd/yyyy") & "#" & StrBnk
        cr2.Refresh()

        ' Applies the configured server, database and credentials to every table the report reads
        ' from.
        For Each oTable As CrystalDecisions.CrystalReports.Engine.Table In cr2.Database.Tables
            logoInfo = oTable.LogOnInfo
            logoInfo.ConnectionInfo = connectionInfo
            oTable.ApplyLogOnInfo(logoInfo)
        Next

        Dim PV As New ParameterValues
        Dim pdv As New ParameterDiscreteValue
        Dim PFields As New ParameterFields
        Dim PField As New ParameterField
        Dim PRange As New ParameterRangeValue

        ' The same discrete value object is reused for the three parameters. Each one gets its
        ' value set just before that parameter's current values are replaced.
        pdv.Value = EndDatePicker.Value
        Dim PFD1 As ParameterFieldDefinition = cr2.DataDefinition.ParameterFields("From")
        PV = PFD1.CurrentValues
        PV.Clear()
        PV.Add(pdv)
        PFD1.ApplyCurrentValues(PV)

        pdv.Value = StartDatePicker.Value
        Dim PFD2 As ParameterFieldDefinition = cr2.DataDefinition.ParameterFields("To")
        PV = PFD2.CurrentValues
        PV.Clear()
        PV.Add(pdv)
        PFD2.ApplyCurrentValues(PV)

        pdv.Value = AppSettings.UserName
        Dim PFD3 As ParameterFieldDefinition = cr2.DataDefinition.ParameterFields("Loginname")
        PV = PFD3.CurrentValues
        PV.Clear()
        PV.Add(pdv)
        PFD3.ApplyCurrentValues(PV)

        ' The viewer is pointed at the new report before the previous one is closed, so it never
        ' refers to a disposed document.
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = cr2
        If _lastReport IsNot Nothing Then
            _lastReport.Close()
            _lastReport.Dispose()
        End If
        _lastReport = cr2
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.CrystalReportViewer1.ParameterFieldInfo = PFields
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Works like PrintCrystalReport, but e names the .rpt file to load from the same Reports
    ''' folder.
    ''' </summary>
    Public Sub PrintCrystalReportFiltered(ByVal e As String)
        Dim cr2 As New ReportDocument
        Dim logoInfos As New TableLogOnInfos
        Dim logoInfo As New TableLogOnInfo
        Dim connectionInfo As New ConnectionInfo
        ' e becomes part of the file path as given, so it must be a bare report name without an
        ' extension.
        cr2.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & e & ".rpt")
        connectionInfo.ServerName = AppSettings.ServerName
        connectionInfo.DatabaseName = AppSettings.DatabaseName
        connectionInfo.UserID = "sa"
        connectionInfo.Password = AppSettings.Password
        Dim StrBnk As String = ""
        If FilterCombo2.Text <> "" Then
            StrBnk = " And {AccountsTbl.BnkNm} = '" & EscapeQuotes(FilterCombo2.Text) & "'"
        End If
        If cmbCOA.Text <> "" Then
            StrBnk = " And {AccountsTbl.COANo} = '" & EscapeQuotes(cmbCOA.Text) & "'"
        End If
        cr2.RecordSelectionFormula = "{AccountsTbl.Dt} >= #" & Format(EndDatePicker.Value, "MM/dd/yyyy") & "# And {AccountsTbl.Dt} <= #" & Format(StartDatePicker.Value, "MM/dd/yyyy") & "#" & StrBnk
        cr2.Refresh()

        For Each oTable As CrystalDecisions.CrystalReports.Engine.Table In cr2.Database.Tables
            logoInfo = oTable.LogOnInfo
            logoInfo.ConnectionInfo = connectionInfo
            oTable.ApplyLogOnInfo(logoInfo)
        Next

        Dim PV As New ParameterValues
        Dim pdv As New ParameterDiscreteValue
        Dim PFields As New ParameterFields
        Dim PField As New ParameterField
        Dim PRange As New ParameterRangeValue

        pdv.Value = EndDatePicker.Value
        Dim PFD1 As ParameterFieldDefinition = cr2.DataDefinition.ParameterFields("From")
        PV = PFD1.CurrentValues
        PV.Clear()
        PV.Add(pdv)
        PFD1.ApplyCurrentValues(PV)

        pdv.Value = StartDatePicker.Value
        Dim PFD2 As ParameterFieldDefinition = cr2.DataDefinition.ParameterFields("To")
        PV = PFD2.CurrentValues
        PV.Clear()
        PV.Add(pdv)
        PFD2.ApplyCurrentValues(PV)

        pdv.Value = AppSettings.UserName
        Dim PFD3 As ParameterFieldDefinition = cr2.DataDefinition.ParameterFields("Loginname")
        PV = PFD3.CurrentValues
        PV.Clear()
        PV.Add(pdv)
        PFD3.ApplyCurrentValues(PV)

        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = cr2
        If _lastReport IsNot Nothing Then
            _lastReport.Close()
            _lastReport.Dispose()
        End If
        _lastReport = cr2
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.CrystalReportViewer1.ParameterFieldInfo = PFields
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted literal, for example a'b
    ''' becomes a''b. Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function EscapeQuotes(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Writes a page header to the file number e with PrintLine. A is the count of pages already
    ''' printed. A is passed ByVal, so the increment only sets the page number printed here, and the
    ''' caller must keep its own count.
    ''' </summary>
    Public Sub WriteReceiptLines(ByVal e As Integer, ByVal A As Integer)
        ' The first page starts with no rule or form feed and takes its second line from the
        ' current row's ColBR cell.
        If A = 0 Then
            A += 1
            PrintLine(e, Chr(18))
            PrintLine(e, Space(5) & Strings.Left(AppSettings.UserName, 80))
            PrintLine(e, Space(5) & DetailGrid.CurrentRow.Cells("ColBR").Value)
            PrintLine(e, Chr(15))
            PrintLine(e, Space(5) & AppSettings.PadText("From :: " & EndDatePicker.Value & " To :: " & StartDatePicker.Value, 50, False) & AppSettings.PadText("Page Number :: " & A, 50, True))
        Else
            ' Later pages first close the previous page with a 101-character rule and a form feed
            ' (Chr(12)), then repeat the header using the ColS1 cell.
            PrintLine(e, Space(5) & StrDup(101, "_"))
            PrintLine(e, Chr(12))
            A += 1
            PrintLine(e, Chr(18))
            PrintLine(e, Space(5) & Strings.Left(AppSettings.UserName, 80))
            PrintLine(e, Space(5) & DetailGrid.CurrentRow.Cells("ColS1").Value)
            PrintLine(e, Chr(15))
            PrintLine(e, Space(5) & AppSettings.PadText("From :: " & EndDatePicker.Value & " To :: " & StartDatePicker.Value, 50, False) & AppSettings.PadText("Page Number :: " & A, 50, True))
        End If
    End Sub
End Class
