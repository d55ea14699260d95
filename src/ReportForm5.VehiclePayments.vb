' Records a customer payment against a vehicle and shows vehicle payment reports through either
' Stimulsoft or Crystal Reports, chosen by whether the report file name contains WINFORM.
' SaveButtonClick validates the chosen fee type, the amount and, when CheckBalance is "1", the
' remaining balance, then hands off to InsertRecord. InsertRecord writes the payment header and
' detail, refreshes the vehicle's totals and rebuilds the detail note. The three report methods
' share one pattern: the Stimulsoft path puts stored-procedure call text into report variables,
' while the Crystal path fills DataSets itself and copies them by column position into a
' TypedDataSet. All database work goes through the shared myDB instance, and the form's text boxes
' carry the numbers between the recalculation, save and report steps.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class ReportForm5
    Inherits Form

    ''' <summary>
    ''' Single data-access object shared by every query, command and fill in this class;
    ''' InsertRecord builds one parameterized command on it with CreateCommand and AddParameter
    ''' before ExecuteCommand, so those calls must stay together in that order.
    ''' </summary>
    Private myDB As New DataAccess3
    ''' <summary>
    ''' Scratch text for the statement being built; each method overwrites it before every call, so
    ''' its value carries nothing between calls.
    ''' </summary>
    Private sQuery As String
    ''' <summary>
    ''' Remembers whether OnLookupKeyPress already accepted a decimal point; one flag serves every
    ''' control wired to that handler, and it is reset whenever the sender's text holds no dot.
    ''' </summary>
    Private isDot As Boolean
    ''' <summary>
    ''' Fee-type rows read by InsertRecord at Label43.SelectedIndex, so its row order must match the
    ''' combo box items one for one.
    ''' </summary>
    Private dsFeeTypes As DataSet
    ''' <summary>
    ''' Compared with each payment detail's TypeID while InsertRecord rebuilds the note text.
    ''' </summary>
    Private currentTypeId As Integer
    ''' <summary>
    ''' Read as the first operand in RecalculateTotalsSecondary.
    ''' </summary>
    Friend Label34 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Fee-type selector; SaveButtonClick rejects SelectedIndex -1, and InsertRecord uses both its
    ''' index and its SelectedValue.
    ''' </summary>
    Friend Label43 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its Value is formatted with AppSettings.DateTimeFormat and passed to InsertRecord as
    ''' dateText.
    ''' </summary>
    Friend Label41 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Amount received; Val of its text is checked for zero, compared with the remaining balance
    ''' and used as both the detail amount and the Received/Debt adjustment.
    ''' </summary>
    Friend Label44 As System.Windows.Forms.TextBox

    Private Sub OnAmountKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter moves focus only when NameTextBox holds a nonzero number, because And converts
        ' CLng(Val(...)) to Boolean; "0" or non-numeric text (Val gives 0) keeps focus. And does
        ' not short-circuit, so the Val runs on every key.
        If e.KeyChar = Chr(13) And CLng(Val(NameTextBox.Text)) Then
            SendKeys.Send("{TAB}")
        End If
        ' Backspace bypasses the filter so the user can delete; any other key that Is_Numeric
        ' rejects is swallowed by replacing it with Chr(0).
        If e.KeyChar <> Chr(8) Then
            If Not AppSettings.Is_Numeric(Asc(e.KeyChar)) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub OnTextKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter acts like Tab so entry can move from field to field by keyboard.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub OnReferenceKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Same Enter-to-Tab behaviour as OnTextKeyPress.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub OnLookupKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            ' An empty field becomes "0" before focus leaves it, so the field is never left blank.
            If Trim(sender.Text) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If
        ' Backspace always passes untouched, and the dot logic below is skipped for it.
        If e.KeyChar = Chr(8) Then
            Exit Sub
        End If
        ' The check sees the text before this key is applied, so deleting the earlier dot frees
        ' the flag and a new dot can be typed.
        If Not sender.Text.Contains(".") Then
            isDot = False
        End If
        ' The first dot is accepted and recorded; a later dot falls through to the Is_Numeric
        ' filter below.
        If e.KeyChar = "."c And Not isDot Then
            isDot = True
            Exit Sub
        End If
        If Not AppSettings.Is_Numeric(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
        If Not AppSettings.Is_Numeric(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Shows the report file named by s, choosing the engine by the WINFORM marker in s; e and the
    ''' CustomerLookup value form the arguments of each query.
    ''' </summary>
    Public Sub ShowReport(e As Integer, ByVal s As String)
        If s.Contains("WINFORM") Then
            Dim myReport As New StiReport()
            ' The report path drops the last nine characters of Application.StartupPath and
            ' appends \Report\ plus s; for a 30-character startup path the first 21 characters are
            ' kept.
            myReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\Report\" & s)
            ' Compiling comes first because the connection strings are set on CompiledReport's
            ' dictionary.
            myReport.Compile()

            For Each db As StiSqlDatabase In myReport.CompiledReport.Dictionary.Databases
                ' Every SQL database in the report is pointed at the application's connection
                ' string, so the report reads the same server as the form.
                db.ConnectionString = AppSettings.ConnectionString
            Next

            myReport("CompanyName") = AppSettings.CompanyName
            ' Variables receive stored-procedure call text rather than data; e.g. e = 7 with
            ' CustomerLookup value 3 sets Param1 to "VMTPhieuChiSelectByAll 3,7".
            myReport("EmployeeName") = "VMTUserSelectByID " & AppSettings.UserId
            myReport("Param") = "VMTVehicleCatalogSelectByID " & e
            myReport("Param1") = "VMTPhieuChiSelectByAll " & Val(CustomerLookup.EditValue) & "," & e
            myReport("Param2") = "VMTPhieuChiSelectByID " & Val(CustomerLookup.EditValue) & "," & e
            ' Rendered before the viewer opens; False turns off the progress display.
            myReport.Render(False)
            myReport.Dictionary.Synchronize()

            Dim view As New ReportViewerForm("", Nothing, "", False)
            view.cr.Report = myReport
            view.cr.Refresh()
            ' Opened as an MDI child of SessionInfo.
            view.MdiParent = My.Forms.SessionInfo
            view.Show()

        Else
            Dim dt As New DataSet
            Dim dt2 As New DataSet
            Dim dt3 As New DataSet
            ' Crystal path: the form runs the same procedures itself and fills one DataSet per
            ' query; each must return at least one table, since Tables(0) is read below.
            sQuery = "VMTVehicleCatalogSelectByID " & e
            myDB.FillDataSet(sQuery, dt)

            sQuery = "VMTPhieuChiSelectByID " & Val(CustomerLookup.EditValue) & "," & e
            myDB.FillDataSet(sQuery, dt2)

            sQuery = "VMTPhieuChiSelectByAll " & Val(CustomerLookup.EditValue) & "," & e
            myDB.FillDataSet(sQuery, dt3)

            ' Rows are copied by column position, so each result's columns must line up with, and
            ' not outnumber, the typed table's columns; Rows(i) works because every typed table
            ' starts empty, so the i-th added row sits at index i.
            Dim ds As New TypedDataSet()
            For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
                ds.Tables("Vehicle").Rows.Add()
                For j As Integer = 0 To dt.Tables(0).Columns.Count - 1
                    ds.Tables("Vehicle").Rows(i)(j) = dt.Tables(0).Rows(i)(j)
                Next
            Next
            For i As Integer = 0 To dt2.Tables(0).Rows.Count - 1
                ds.Tables("PhieuChi").Rows.Add()
                For j As Integer = 0 To dt2.Tables(0).Columns.Count - 1
                    ds.Tables("PhieuChi").Rows(i)(j) = dt2.Tables(0).Rows(i)(j)
                Next
            Next
            For i As Integer = 0 To dt3.Tables(0).Rows.Count - 1
                ds.Tables("PhieuChiAll").Rows.Add()
                For j As Integer = 0 To dt3.Tables(0).Columns.Count - 1
                    ds.Tables("PhieuChiAll").Rows(i)(j) = dt3.Tables(0).Rows(i)(j)
                Next
            Next

            Dim crpt As ReportDocument
            crpt = New ReportDocument()
            crpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\Report\" & s)
            crpt.SetDataSource(ds)

            Dim paramValues As ParameterValues
            Dim curValue As ParameterDiscreteValue
            paramValues = New ParameterValues()
            curValue = New ParameterDiscreteValue()
            curValue.Value = AppSettings.CompanyName
            Dim paramField As ParameterFieldDefinition = crpt.DataDefinition.ParameterFields("CompanyName")
            ' Taking CurrentValues and clearing it replaces any earlier value, so CompanyName ends
            ' with exactly one discrete value, which ApplyCurrentValues commits to the report.
            paramValues = paramField.CurrentValues
            paramValues.Clear()
            paramValues.Add(curValue)
            paramField.ApplyCurrentValues(paramValues)

            ' The shared ReportConfig form's viewer shows the report, so each call replaces
            ' whatever it displayed before.
            My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = crpt
            My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
            My.Forms.ReportConfig.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same two-engine flow as ShowReport, but the queries take the _lookupCategory value and fetch
    ''' warehouse and incurrence data; exportPdf also writes the Stimulsoft report to a PDF file.
    ''' </summary>
    Public Sub ShowReportAndExport(e As Integer, ByVal s As String, exportPdf As Boolean)
        If s.Contains("WINFORM") Then
            Dim myReport As New StiReport()
            myReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\Report\" & s)
            myReport.Compile()

            For Each db As StiSqlDatabase In myReport.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.ConnectionString
            Next

            Dim dsGarage As New DataSet
            ' Only for company names containing this literal, the garage name and address come
            ' from the first row of the lookup keyed by Val(Label16.Text); an empty result raises
            ' an error at Rows(0).
            If AppSettings.CompanyName.Contains("OblaNix") Then
                sQuery = "OblaNixPhanQuyenSelect3 " & Val(Label16.Text)
                myDB.FillDataSet(sQuery, dsGarage)

                myReport("Garage") = dsGarage.Tables(0).Rows(0)("Name")
                myReport("DiaChi") = dsGarage.Tables(0).Rows(0)("Address")
            End If

            myReport("CompanyName") = AppSettings.CompanyName
            myReport("CompanyAddress") = AppSettings.CompanyAddress
            myReport("CompanyPhone") = AppSettings.CompanyPhone
            myReport("EmployeeName") = "VMTUserSelectByID " & AppSettings.UserId
            myReport("Param") = "VMTVehicleCatalogSelectByID " & e
            ' e.g. e = 7 and lookup value 2 give "VMTGETWAREHOUSE2 2,7".
            myReport("Param1") = "VMTGETWAREHOUSE2 " & Val(_lookupCategory.EditValue) & "," & e
            myReport("Param2") = "VMTIncurrenceInfoSelectByID " & Val(_lookupCategory.EditValue) & "," & e
            myReport.Render(False)
            myReport.Dictionary.Synchronize()

            Dim view As ReportViewerForm
            view = New ReportViewerForm("", Nothing, "", False)
            view.cr.Report = myReport
            view.cr.Refresh()
            view.MdiParent = My.Forms.SessionInfo
            view.Show()

            If exportPdf = True And exportPdf Then
                If Not System.IO.Directory.Exists("PDF") Then
                    ' The PDF folder is created under the startup path when needed.
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\PDF")
                End If

                ' The file is named from Label15's text, e.g. "A12" gives StartupPath\PDF\A12.pdf.
                Dim strFileName As String = Application.StartupPath & "\PDF\" & Label15.Text & ".pdf"

                view.cr.Report = myReport
                view.cr.Refresh()
                ' Exports the report rendered above, after the viewer has been shown.
                myReport.ExportDocument(StiExportFormat.Pdf, strFileName)
            End If

        Else
            Dim dt As New DataSet
            Dim dt2 As New DataSet
            Dim dt3 As New DataSet

            sQuery = "VMTVehicleCatalogSelectByID " & e
            myDB.FillDataSet(sQuery, dt)
            sQuery = "VMTGETWAREHOUSE2 " & Val(_lookupCategory.EditValue) & "," & e
            myDB.FillDataSet(sQuery, dt2)
            sQuery = "VMTIncurrenceInfoSelectByID " & Val(_lookupCategory.EditValue) & "," & e
            myDB.FillDataSet(sQuery, dt3)

            ' Warehouse and Incurrence are filled here in place of the PhieuChi tables used by
            ' ShowReport; the same positional copy rules apply.
            Dim ds As New TypedDataSet()
            For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
                ds.Tables("Vehicle").Rows.Add()
                For j As Integer = 0 To dt.Tables(0).Columns.Count - 1
                    ds.Tables("Vehicle").Rows(i)(j) = dt.Tables(0).Rows(i)(j)
                Next
            Next
            For i As Integer = 0 To dt2.Tables(0).Rows.Count - 1
                ds.Tables("Warehouse").Rows.Add()
                For j As Integer = 0 To dt2.Tables(0).Columns.Count - 1
                    ds.Tables("Warehouse").Rows(i)(j) = dt2.Tables(0).Rows(i)(j)
                Next
            Next
            For i As Integer = 0 To dt3.Tables(0).Rows.Count - 1
                ds.Tables("Incurrence").Rows.Add()
                For j As Integer = 0 To dt3.Tables(0).Columns.Count - 1
                    ds.Tables("Incurrence").Rows(i)(j) = dt3.Tables(0).Rows(i)(j)
                Next
            Next

            Dim crpt As ReportDocument
            crpt = New ReportDocument()
            crpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\Report\" & s)
            crpt.SetDataSource(ds)

            Dim paramValues As ParameterValues
            Dim curValue As ParameterDiscreteValue
            paramValues = New ParameterValues()
            curValue = New ParameterDiscreteValue()
            curValue.Value = AppSettings.CompanyName
            Dim paramField As ParameterFieldDefinition = crpt.DataDefinition.ParameterFields("CompanyName")
            paramValues = paramField.CurrentValues
            paramValues.Clear()
            paramValues.Add(curValue)
            paramField.ApplyCurrentValues(paramValues)

            My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = crpt
            My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
            My.Forms.ReportConfig.Show()
        End If
    End Sub

    ''' <summary>
    ''' Combined report that passes all five query texts (Param to Param4) to Stimulsoft, or fills
    ''' five DataSets for Crystal, mixing CustomerLookup-keyed payment queries with
    ''' _lookupCategory-keyed warehouse and incurrence queries.
    ''' </summary>
    Public Sub ShowSummaryReport(e As Integer, ByVal s As String)
        If s.Contains("WINFORM") Then
            Dim myReport As New StiReport()
            myReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\Report\" & s)
            myReport.Compile()

            For Each db As StiSqlDatabase In myReport.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.ConnectionString
            Next

            myReport("CompanyName") = AppSettings.CompanyName
            myReport("EmployeeName") = "VMTUserSelectByID " & AppSettings.UserId
            myReport("Param") = "VMTVehicleCatalogSelectByID " & e
            myReport("Param1") = "VMTPhieuChiSelectByID " & Val(CustomerLookup.EditValue) & "," & e
            myReport("Param2") = "VMTIncurrenceInfoSelectByID " & Val(_lookupCategory.EditValue) & "," & e
            myReport("Param3") = "VMTPhieuChiSelectByAll " & Val(CustomerLookup.EditValue) & "," & e
            myReport("Param4") = "VMTGETWAREHOUSE2 " & Val(_lookupCategory.EditValue) & "," & e
            myReport.Render(False)
            myReport.Dictionary.Synchronize()

            Dim view As New ReportViewerForm("", Nothing, "", False)
            view.cr.Report = myReport
            view.cr.Refresh()
            view.MdiParent = My.Forms.SessionInfo
            view.Show()

        Else
            Dim dt As New DataSet
            Dim dt2 As New DataSet
            Dim dt3 As New DataSet
            Dim dt4 As New DataSet
            Dim dt5 As New DataSet

            sQuery = "VMTVehicleCatalogSelectByID " & e
            myDB.FillDataSet(sQuery, dt)
            sQuery = "VMTPhieuChiSelectByID " & Val(CustomerLookup.EditValue) & "," & e
            myDB.FillDataSet(sQuery, dt2)
            sQuery = "VMTGETWAREHOUSE2 " & Val(_lookupCategory.EditValue) & "," & e
            myDB.FillDataSet(sQuery, dt3)
            sQuery = "VMTPhieuChiSelectByAll " & Val(CustomerLookup.EditValue) & "," & e
            ' Queries run in a different order from the table copies below, but each DataSet is
            ' matched by variable: dt5 goes to PhieuChiAll and dt4 to Incurrence.
            myDB.FillDataSet(sQuery, dt5)
            sQuery = "VMTIncurrenceInfoSelectByID " & Val(_lookupCategory.EditValue) & "," & e
            myDB.FillDataSet(sQuery, dt4)

            Dim ds As New TypedDataSet()
            For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
                ds.Tables("Vehicle").Rows.Add()
                For j As Integer = 0 To dt.Tables(0).Columns.Count - 1
                    ds.Tables("Vehicle").Rows(i)(j) = dt.Tables(0).Rows(i)(j)
                Next
            Next
            For i As Integer = 0 To dt2.Tables(0).Rows.Count - 1
                ds.Tables("PhieuChi").Rows.Add()
                For j As Integer = 0 To dt2.Tables(0).Columns.Count - 1
                    ds.Tables("PhieuChi").Rows(i)(j) = dt2.Tables(0).Rows(i)(j)
                Next
            Next
            For i As Integer = 0 To dt3.Tables(0).Rows.Count - 1
                ds.Tables("Warehouse").Rows.Add()
                For j As Integer = 0 To dt3.Tables(0).Columns.Count - 1
                    ds.Tables("Warehouse").Rows(i)(j) = dt3.Tables(0).Rows(i)(j)
                Next
            Next
            For i As Integer = 0 To dt5.Tables(0).Rows.Count - 1
                ds.Tables("PhieuChiAll").Rows.Add()
                For j As Integer = 0 To dt5.Tables(0).Columns.Count - 1
                    ds.Tables("PhieuChiAll").Rows(i)(j) = dt5.Tables(0).Rows(i)(j)
                Next
            Next
            For i As Integer = 0 To dt4.Tables(0).Rows.Count - 1
                ds.Tables("Incurrence").Rows.Add()
                For j As Integer = 0 To dt4.Tables(0).Columns.Count - 1
                    ds.Tables("Incurrence").Rows(i)(j) = dt4.Tables(0).Rows(i)(j)
                Next
            Next

            Dim crpt As ReportDocument
            crpt = New ReportDocument()
            crpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\Report\" & s)
            crpt.SetDataSource(ds)

            Dim paramValues As ParameterValues
            Dim curValue As ParameterDiscreteValue
            paramValues = New ParameterValues()
            curValue = New ParameterDiscreteValue()
            curValue.Value = AppSettings.CompanyName
            Dim paramField As ParameterFieldDefinition = crpt.DataDefinition.ParameterFields("CompanyName")
            paramValues = paramField.CurrentValues
            paramValues.Clear()
            paramValues.Add(curValue)
            paramField.ApplyCurrentValues(paramValues)

            My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = crpt
            My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
            My.Forms.ReportConfig.Show()
        End If
    End Sub

    ''' <summary>
    ''' sender is used late-bound, so it must expose Enabled, FocusedRowHandle and
    ''' DataController.RowCount; when nothing is focused (-1) and rows exist, the first row gets
    ''' focus so later reads of the focused row find one.
    ''' </summary>
    Private Sub RefreshButtonState(sender As Object, e As EventArgs)
        sender.Enabled = True
        If sender.FocusedRowHandle = -1 And sender.DataController.RowCount > 0 Then
            sender.FocusedRowHandle = 0
        End If
    End Sub

    Public Sub RecalculateTotalsPrimary()
        ' Worked example: CityTextBox 100 and CreatedTextBox 50 give Label14 150; EmailTextBox 20
        ' makes ContactTextBox 170; Label32 30 leaves Label13 at 140. Val treats blank or
        ' non-numeric text as 0.
        Label14.Text = CStr(Val(CityTextBox.Text) + Val(CreatedTextBox.Text))
        ContactTextBox.Text = Format(Val(Label14.Text) + Val(EmailTextBox.Text), AppSettings.NumberFormat)
        Label13.Text = CStr(Val(ContactTextBox.Text) - Val(Label32.Text))
    End Sub

    Public Sub RecalculateTotalsSecondary()
        ' Same three-step chain on the second set of fields: Label17 = Label34 + Label18, Label1 =
        ' Label17 + Label19 (formatted), LotTextBox = Label1 - BatchTextBox.
        Label17.Text = CStr(Val(Label34.Text) + Val(Label18.Text))
        Label1.Text = Format(Val(Label17.Text) + Val(Label19.Text), AppSettings.NumberFormat)
        LotTextBox.Text = CStr(Val(Label1.Text) - Val(BatchTextBox.Text))
    End Sub

    Private Sub SaveButtonClick(sender As Object, e As EventArgs)
        ' Each check stops the save and returns focus to the field at fault; nothing is written
        ' until all of them pass.
        If Label43.SelectedIndex = -1 Then
            MsgBox("Xin vui lòng chọn lại Loại!", MsgBoxStyle.Information)
            Label43.Focus()
            Exit Sub
        End If

        If Val(Label44.Text) = 0 Then
            MsgBox("Bạn chưa nhập số thu của khách!", MsgBoxStyle.Information)
            Label44.Focus()
            Exit Sub
        End If

        ' The remaining balance is fetched from the database for the vehicle ID in Label9 and
        ' overwrites Label13, so the comparison below uses the stored value, not the form's own
        ' calculation.
        sQuery = "VMTGetRemainByID " & Val(Label9.Text)
        Label13.Text = CStr(myDB.ExecuteScalar(sQuery))

        ' The cap applies only when CheckBalance is exactly "1"; e.g. with 500 remaining, 600 is
        ' refused and 500 is allowed.
        If AppSettings.CheckBalance = "1" AndAlso Val(Label44.Text) > Val(Label13.Text) Then
            MsgBox("Số tiền nhập vượt quá số còn lại!", MsgBoxStyle.Information)
            Label44.Focus()
            Exit Sub
        End If

        Dim dateRange As String = ""
        ' Builds two quoted date literals joined by a comma, ready to drop into VMTGetNextNumber's
        ' argument list as its second and third arguments.
        dateRange = "'" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "','" & Format(AppSettings.ToDate, AppSettings.DateFormat) & "'"

        ' A zero record ID is treated as not found and stops before any write.
        Dim recordId As Integer = GetRecordId("Code")
        If recordId = 0 Then
            MsgBox("Không tìm thấy phiếu!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Label9 holds the vehicle ID; Val then CInt turns blank text into 0.
        InsertRecord(CInt(Val(Label9.Text)), recordId, NameTextBox.Text, dateRange, Format(Label41.Value, AppSettings.DateTimeFormat))
        MsgBox("Lưu thành công!", MsgBoxStyle.Information)
        Label44.Clear()
        Label10.Clear()
        ' After saving, the amount fields are cleared, the report grid is rerun for the same
        ' vehicle and the selected record is reloaded.
        RunReport(AppSettings.DefaultFilter, CInt(Val(Label9.Text)))
        GridControl1.Focus()
        LoadSelectedRecord()
    End Sub

    ''' <summary>
    ''' Writes one payment for vehicle id: resolves the type from the selected fee kind, takes the
    ''' next number, inserts header and detail, refreshes the vehicle's totals and rewrites the
    ''' detail's note.
    ''' </summary>
    Public Sub InsertRecord(id As Integer, recordId As Integer, name As String, dateRange As String, dateText As String)
        ' Kind is an Object and is compared late-bound with the integers below.
        Dim kind As Object = dsFeeTypes.Tables(0).Rows(Label43.SelectedIndex)("Kind")
        Dim typeId As Integer = 0
        Dim customerId As Integer = 0
        Dim selectedType As Integer = 0

        ' Kinds 4 and 12 share one type lookup and 13 uses another; 14 is refused before any
        ' write. Any other kind leaves typeId, customerId and selectedType at 0, and the save goes
        ' on with those zeros.
        If kind = 4 OrElse kind = 12 Then
            sQuery = "VMTGetTypeIDByIncurrence " & Label43.SelectedValue
            typeId = CInt(myDB.ExecuteScalar(sQuery))
            customerId = CInt(CustomerLookup.EditValue)
            selectedType = CInt(Label43.SelectedValue)
        ElseIf kind = 13 Then
            sQuery = "VMTGetTypeIDByIncurrence2 " & Label43.SelectedValue
            typeId = CInt(myDB.ExecuteScalar(sQuery))
            customerId = CInt(CustomerLookup.EditValue)
            selectedType = CInt(Label43.SelectedValue)
        ElseIf kind = 14 Then
            MsgBox("Loại phí này không được phép lưu!", MsgBoxStyle.Information)
            Label43.Focus()
            Exit Sub
        End If

        Dim number As Integer = 0
        ' The number is asked for per type, date range and user; e.g. typeId 5 sends
        ' "VMTGetNextNumber 5," followed by the two quoted dates, a comma and the user ID.
        sQuery = "VMTGetNextNumber " & typeId & "," & dateRange & "," & AppSettings.UserId
        number = CInt(myDB.ExecuteScalar(sQuery))

        SaveRecord2(typeId, selectedType, customerId, number, id, dateText)

        sQuery = "VMTPaymentInsert " & typeId & "," & number & "," & AppSettings.UserId & ",'" & My.Computer.Name & "','" & AppSettings.UserName & "'"
        ' The header insert returns the new payment ID, which links the detail row below.
        Dim paymentId As Integer = CInt(myDB.ExecuteScalar(sQuery))

        ' Detail is written through a parameterized command; Status 0 means the note rebuild below
        ' lists this row without its Note.
        myDB.CreateCommand("VMTPaymentDetailInsert", CommandKind.StoredProcedure)
        myDB.AddParameter("@VehicleID", SqlDataType.Int, id, ParamDirection.Input, True)
        myDB.AddParameter("@PaymentID", SqlDataType.Int, paymentId, ParamDirection.Input, True)
        myDB.AddParameter("@TypeID", SqlDataType.Int, typeId, ParamDirection.Input, True)
        myDB.AddParameter("@Status", SqlDataType.Int, "0", ParamDirection.Input, True)
        myDB.AddParameter("@Amount", SqlDataType.Float, Val(Label44.Text), ParamDirection.Input, True)
        myDB.AddParameter("@Note", SqlDataType.VarChar, "Thu", ParamDirection.Input, True)
        myDB.AddParameter("@Description", SqlDataType.VarChar, "", ParamDirection.Input, True)
        myDB.ExecuteCommand()

        Dim total As Double = 0
        Dim paid As Double = 0
        Dim remain As Double = 0
        ' Modes 1, 2 and 3 of the same procedure give total, paid and remaining; they run after
        ' the detail insert, so the new row is already stored when they are read.
        sQuery = "VMTGetSumByVehicle " & id & ",1"
        total = CDbl(myDB.ExecuteScalar(sQuery))
        sQuery = "VMTGetSumByVehicle " & id & ",2"
        paid = CDbl(myDB.ExecuteScalar(sQuery))
        sQuery = "VMTGetSumByVehicle " & id & ",3"
        remain = CDbl(myDB.ExecuteScalar(sQuery))

        sQuery = "UPDATE VehicleCatalog SET Total = " & total & ", Paid = " & paid & ", Remain = " & remain & " WHERE VehicleID = " & id
        myDB.ExecuteNonQuery(sQuery)

        ' Applied after the totals overwrite, as one increment on Received and an equal decrement
        ' on Debt; e.g. entering 200 moves 200 from Debt to Received.
        sQuery = "UPDATE VehicleCatalog SET Received = Received + " & Val(Label44.Text) & ", Debt = Debt - " & Val(Label44.Text) & " WHERE VehicleID = " & id
        myDB.ExecuteNonQuery(sQuery)

        sQuery = "VMTGetDetailID " & Val(CustomerLookup.EditValue) & "," & recordId & "," & id
        ' Finds the detail row whose Note is rewritten below, from the customer, the record found
        ' by GetRecordId and the vehicle.
        Dim detailId As Integer = CInt(myDB.ExecuteScalar(sQuery))

        Dim dsDetail As DataSet = New DataSet()
        sQuery = "VMTPaymentDetailSelect " & id & ""
        myDB.FillDataSet(sQuery, dsDetail)

        Dim note As String = ""
        ' Every detail of the vehicle adds one entry, joined by "; ". Rows of currentTypeId or
        ' with Status 0 show "Name: Amount", and others add " - Note"; e.g. (Fee, 100, status 0)
        ' and (Tax, 50, status 1, note X) give "Fee: 100; Tax: 50 - X".
        For i As Integer = 0 To dsDetail.Tables(0).Rows.Count - 1
            If dsDetail.Tables(0).Rows(i)("TypeID") = currentTypeId Then
                ' Index 0 starts the string, so no leading separator appears.
                If i = 0 Then
                    note = dsDetail.Tables(0).Rows(i)("Name") & ": " & dsDetail.Tables(0).Rows(i)("Amount") & ""
                Else
                    note = note & "; " & dsDetail.Tables(0).Rows(i)("Name") & ": " & dsDetail.Tables(0).Rows(i)("Amount") & ""
                End If
            ElseIf dsDetail.Tables(0).Rows(i)("Status") = 0 Then
                If i = 0 Then
                    note = dsDetail.Tables(0).Rows(i)("Name") & ": " & dsDetail.Tables(0).Rows(i)("Amount") & ""
                Else
                    note = note & "; " & dsDetail.Tables(0).Rows(i)("Name") & ": " & dsDetail.Tables(0).Rows(i)("Amount") & ""
                End If
            Else
                If i = 0 Then
                    note = dsDetail.Tables(0).Rows(i)("Name") & ": " & dsDetail.Tables(0).Rows(i)("Amount") & " - " & dsDetail.Tables(0).Rows(i)("Note") & ""
                Else
                    note = note & "; " & dsDetail.Tables(0).Rows(i)("Name") & ": " & dsDetail.Tables(0).Rows(i)("Amount") & " - " & dsDetail.Tables(0).Rows(i)("Note") & ""
                End If
            End If
        Next

        ' Quotes are doubled so the note stays one SQL string literal, and the N prefix keeps
        ' Unicode text.
        sQuery = "UPDATE PaymentDetail SET Note = N'" & note.Replace("'", "''") & "' WHERE ID = " & detailId
        myDB.ExecuteNonQuery(sQuery)
        ' The archive box is unchecked once the insert has run to the end.
        ArchivedCheckBox.Checked = False
    End Sub

End Class
