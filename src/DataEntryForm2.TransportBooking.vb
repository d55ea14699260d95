' Drives a transport-booking entry form. Button handlers check the on-screen fields, then save,
' transfer, batch or delete records through stored procedures and SQL text held in the shared
' _sqlText, and finally reset the form and rerun the search. RefreshSummary totals the details
' grid into form-level sums. The Recalc methods use those sums to keep TotalTextBox equal to BF
' minus deduction, discount and fee, plus the extra charge. Each discount or fee input, when
' positive, zeroes the inputs that compete with it, so only one pricing method stays active. The
' report buttons act only when exactly one row is selected and the focused row's SoftwareBillNo
' matches the current record number.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class DataEntryForm2
    Inherits Form

    Dim DB As New DataAccess3
    ''' <summary>
    ''' Action equal to 1 switches the details-grid delete and the item lookup to their grid-only
    ''' behaviour. RateID must be non-zero before a save can go through. ColorState holds the back
    ''' colour a control had when it gained focus.
    ''' </summary>
    Dim Action As Integer
    Dim HeaderID As Integer
    Dim RateID As Integer
    Dim ColorState As Color
    Dim EntryType As String
    ''' <summary>
    ''' AMT through SC hold column sums of the details grid, computed by RefreshSummary. AMT, NT and
    ''' BF feed the Recalc methods, and BF is also lowered by hand when a row is removed from the
    ''' grid alone.
    ''' </summary>
    Dim AMT As Double
    Dim NT As Double
    Dim BF As Double
    Dim ST As Double
    Dim BR As Double
    Dim GT As Double
    Dim DD As Double
    Dim OC As Double
    Dim PP As Double
    Dim TX As Double
    Dim SC As Double

    ''' <summary>
    ''' The controls declared without New are Nothing until assigned, and the Recalc methods read
    ''' their Text, so they must be set before any Recalc runs.
    ''' </summary>
    Friend RecordNoLabel As New Label
    Friend VehicleComboBox As New ComboBox
    Friend InvoiceTextBox As New TextBox
    Friend DeductionTextBox As TextBox
    Friend RecordsGridView As GridView
    Friend SourceComboBox As New ComboBox
    Friend FeeTextBox As TextBox
    Friend DiscountTextBox As TextBox
    Friend DiscountPercentTextBox As TextBox
    Friend PiecesTextBox As TextBox

    ''' <summary>
    ''' Writes one transport entry through the stored procedure sprUpdateTransportManual after
    ''' ParseExpression runs. Quantity, route, vehicle and godown come from the arguments;
    ''' EntryType, the invoice text and AppSettings values fill the rest, and the remaining
    ''' parameters get fixed zeros or empty strings.
    ''' </summary>
    Public Sub InsertSale(ByVal TrID As Integer, ByVal RNTID As Integer, ByVal VHLID As Integer, ByVal GDNID As Integer, ByVal TrRate As Integer, ByVal TrDate As String, ByVal TrQTY As Double)
        Call ParseExpression()
        DB.SetCommand("sprUpdateTransportManual", CommandKind.StoredProcedure)
        DB.AddParameter("@TransDate", SqlDataType.DateTime, TrDate, ParamDirection.Input, True)
        DB.AddParameter("@Date", SqlDataType.DateTime, TrDate, ParamDirection.Input, True)
        DB.AddParameter("@TransID", SqlDataType.int, TrID, ParamDirection.Input, True)
        DB.AddParameter("@RenterID", SqlDataType.int, GDNID, ParamDirection.Input, True)
        DB.AddParameter("@OwnerID", SqlDataType.int, 0, ParamDirection.Input, True)
        DB.AddParameter("@Amount", SqlDataType.float, TrQTY, ParamDirection.Input, True)
        DB.AddParameter("@Route", SqlDataType.int, RNTID, ParamDirection.Input, True)
        DB.AddParameter("@Rate", SqlDataType.float, TrQTY, ParamDirection.Input, True)
        DB.AddParameter("@TransType", SqlDataType.int, VHLID, ParamDirection.Input, True)
        DB.AddParameter("@TRType", SqlDataType.varchar, EntryType, ParamDirection.Input, True)
        ' Trim drops leading and trailing spaces from the invoice number before it is sent.
        DB.AddParameter("@InvoiceNo", SqlDataType.varchar, Trim(InvoiceTextBox.Text), ParamDirection.Input, True)
        DB.AddParameter("@GodownID", SqlDataType.varchar, GDNID, ParamDirection.Input, True)
        DB.AddParameter("@Chargeable", SqlDataType.int, 0, ParamDirection.Input, True)
        DB.AddParameter("@InOut", SqlDataType.int, TrRate, ParamDirection.Input, True)
        DB.AddParameter("@TRCatagory", SqlDataType.varchar, "In", ParamDirection.Input, True)
        DB.AddParameter("@Month", SqlDataType.float, TrQTY, ParamDirection.Input, True)
        DB.AddParameter("@Bags", SqlDataType.float, 0, ParamDirection.Input, True)
        DB.AddParameter("@Payment", SqlDataType.float, 0, ParamDirection.Input, True)
        DB.AddParameter("@MonthChargeID", SqlDataType.varchar, 0, ParamDirection.Input, True)
        DB.AddParameter("@BillAmount", SqlDataType.int, 0, ParamDirection.Input, True)
        DB.AddParameter("@TMQTY", SqlDataType.int, 0, ParamDirection.Input, True)
        DB.AddParameter("@eRemarks", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' When NewEntry is "0" the row is marked "Manual" and dated with TrDate; any other value
        ' marks it "U" and sends a database NULL for @DateAdded.
        If AppSettings.NewEntry = "0" Then
            DB.AddParameter("@Status", SqlDataType.varchar, "Manual", ParamDirection.Input, True)
            DB.AddParameter("@DateAdded", SqlDataType.DateTime, TrDate, ParamDirection.Input, True)
        Else
            DB.AddParameter("@Status", SqlDataType.varchar, "U", ParamDirection.Input, True)
            DB.AddParameter("@DateAdded", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        DB.AddParameter("@AddedBy", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' AddedOn is sent as text in the configured date format with a 24-hour HH:mm:ss time
        ' appended.
        DB.AddParameter("@AddedOn", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        DB.AddParameter("@BranchID", SqlDataType.varchar, AppSettings.BranchCode, ParamDirection.Input, True)
        DB.AddParameter("@GUIDTransportID", SqlDataType.varchar, "", ParamDirection.Input, True)
        DB.AddParameter("@GUIDOrderID", SqlDataType.varchar, "", ParamDirection.Input, True)
        DB.AddParameter("@OneTimeTRID", SqlDataType.int, AppSettings.BranchID, ParamDirection.Input, True)
        DB.AddParameter("@SoftwareBillNo", SqlDataType.varchar, "N", ParamDirection.Input, True)
        DB.AddParameter("@Extra1", SqlDataType.float, 0, ParamDirection.Input, True)
        DB.AddParameter("@Extra2", SqlDataType.varchar, "", ParamDirection.Input, True)

        DB.Execute()
    End Sub
    ''' <summary>
    ''' Loads the named report file and points every database in the compiled report at the
    ''' application connection string. It then fills the heading and criteria variables for booking
    ''' id and renders the report. Depending on DirectPrint, the report is printed directly or shown
    ''' in an MDI child viewer.
    ''' </summary>
    Public Sub ExportReport(ByVal id As Integer, ByVal DirectPrint As Boolean, ByVal ExportToExcel As Boolean, ByVal RptName As String, ByVal OTR As Boolean)
        _sqlText = "select * from Tbl_TransportBooking where TransID = " & id

        Dim r As New StiReport
        ' The report folder is found by cutting the last nine characters off the startup path. A
        ' startup path of C:\App\bin\Debug becomes C:\App\, and the file is read from
        ' C:\App\Reports\RptName.
        r.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & RptName)
        ' The loop below edits the databases of CompiledReport, so Compile has to run first.
        r.Compile()
        Dim frm As ReportViewerForm
        For Each Source As StiSqlDatabase In r.CompiledReport.Dictionary.Databases
            Source.ConnectionString = AppSettings.ConnectionString
        Next
        r("Heading1") = AppSettings.CompanyName     'Company Name
        r("Criteria") = "TransID = " & id
        ' Val turns the category lookup value into a number, so a missing or non-numeric value
        ' shows as 0 in the bill details.
        r("BillDetails") = "Category : " & Val(CategoryLookUp.EditValue) & " , Bill No : " & id
        r("ReportName") = "Transport Booking No. " & id
        r("Heading2") = AppSettings.CompanyAddress
        r("Heading3") = AppSettings.CompanyPhone
        r("Heading4") = AppSettings.CompanyEmail
        r("Store") = 0
        ' Rendering happens after all variables are set, so the rendered pages carry them.
        r.Render(False)
        r.Dictionary.Synchronize()

        frm = New ReportViewerForm("", Nothing, "", DirectPrint)
        frm.ReportViewer.Report = r
        frm.ReportViewer.Refresh()
        frm.MdiParent = My.Forms.SessionInfo
        ' With DirectPrint the report goes straight to the printer and the viewer form is never
        ' shown, even though it was created and configured.
        If DirectPrint Then
            r.Print(True)
            Exit Sub
        End If
        frm.Show()
    End Sub

    ''' <summary>
    ''' Checks the vehicle and quantity, compares the quantity with the total already booked for
    ''' this record and requires a rate. It then saves through SaveItems and refreshes the search
    ''' and the form.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The vehicle is checked first, then a non-zero quantity. Val returns 0 for empty or
        ' non-numeric text, so such input is rejected as missing.
        If VehicleComboBox.SelectedIndex = -1 Then
            MsgBox("Please select the Vehicle No from list.", MsgBoxStyle.Information)
            VehicleComboBox.Focus()
            Exit Sub
        ElseIf Val(QuantityBox.Text) = 0 Then
            MsgBox("Please enter the Quantity", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        ElseIf VehicleComboBox.SelectedIndex = -1 And Val(QuantityBox.Text) > 0 Then
            MsgBox("You have wrong Vehicle number no. with invalid quantity.", MsgBoxStyle.Information)
            VehicleComboBox.Focus()
            Exit Sub
        End If
        Dim Currentqty As Double = 0
        ' Currentqty is the sum of Month over the Trn_Transport rows whose TransType equals the
        ' record number, or 0 when there are none.
        _sqlText = "select isnull(sum(Month),0) as QTY from Trn_Transport where TransType = " & Val(RecordNoLabel.Text)
        Currentqty = CDbl(DB.ExecuteScalar(_sqlText))

        ' When AllowExcessQuantity is "0" the new quantity may not exceed that total. With 40
        ' already booked, entering 50 is refused, while 40 or less goes through.
        If AppSettings.AllowExcessQuantity = "0" Then
            If Val(QuantityBox.Text) > Val(Currentqty) Then
                MsgBox("Increase in quantity is restricted by the system.", MsgBoxStyle.Information)
                QuantityBox.Focus()
                Exit Sub
            End If
        End If
        Dim DateRange As String = ""
        ' The date window is built from the configured FromDate and ToDate in SqlDateFormat and
        ' handed to SaveItems as a ready condition on EntryDate.
        DateRange = "EntryDate between '" & Format(AppSettings.FromDate, AppSettings.SqlDateFormat) & "' and '" & Format(AppSettings.ToDate, AppSettings.SqlDateFormat) & "'"
        If RateID = 0 Then
            MsgBox("Please set the rate first.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' RecordNoLabel holds the record number as text; Val followed by CInt turns it into the
        ' integer id, giving 0 for an empty label.
        SaveItems(CInt(Val(RecordNoLabel.Text)), RateID, AmountTextBox.Text, DateRange, DatePicker.Text)
        MsgBox("The data has been saved successfully", MsgBoxStyle.Information)
        QuantityBox.Clear()
        InvoiceTextBox.Clear()
        ' The search reruns with the saved data after the quantity and invoice inputs are cleared,
        ' and before ResetForm runs.
        Call RunSearch(AppSettings.DefaultFilter, CInt(Val(RecordNoLabel.Text)))
        DetailGrid.Focus()
        Call ResetForm()
    End Sub

    ''' <summary>
    ''' Prints the invoice report for the current record through PrintReport with
    ''' AppSettings.InvoiceReportName. The same single-row and SoftwareBillNo checks apply as for
    ''' the other report buttons.
    ''' </summary>
    Private Sub OnEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RecordsGridView.SelectedRowsCount = 1 Then
            ' The cell value comes back as Object and is compared late-bound with the numeric
            ' record number, so the comparison is numeric.
            If RecordsGridView.GetFocusedRowCellValue("SoftwareBillNo") = Val(RecordNoLabel.Text) Then
                Call PrintReport(CInt(Val(RecordNoLabel.Text)), AppSettings.InvoiceReportName)
            Else
                MsgBox("You do not have a choice to show the Report.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the back colour of whichever control raised the event; sender is late-bound, so it must
    ''' expose a BackColor property.
    ''' </summary>
    Private Sub MarkAquamarine(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.Aquamarine
    End Sub
    ''' <summary>
    ''' On focus, a TextBox, ComboBox or LookUpEdit saves its previous back colour in ColorState and
    ''' turns light green. Combo boxes also drop down their list and lookups open their popup. Other
    ''' control types are left untouched.
    ''' </summary>
    Private Sub OnControlEntered(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is TextBox Then
            Dim t As TextBox
            t = CType(sender, TextBox)
            ColorState = t.BackColor
            t.BackColor = Color.LightGreen
        ElseIf TypeOf sender Is ComboBox Then
            Dim t As ComboBox
            t = CType(sender, ComboBox)
            ColorState = t.BackColor
            t.BackColor = Color.LightGreen
            t.DroppedDown = True
        ElseIf TypeOf sender Is LookUpEdit Then
            Dim t As LookUpEdit
            t = CType(sender, LookUpEdit)
            ColorState = t.BackColor
            t.BackColor = Color.LightGreen
            t.ShowPopup()
        End If

    End Sub

    ''' <summary>
    ''' Opens the TransportBooking report in the viewer (DirectPrint False) for the current record.
    ''' This happens only when exactly one row is selected and its SoftwareBillNo equals the record
    ''' number.
    ''' </summary>
    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If RecordsGridView.SelectedRowsCount = 1 Then
            If RecordsGridView.GetFocusedRowCellValue("SoftwareBillNo") = Val(RecordNoLabel.Text) Then
                Call ExportReport(CInt(Val(RecordNoLabel.Text)), False, True, "TransportBooking", False)
            Else
                MsgBox("You do not have a choice to show the Report.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same checks as the print button but passes DirectPrint True, so ExportReport sends
    ''' the report straight to the printer instead of showing the viewer.
    ''' </summary>
    Private Sub OnExportClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If RecordsGridView.SelectedRowsCount = 1 Then
            If RecordsGridView.GetFocusedRowCellValue("SoftwareBillNo") = Val(RecordNoLabel.Text) Then
                Call ExportReport(CInt(Val(RecordNoLabel.Text)), True, True, "TransportBooking", False)
            Else
                MsgBox("You do not have a choice to show the Report.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires an account, a type and a non-zero value in RemarksTextBox. It then writes a
    ''' transfer header with the next free ID and refreshes the form.
    ''' </summary>
    Private Sub OnTransferClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If SourceComboBox.SelectedIndex = -1 Then
            MsgBox("Please select the Account from list.", MsgBoxStyle.Information)
            SourceComboBox.Focus()
            Exit Sub
        End If
        If TypeComboBox.SelectedIndex = -1 Then
            MsgBox("Please select the Type from list.", MsgBoxStyle.Information)
            TypeComboBox.Focus()
            Exit Sub
        End If
        If Val(RemarksTextBox.Text) = 0 Then
            MsgBox("Please enter the value", MsgBoxStyle.Information)
            RemarksTextBox.Focus()
            Exit Sub
        End If
        Dim DateRange As String = ""
        DateRange = "EntryDate between '" & Format(AppSettings.FromDate, AppSettings.SqlDateFormat) & "' and '" & Format(AppSettings.ToDate, AppSettings.SqlDateFormat) & "'"
        Dim NewID As Integer = 0
        ' The next ID is the highest ID for this HeaderID, date window and branch, plus one. An
        ' empty range starts at 1, and existing IDs 1 to 7 give 8.
        _sqlText = "select isnull(max(ID),0) + 1 from Tbl_Transfer where HeaderID = " & HeaderID & " and " & DateRange & " and BranchID = " & AppSettings.BranchID
        NewID = CInt(DB.ExecuteScalar(_sqlText))
        ' The date goes to InsertHeader as text in AppSettings.DateFormat, and the record number
        ' goes as the integer read from RecordNoLabel.
        InsertHeader(HeaderID, CInt(SourceComboBox.SelectedValue), CInt(TypeComboBox.SelectedValue), NewID, CInt(Val(RecordNoLabel.Text)), Format(HistoryDatePicker.Value, AppSettings.DateFormat))
        MsgBox("The data has been saved successfully", MsgBoxStyle.Information)
        RemarksTextBox.Clear()
        DescriptionTextBox.Clear()
        Call RunSearch(AppSettings.DefaultFilter, CInt(Val(RecordNoLabel.Text)))
        RecordsGridView.Focus()
        Call ResetForm()
    End Sub

    ''' <summary>
    ''' Opens the sending combo's list and, if nothing is selected but items exist, selects the
    ''' first one; an empty list stays unselected. sender is late-bound and must behave like a
    ''' ComboBox.
    ''' </summary>
    Private Sub OnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Shows the detail report through PrintReportWithOptions with AppSettings.DetailReportName and
    ''' False. The same single-row and SoftwareBillNo checks apply as for the other report handlers.
    ''' </summary>
    Private Sub OnEditDetailClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If RecordsGridView.SelectedRowsCount = 1 Then
            If RecordsGridView.GetFocusedRowCellValue("SoftwareBillNo") = Val(RecordNoLabel.Text) Then
                Call PrintReportWithOptions(CInt(Val(RecordNoLabel.Text)), AppSettings.DetailReportName, False)
            Else
                MsgBox("You do not have a choice to show the Report.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads CategoryLookUp from Tbl_Godown when the customer lookup is validated. A customer
    ''' whose Role column is "Pvt" gets only the godowns with its PartyID; any other customer gets
    ''' all godowns of the current branch, sorted by name. In both cases the item at index 1 is then
    ''' selected.
    ''' </summary>
    Private Sub OnLookUpValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If CustomerLookUp.GetColumnValue("Role") = "Pvt" Then
            Call LoadCodeLookUp(CategoryLookUp, "select GstNo,GodownName as Name from Tbl_Godown where PartyID = " & Val(CustomerLookUp.GetColumnValue("ID")), "---Select Vehicle No---")
            CategoryLookUp.ItemIndex = 1
        Else
            Call LoadCodeLookUp(CategoryLookUp, "select GstNo,GodownName  as Name from Tbl_Godown where  BranchID = " & AppSettings.BranchID & " Order By GodownName", "Select Vehicle No")
            CategoryLookUp.ItemIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' F2 opens the customer list; F5 reloads it from Tbl_Transporter ordered by name and then
    ''' opens it. Other keys do nothing.
    ''' </summary>
    Private Sub OnCustomerKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2 : CustomerLookUp.ShowPopup()
            Case Keys.F5
                Call LoadCustomerLookUp(CustomerLookUp, "select TransporterID as ID,TransporterName as Name from Tbl_Transporter Order By TransporterName", "--Select Transporter--")
                CustomerLookUp.ShowPopup()
        End Select

    End Sub

    ''' <summary>
    ''' F2 opens the category list; F5 reloads it with the branch's godowns, using the same query as
    ''' the non-"Pvt" path of OnLookUpValidating, and then opens it.
    ''' </summary>
    Private Sub OnLedgerKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2 : CategoryLookUp.ShowPopup()
            Case Keys.F5
                Call LoadCodeLookUp(CategoryLookUp, "select GstNo,GodownName  as Name from Tbl_Godown where  BranchID = " & AppSettings.BranchID & " Order By GodownName", "---Select Vehicle No---")
                CategoryLookUp.ShowPopup()
        End Select
    End Sub

    ''' <summary>
    ''' F2 opens the broker list; F5 reloads the brokers of the current branch ordered by name and
    ''' then opens it.
    ''' </summary>
    Private Sub OnSupplierKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2 : SupplierLookUp.ShowPopup()
            Case Keys.F5
                Call LoadCodeLookUp(SupplierLookUp, "select BrokerID as ID,BrokerName as Name from Tbl_Broker where BranchID = " & AppSettings.BranchID & " Order By BrokerName", "-Select Broker-")
                SupplierLookUp.ShowPopup()
        End Select
    End Sub

    ''' <summary>
    ''' Requires a positive value in DetailsLookUp and sets ProcessMode to "Process" before opening
    ''' ProcessForm modally. The summary is recomputed after the dialog closes, so the totals match
    ''' the grid as it stands afterwards.
    ''' </summary>
    Private Sub OnProcessClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(DetailsLookUp.EditValue) <= 0 Then
            MsgBox("Please select the record first.", MsgBoxStyle.Information)
            DetailsLookUp.Focus()
            Exit Sub
        End If
        AppSettings.ProcessMode = "Process"
        My.Forms.ProcessForm.ShowDialog()
        Call RefreshSummary()
    End Sub

    ''' <summary>
    ''' Recomputes the column sums from the rows of the details grid, then runs every Recalc method
    ''' in a fixed order to rebuild TotalTextBox.
    ''' </summary>
    Public Sub RefreshSummary()
        Dim DT As DataTable
        ' The grid's DataSource must be a DataView. ToTable copies the rows of that view, so
        ' Compute works on what the view exposes.
        DT = CType(DetailsGridView.DataSource, DataView).ToTable()
        ' With no rows the sums are not reset and keep their earlier values, so the Recalc calls
        ' below work on those values.
        If DT.Rows.Count > 0 Then
            AMT = Val(DT.Compute("Sum(Amount)", ""))
            NT = Val(DT.Compute("Sum(NetTotal)", ""))
            BF = Val(DT.Compute("Sum(BasicFair)", ""))
            ST = Val(DT.Compute("Sum(ServiceTax)", ""))
            BR = Val(DT.Compute("Sum(TransportCharge)", ""))
            DD = Val(DT.Compute("Sum(Deduction)", ""))
            PP = Val(DT.Compute("Sum(PPCharge)", ""))
            SC = Val(DT.Compute("Sum(Shipping)", ""))
            TX = Val(DT.Compute("Sum(Tax)", ""))
            OC = Val(DT.Compute("Sum(OtherCharges)", ""))
            GT = Val(DT.Compute("Sum(GrandTotal)", ""))
            AppSettings.SetGridFormat(DetailsGridView, "{Rows}")
            ' The Amount column footer is switched to a row count, displayed as a plain number.
            DetailsGridView.Columns("Amount").SummaryItem.SummaryType = SummaryItemType.Count
            DetailsGridView.Columns("Amount").SummaryItem.DisplayFormat = "{0}"
            DetailsGridView.OptionsView.ColumnAutoWidth = False
            DetailsGridView.BestFitColumns()
        End If
        ' Order matters here. Pieces and discount percent set the discount first; if fee and
        ' discount are then both positive, the fee and its rate inputs are cleared, so the
        ' tax-rate and fee-percent steps find nothing to apply. Deduction runs before shipping, so
        ' when both are positive the extra charge is zeroed and the shipping step becomes a no-op.
        Call RecalcByPieces()
        Call RecalcByDiscountPercent()
        Call RecalcByFeeAndDiscount()
        Call RecalcByTaxRate()
        Call RecalcByFeePercent()
        Call RecalcByTaxAndDiscount()
        Call RecalcFromDeduction()
        Call RecalcFromShipping()

    End Sub
    ''' <summary>
    ''' When PiecesTextBox is positive, the discount becomes AMT times the pieces (AMT 12 with 5
    ''' pieces gives 60). The discount-percent, tax-rate, fee-percent and fee inputs are then
    ''' zeroed; the total is rebuilt in either case.
    ''' </summary>
    Public Sub RecalcByPieces()
        If Val(PiecesTextBox.Text) > 0 Then
            DiscountTextBox.Text = AMT * Val(PiecesTextBox.Text)
            DiscountPercentTextBox.Text = 0
            DetailsTextBox5.Text = 0
            ContactTextBox.Text = 0
            FeeTextBox.Text = 0
        End If
        ' Total = BF − deduction − discount − fee + extra, to two decimals. BF 1000, deduction 50,
        ' discount 60, fee 0 and extra 10 give 900.00.
        TotalTextBox.Text = Format(BF - Val(DeductionTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text) + Val(ExtraTextBox.Text), "0.00")
    End Sub
    ''' <summary>
    ''' A positive percentage becomes a discount on NT: NT 2500 at 4 percent gives 100.00. The
    ''' pieces, tax-rate, fee-percent and fee inputs are zeroed so that only this discount applies.
    ''' </summary>
    Public Sub RecalcByDiscountPercent()
        If Val(DiscountPercentTextBox.Text) > 0 Then
            DiscountTextBox.Text = Format(NT * Val(DiscountPercentTextBox.Text) / 100, "0.00")
            PiecesTextBox.Text = 0
            DetailsTextBox5.Text = 0
            ContactTextBox.Text = 0
            FeeTextBox.Text = 0
        End If
        TotalTextBox.Text = Format(BF - Val(DeductionTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text) + Val(ExtraTextBox.Text), "0.00")

    End Sub
    ''' <summary>
    ''' A positive DetailsTextBox5 value sets the fee to AMT times that value (AMT 12 times 2.5
    ''' gives 30) and clears the fee percent and all discount inputs.
    ''' </summary>
    Public Sub RecalcByTaxRate()
        If Val(DetailsTextBox5.Text) > 0 Then
            FeeTextBox.Text = AMT * Val(DetailsTextBox5.Text)
            ContactTextBox.Text = 0
            PiecesTextBox.Text = 0
            DiscountPercentTextBox.Text = 0
            DiscountTextBox.Text = 0
        End If
        TotalTextBox.Text = Format(BF - Val(DeductionTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text) + Val(ExtraTextBox.Text), "0.00")

    End Sub
    ''' <summary>
    ''' A positive ContactTextBox percentage sets the fee to that share of NT (NT 2500 at 2 percent
    ''' gives 50.00) and clears the DetailsTextBox5 rate and all discount inputs.
    ''' </summary>
    Public Sub RecalcByFeePercent()
        If Val(ContactTextBox.Text) > 0 Then
            FeeTextBox.Text = Format(NT * Val(ContactTextBox.Text) / 100, "0.00")
            DetailsTextBox5.Text = 0
            PiecesTextBox.Text = 0
            DiscountPercentTextBox.Text = 0
            DiscountTextBox.Text = 0
        End If
        TotalTextBox.Text = Format(BF - Val(DeductionTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text) + Val(ExtraTextBox.Text), "0.00")

    End Sub
    ''' <summary>
    ''' When fee and discount are both positive, the fee and its two rate inputs are zeroed, so the
    ''' discount takes precedence.
    ''' </summary>
    Public Sub RecalcByFeeAndDiscount()
        If Val(FeeTextBox.Text) > 0 And Val(DiscountTextBox.Text) > 0 Then
            DetailsTextBox5.Text = 0
            ContactTextBox.Text = 0
            FeeTextBox.Text = 0
        End If
        TotalTextBox.Text = Format(BF - Val(DeductionTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text) + Val(ExtraTextBox.Text), "0.00")
        ' A positive discount sends a Tab keystroke, which moves focus to the next control in tab
        ' order.
        If Val(DiscountTextBox.Text) > 0 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Mirror rule: when fee and discount are both positive, the discount and its inputs are
    ''' zeroed, so the fee takes precedence. Inside RefreshSummary this runs after
    ''' RecalcByFeeAndDiscount, which has already cleared the fee side.
    ''' </summary>
    Public Sub RecalcByTaxAndDiscount()
        If Val(FeeTextBox.Text) > 0 And Val(DiscountTextBox.Text) > 0 Then
            PiecesTextBox.Text = 0
            DiscountPercentTextBox.Text = 0
            DiscountTextBox.Text = 0
        End If
        TotalTextBox.Text = Format(BF - Val(DeductionTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text) + Val(ExtraTextBox.Text), "0.00")

    End Sub

    ''' <summary>
    ''' Each Validating handler below reruns its Recalc method when the field loses focus. None of
    ''' them sets e.Cancel, so focus always moves on.
    ''' </summary>
    Private Sub OnPiecesValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Call RecalcByPieces()
    End Sub
    Private Sub OnDiscountPercentValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Call RecalcByDiscountPercent()
    End Sub
    Private Sub OnTaxRateValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Call RecalcByTaxRate()
    End Sub
    Private Sub OnFeePercentValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Call RecalcByFeePercent()
    End Sub
    Private Sub OnFeeValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Call RecalcByFeeAndDiscount()
    End Sub
    Private Sub OnDiscountValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Call RecalcByTaxAndDiscount()
    End Sub
    ''' <summary>
    ''' Delete removes the focused details row and F2 renames the focused column. Negative row
    ''' handles are ignored, so nothing happens without a focused data row.
    ''' </summary>
    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If DetailsGridView.FocusedRowHandle < 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Delete
                ' With Action = 1 the row is removed only from the grid and BF is reduced by its
                ' BasicFair. Nothing is written to the database.
                If Action = 1 Then
                    If MsgBox("Do you want to delete this Record from Grid ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        BF = CDbl(BF - DetailsGridView.GetFocusedRowCellValue("BasicFair"))
                        TotalTextBox.Text = Format(BF - Val(DeductionTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text) + Val(ExtraTextBox.Text), "0.00")
                        DetailsGridView.DeleteRow(DetailsGridView.FocusedRowHandle)
                    End If
                Else
                    ' Outside Action 1, a rate can be deleted only if no Trn_Transport quantity is
                    ' booked against it. This is found by summing Month where BillNo equals the
                    ' row's RateID.
                    _sqlText = "select isnull(sum(Month),0) as QTY from Trn_Transport where BillNo = " & Val(DetailsGridView.GetFocusedRowCellValue("RateID"))
                    If DB.ExecuteScalar(_sqlText) > 0 Then
                        MsgBox("You have Bill Registered with this Rates, So, You can not Delete it", MsgBoxStyle.Information)
                        Exit Sub
                    ElseIf MsgBox("Are you sure that you want to Delete Rate of ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' After the database delete, the grid row is removed before
                        ' RefreshSummary, so the new sums leave it out. SaveRecord, ResetForm and
                        ' a search with id 0 then run in that order.
                        _sqlText = "Delete from Tbl_Rate_Detail where RateID = " & Val(DetailsGridView.GetFocusedRowCellValue("RateID"))
                        DB.ExecuteQuery(_sqlText)
                        DetailsGridView.DeleteRow(DetailsGridView.FocusedRowHandle)
                        Call RefreshSummary()
                        Call SaveRecord()
                        Call ResetForm()
                        Call RunSearch(AppSettings.DefaultFilter, 0)
                    End If
                End If
            Case Keys.F2
                ' Cancelling the input box returns an empty string, which leaves the caption as
                ' it is.
                Dim newCaption As String = InputBox("Enter the Column Caption", "Caption", DetailsGridView.FocusedColumn.FieldName)
                If newCaption <> "" Then DetailsGridView.FocusedColumn.Caption = newCaption
        End Select
    End Sub
    ''' <summary>
    ''' Sets the back colour of the control being left to white; sender is late-bound and must have
    ''' BackColor.
    ''' </summary>
    Private Sub OnControlLeft(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' A positive deduction zeroes the extra charge and rebuilds the total. With zero deduction
    ''' nothing changes, including the total.
    ''' </summary>
    Public Sub RecalcFromDeduction()
        If Val(DeductionTextBox.Text) > 0 Then
            ExtraTextBox.Text = 0
            TotalTextBox.Text = Format(BF - Val(DeductionTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text) + Val(ExtraTextBox.Text), "0.00")
        End If
    End Sub
    ''' <summary>
    ''' A positive extra charge zeroes the deduction, so the formula here leaves it out. BF 1000,
    ''' extra 25, discount 0 and fee 40 give 985.00.
    ''' </summary>
    Public Sub RecalcFromShipping()
        If Val(ExtraTextBox.Text) > 0 Then
            DeductionTextBox.Text = 0
            TotalTextBox.Text = Format(BF + Val(ExtraTextBox.Text) - Val(DiscountTextBox.Text) - Val(FeeTextBox.Text), "0.00")
        End If
    End Sub
    Private Sub OnDeductionValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Call RecalcFromDeduction()
    End Sub
    Private Sub OnShippingValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Call RecalcFromShipping()
    End Sub
    ''' <summary>
    ''' F2 on the records grid asks for a new caption for the focused column, prefilled with its
    ''' field name; an empty reply keeps the old caption.
    ''' </summary>
    Private Sub OnGridViewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("Enter the Column Caption", "Caption", RecordsGridView.FocusedColumn.FieldName)
            If newCaption <> "" Then RecordsGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub
    ''' <summary>
    ''' F2 opens the item list; F5 reloads all items from Tbl_Item ordered by name and then opens
    ''' it.
    ''' </summary>
    Private Sub OnItemLookUpKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2 : ItemLookUp.ShowPopup()
            Case Keys.F5
                Call LoadItemLookUp(ItemLookUp, "select ItemID as ID,ItemName as Name from Tbl_Item Order By ItemName", "--Select Item--")
                ItemLookUp.ShowPopup()
        End Select
    End Sub
    ''' <summary>
    ''' Requires a chosen item and refuses one equal to the DetailsLookUp value. When Action is 1 it
    ''' loads the item's summed Amount for the period, and it copies the item's Email column. The
    ''' messages do not set e.Cancel, so focus still leaves the field.
    ''' </summary>
    Private Sub OnItemLookUpValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ItemLookUp.Text = "" Then
            MsgBox("Please select the Item first.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If ItemLookUp.EditValue = DetailsLookUp.EditValue Then
            MsgBox("The Item and the Record can not be the same.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Action = 1 AndAlso ItemLookUp.Text <> "" Then
            ' Apostrophes in the item name are doubled so the name stays inside the SQL string
            ' literal. The sum is limited to the configured date window and branch, and is 0 when
            ' nothing matches.
            _sqlText = "select isnull(sum(Amount),0) from Tbl_Rate_Detail where ItemName = '" & Replace(ItemLookUp.Text, "'", "''") & "' and EntryDate between '" & Format(AppSettings.FromDate, AppSettings.SqlDateFormat) & "' and '" & Format(AppSettings.ToDate, AppSettings.SqlDateFormat) & "' and BranchID = " & AppSettings.BranchID & ""
            AmountTextBox.Text = CStr(DB.ExecuteScalar(_sqlText))
        End If
        EmailTextBox.Text = CStr(ItemLookUp.GetColumnValue("Email"))
    End Sub
    ''' <summary>
    ''' F2 opens the project list; F5 reloads the projects for AppSettings.ProjectCode but does not
    ''' open the popup.
    ''' </summary>
    Private Sub OnProjectKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2 : DetailsLookUp.ShowPopup()
            Case Keys.F5
                Call LoadDetailsLookUp(DetailsLookUp, "select ID,Name from Tbl_Project where ProjectCode = '" & AppSettings.ProjectCode & "'", "--Select Project--")
        End Select
    End Sub
    ''' <summary>
    ''' Opens SettingsForm modally, setting SettingsMode first, and only when a record number above
    ''' zero is shown.
    ''' </summary>
    Private Sub OnShowSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Val(RecordNoLabel.Text) > 0 Then
            AppSettings.SettingsMode = "Settings"
            My.Forms.SettingsForm.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern for OptionsForm, setting currentMode to "Options" before the dialog
    ''' opens.
    ''' </summary>
    Private Sub OnShowOptionsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Val(RecordNoLabel.Text) > 0 Then
            AppSettings.currentMode = "Options"
            My.Forms.OptionsForm.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Creates a new batch for the current record through sprInsertBatch, then stamps each details
    ''' row's rate with that batch number.
    ''' </summary>
    Private Sub OnSubmitBatchClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Val(RecordNoLabel.Text) = 0 Then
            MsgBox("Please select the record first.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The batch number is the highest BatchID for this user within the date window, plus one;
        ' it is 1 when the user has no batches yet.
        _sqlText = "select isnull(max(BatchID),0) + 1 from Tbl_Batch where EntryDate between '" & Format(AppSettings.FromDate, AppSettings.SqlDateFormat) & "' and '" & Format(AppSettings.ToDate, AppSettings.SqlDateFormat) & "' and UserID = " & AppSettings.UserID
        Dim BatchID As Integer = CInt(DB.ExecuteScalar(_sqlText))
        DB.SetCommand("sprInsertBatch", CommandKind.StoredProcedure)
        DB.AddParameter("@BatchID", SqlDataType.int, BatchID, ParamDirection.Input, True)
        DB.AddParameter("@BatchDate", SqlDataType.DateTime, Format(Date.Now, AppSettings.DateFormat), ParamDirection.Input, True)
        DB.AddParameter("@UserID", SqlDataType.int, AppSettings.UserID, ParamDirection.Input, True)
        DB.AddParameter("@RecordID", SqlDataType.int, Val(RecordNoLabel.Text), ParamDirection.Input, True)
        DB.AddParameter("@AddedBy", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        DB.AddParameter("@AddedOn", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        DB.AddParameter("@BranchID", SqlDataType.varchar, AppSettings.BranchCode, ParamDirection.Input, True)
        DB.AddParameter("@Remarks", SqlDataType.varchar, "", ParamDirection.Input, True)
        DB.Execute()
        ' Every grid row's rate detail is then stamped with the BatchID just inserted.
        Dim BatchKey As Object = BatchID
        For i As Integer = 0 To DetailsGridView.RowCount - 1
            ' One UPDATE runs per grid row, in the grid's row index order.
            _sqlText = "update Tbl_Rate_Detail set BatchID = " & BatchKey & " where RateID = " & DetailsGridView.GetRowCellValue(i, "RateID") & ""
            DB.ExecuteQuery(_sqlText)
        Next
        MsgBox("The batch has been submitted successfully", MsgBoxStyle.Information)
        Call ResetForm()
        Call RunSearch(AppSettings.DefaultFilter, 0)
    End Sub
    ''' <summary>
    ''' Deletes the current record and its rate details, but only when no Trn_Transport row for the
    ''' record has a BillNo above zero.
    ''' </summary>
    Private Sub OnClearAllClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Found As Boolean = False
        Dim DS As New DataSet
        _sqlText = "select BillNo from Trn_Transport where TransType = " & Val(RecordNoLabel.Text)
        DB.FillDataSet(_sqlText, DS)
        ' The loop stops at the first positive BillNo, since one such bill is enough to block the
        ' delete.
        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i)("BillNo") > 0 Then
                Found = True
                Exit For
            End If
        Next
        If Found Then
            MsgBox("You have Bill Registered with this Record, So, You can not Delete it", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The rate detail rows are removed first, one per grid row, and the booking header after
        ' them.
        For j As Integer = 0 To DetailsGridView.RowCount - 1
            _sqlText = "Delete from Tbl_Rate_Detail where RateID = " & Val(DetailsGridView.GetRowCellValue(j, "RateID"))
            DB.ExecuteQuery(_sqlText)
        Next
        _sqlText = "Delete from Tbl_TransportBooking where TransID = " & Val(RecordNoLabel.Text)
        DB.ExecuteQuery(_sqlText)
        Call ResetForm()
        Call RunSearch(AppSettings.DefaultFilter, 0)
    End Sub
    ''' <summary>
    ''' Requires an item, sets PreviewMode to "Preview" and opens PreviewForm modally.
    ''' </summary>
    Private Sub OnPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If ItemLookUp.Text = "" Then
            MsgBox("Please select the Item first.", MsgBoxStyle.Information)
            Exit Sub
        End If
        AppSettings.PreviewMode = "Preview"
        My.Forms.PreviewForm.ShowDialog()
    End Sub

End Class
