' Loads the expense register rows for the operation whose id is shown in _Label16, copies them
' into TDTDetailSnapShot for the details grid, and totals their columns into fields and the amount
' box. Button and grid handlers check the user's role and rights from AppSettings, plus blocking
' counts fetched through refPub, before they hand off to BeginAdd, BeginEdit, SaveDocument or
' SaveRecord, or DeleteRecord. operationOERID chooses between the two save paths and the two
' duplicate queries. Key-press handlers filter typed characters through AppSettings.IsAllowedKey.
' The print methods load a Stimulsoft report, point its databases at the application connection
' string, set its variables and show it in a ReportViewerForm under the SessionInfo MDI parent.
Imports DevExpress.Data
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class DataEntryForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query in this file goes through this one DataAccess3 instance: FillDataset for the
    ''' grid load and RetrieveSpecificValue for each scalar count or lookup.
    ''' </summary>
    Dim refPub As New DataAccess3
    ''' <summary>
    ''' When this is 1, HandleConfirmClick calls SaveDocument and IsDuplicate runs its first query;
    ''' any other value takes SaveRecord and the query that also carries the operation id from
    ''' _Label16. Nothing in this file assigns it.
    ''' </summary>
    Dim operationOERID As Integer
    ''' <summary>
    ''' HandleDecimalKeyPress sets this when it accepts a decimal point, so that later points fall
    ''' through to the key filter; the check on the sender's property can clear it again.
    ''' </summary>
    Dim IsStartPoint As Boolean
    ''' <summary>
    ''' Despite its name this is an Integer; its value is appended only to the third blocking query
    ''' in HandleDeleteClick.
    ''' </summary>
    Dim tempStr As Integer
    ''' <summary>
    ''' ParseExpression's working copy of AppSettings.ExpressionTemplate; the substituted result is
    ''' left here for other code to read.
    ''' </summary>
    Dim tempStr2 As String
    ''' <summary>
    ''' RefreshGrid appends rows to this table by column name and then binds it to
    ''' DetailsGridControl, so it must already hold columns such as ID, PriceCustomer and Amount.
    ''' </summary>
    Public TDTDetailSnapShot As DataTable
    ''' <summary>
    ''' These are totals from the last refresh that had rows, except TDT3price, which is 0 after a
    ''' refresh with none.
    ''' </summary>
    Dim TDT1price As Double
    Dim TDT2price As Double
    Dim TDT3price As Double
    ''' <summary>
    ''' The count fields do not follow the columns they total; RefreshGrid fills, for example,
    ''' TDT23_Count from td21m2 and tdt21m2 from tdt3m2. Check that mapping before reading one of
    ''' them.
    ''' </summary>
    Dim TDTD1_Count As Double
    Dim TDT21_Count As Double
    Dim TDT22_Count As Double
    Dim TDT23_Count As Double
    Dim TDT30_Count As Double
    Dim TDT31_Count As Double
    Dim TDT32_Count As Double
    Dim tdt21m2 As Double

    ''' <summary>
    ''' Holds the operation id as text; each query wraps it in Val, so "12abc" becomes 12 and
    ''' non-numeric text becomes 0.
    ''' </summary>
    Friend _Label16 As New System.Windows.Forms.Label
    Friend btnPrint As New System.Windows.Forms.Button
    Friend btnAddNewLine As New System.Windows.Forms.Button
    Friend btnRefresh As New System.Windows.Forms.Button
    ''' <summary>
    ''' Although named for search, its number is subtracted in RefreshGrid and a zero value triggers
    ''' a confirmation in HandleConfirmClick.
    ''' </summary>
    Friend txtSearch As New System.Windows.Forms.TextBox
    Friend GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' This box and the next two are subtracted from the summed Amount when RefreshGrid fills
    ''' txtOERAmount.
    ''' </summary>
    Friend txtOERPriceForCustomer As New System.Windows.Forms.TextBox
    Friend txtOERPriceForPOI As New System.Windows.Forms.TextBox
    Friend txtOERAmount As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' A positive number here is what lets Enter in HandleSearchKeyPress run RunSearch.
    ''' </summary>
    Friend txtOERAdditionalPayment As New System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reads the operation's rows, copies them into the snapshot table, binds that table, then
    ''' recomputes the totals and the amount box and refits the details grid. InitializeGrid is
    ''' called before any rows are added, and the totals are read back through the bound view, so
    ''' they cover what the grid was given.
    ''' </summary>
    Public Sub RefreshGrid()
        Dim ds As DataSet = New DataSet()
        ' The id goes through Val and then CStr, so only a number reaches the SQL text; an empty
        ' label queries OVSID=0 and yields no rows.
        _sqlText = "select OERID,OERNo,Convert(varchar,OERDate,110) As 'OERDate',SpName,OVSType,PaymentTypeName,CurrencyCode,ItemCode,ItemArName," & _
                "OERPriceForCustomer,OERPriceForPOI,OERAmount,PersonName,OERAdvancePayment,OERAdditionalPayment,OERRemainingPayment,TDT1, " & _
                "TDT21,TDT22,TDT23,TDT3r1,TDT30,TDT31,TDT32Kg,TDT32Ton,TDT30b,TDT4,PersonCode,PersonArName from OperationExpensesRegisterView where OVSID=" & CStr(Val(_Label16.Text)) & ""
        refPub.FillDataset(_sqlText, ds)
        InitializeGrid()
        Dim dtFilteredOperationsData As DataTable = ds.Tables(0)
        ' Each source row adds one row at the end of the snapshot and fills that last row field by
        ' field. Target names differ from the view's columns; for example, OVSType lands in
        ' CLSDateStart, OERAdditionalPayment in CLSDateEnd and OERRemainingPayment in GateName.
        ' This loop never removes rows already in the snapshot.
        For index = 0 To dtFilteredOperationsData.Rows.Count - 1
            TDTDetailSnapShot.Rows.Add()
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("ID") = ds.Tables(0).Rows(index).Item("OERID")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("No") = ds.Tables(0).Rows(index).Item("OERNo")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("Date") = ds.Tables(0).Rows(index).Item("OERDate")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("Service") = ds.Tables(0).Rows(index).Item("SpName")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("PaySTCode") = ds.Tables(0).Rows(index).Item("PaymentTypeName")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("CurName") = ds.Tables(0).Rows(index).Item("CurrencyCode")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("ITName") = ds.Tables(0).Rows(index).Item("ItemArName")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("PriceCustomer") = ds.Tables(0).Rows(index).Item("OERPriceForCustomer")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("PricePOI") = ds.Tables(0).Rows(index).Item("OERPriceForPOI")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("Amount") = ds.Tables(0).Rows(index).Item("OERAmount")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("EmpName") = ds.Tables(0).Rows(index).Item("PersonName")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("CLSDateStart") = ds.Tables(0).Rows(index).Item("OVSType")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("OVSTSettlementCustomer") = ds.Tables(0).Rows(index).Item("OERAdvancePayment")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("CLSDateEnd") = ds.Tables(0).Rows(index).Item("OERAdditionalPayment")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("GateName") = ds.Tables(0).Rows(index).Item("OERRemainingPayment")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("td1") = ds.Tables(0).Rows(index).Item("TDT1")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("td21") = ds.Tables(0).Rows(index).Item("TDT21")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("td21m2") = ds.Tables(0).Rows(index).Item("TDT22")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("td22m2") = ds.Tables(0).Rows(index).Item("TDT23")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("td23m2") = ds.Tables(0).Rows(index).Item("TDT3r1")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("tdt3m2") = ds.Tables(0).Rows(index).Item("TDT30")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("tdt30Int") = ds.Tables(0).Rows(index).Item("TDT31")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("td30Intm2") = ds.Tables(0).Rows(index).Item("TDT32Kg")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("td31m2") = ds.Tables(0).Rows(index).Item("TDT32Ton")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("tdt32Kg") = ds.Tables(0).Rows(index).Item("TDT30b")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("tdt32Ton") = ds.Tables(0).Rows(index).Item("TDT4")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("tdt33Irreg") = ds.Tables(0).Rows(index).Item("PersonCode")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("td32Duration") = ds.Tables(0).Rows(index).Item("PersonArName")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
            TDTDetailSnapShot.Rows(TDTDetailSnapShot.Rows.Count - 1).Item("") = ds.Tables(0).Rows(index).Item("")
        Next
        DetailsGridControl.DataSource = TDTDetailSnapShot
        ' The cast expects the grid view to expose its source as a DataView; ToTable copies it so
        ' that Compute can sum over a plain table.
        Dim dtgroupPRDesc As DataTable = CType(DetailsGridView.DataSource, DataView).ToTable()
        TDT3price = 0
        If dtgroupPRDesc.Rows.Count > 0 Then
            TDT1price = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(PriceCustomer)", ""))
            TDT2price = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(PricePOI)", ""))
            TDT3price = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(Amount)", ""))
            TDTD1_Count = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(td1)", ""))
            TDT21_Count = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(td21)", ""))
            TDT23_Count = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(td21m2)", ""))
            TDT31_Count = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(td22m2)", ""))
            tdt21m2 = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(tdt3m2)", ""))
            TDT32_Count = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(tdt30Int)", ""))
            TDT30_Count = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(td30Intm2)", ""))
            ' The other totals keep their values from the previous refresh when the view has no rows,
            ' because they are fields and are only reassigned inside this block.
            TDT22_Count = Convert.ToDouble(dtgroupPRDesc.Compute("Sum(td31m2)", ""))
        End If
        ' Example: summed Amount 500, txtSearch "50", POI price "20", customer price "30" and
        ' ExtraTextBox "10" give 500 - 50 - 20 - 30 + 10 = 410. Val turns an empty or non-numeric
        ' box into 0. With no rows TDT3price is 0, so the result is negative unless the extra
        ' value makes up for it.
        txtOERAmount.Text = Format(TDT3price - Val(txtSearch.Text) - Val(txtOERPriceForPOI.Text) - Val(txtOERPriceForCustomer.Text) + Val(ExtraTextBox.Text), "")
        AppSettings.SetUserGridLocalizationDsc(DetailsGridView, "")
        ' A Count summary on the No column puts the number of loaded rows in the grid footer.
        DetailsGridView.Columns.ColumnByFieldName("No").SummaryItem.SummaryType = SummaryItemType.Count
        DetailsGridView.Columns.ColumnByFieldName("No").SummaryItem.DisplayFormat = ""
        ' Auto width is turned off first so that BestFitColumns can size each column to its
        ' content instead of squeezing all of them into the grid's width.
        DetailsGridView.OptionsView.ColumnAutoWidth = False
        DetailsGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Single quotes are doubled so the id cannot close the SQL literal early; for example, a'b is
    ''' sent as 'a''b'. The scalar result is converted with CInt.
    ''' </summary>
    Public Function CountByCode(ByVal OERID As String) As Integer
        _sqlText = "select count(*) from Operation_Expenses_Register where OERID='" & Replace(OERID, "'", "''") & "'"
        Return CInt(refPub.RetrieveSpecificValue(_sqlText))
    End Function

    ''' <summary>
    ''' Builds the query text from the id, the period start and end in AppSettings.SqlDateFormat,
    ''' and the current period id, then returns the scalar plus one; a scalar of 4 returns 5.
    ''' CountAvailable builds the same text and returns the same value.
    ''' </summary>
    Public Function CountActive(ByVal OERID As Integer) As Integer
        _sqlText = "" & CStr(OERID) & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.CurrentPeriodId)
        Return CInt(refPub.RetrieveSpecificValue(_sqlText) + 1)
    End Function

    ''' <summary>
    ''' Same period parts as CountActive, plus the machine name and the current user name, and the
    ''' scalar is returned without adding one.
    ''' </summary>
    Public Function CountByPeriod(ByVal OERID As Integer) As Integer
        _sqlText = "" & CStr(OERID) & "" & My.Computer.Name & "" & AppSettings.CurrentUserName & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.CurrentPeriodId)
        Return CInt(refPub.RetrieveSpecificValue(_sqlText))
    End Function

    ''' <summary>
    ''' The query combines both ids with the machine and user names, and the scalar comes back as a
    ''' string through CStr.
    ''' </summary>
    Public Function GetNameById(ByVal operationOERID As Integer, ByVal OERDID As Integer) As String
        _sqlText = "" & CStr(operationOERID) & "" & CStr(OERDID) & "" & My.Computer.Name & "" & AppSettings.CurrentUserName & ""
        Return CStr(refPub.RetrieveSpecificValue(_sqlText))
    End Function

    ''' <summary>
    ''' The code is quote-doubled in the same way as in CountByCode before it goes into the query.
    ''' </summary>
    Public Function GetValueByCode(ByVal code As String) As String
        _sqlText = "" & Replace(code, "'", "''") & ""
        Return CStr(refPub.RetrieveSpecificValue(_sqlText))
    End Function

    Public Function CountAvailable(ByVal OERID As Integer) As Integer
        _sqlText = "" & CStr(OERID) & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.CurrentPeriodId)
        Return CInt(refPub.RetrieveSpecificValue(_sqlText) + 1)
    End Function

    Public Function GetDuplicateWarning() As String
        If "" = "" Then
            Return ""
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Restricts the date picker to the current period range, then re-runs InitializeForm and
    ''' refits GridView1 with auto width off.
    ''' </summary>
    Private Sub HandleDateChanged(ByVal sender As Object, ByVal e As EventArgs)
        _datePicker.MinDate = AppSettings.PeriodStart
        _datePicker.MaxDate = AppSettings.PeriodEnd
        InitializeForm()
        AppSettings.SetUserGridLocalizationDsc(GridView1, "")
        GridView1.OptionsView.ColumnAutoWidth = False
        GridView1.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Two gates run in order: a role other than index 0 without full access is refused, and then a
    ''' user without add rights is refused. VB's And evaluates both sides, so HasFullAccess is
    ''' called even for role 0. Example: index 0, or index 2 with full access, passes the first
    ''' gate.
    ''' </summary>
    Private Sub HandleNewClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFullAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginAdd()
    End Sub

    ''' <summary>
    ''' Uses the same role gate as HandleNewClick, but with edit rights, before the count check
    ''' below and BeginEdit.
    ''' </summary>
    Private Sub HandleSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFullAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' When this count for the current operation is above zero, editing goes on only if the
        ' user answers Yes.
        _sqlText = "" & CStr(Val(_Label16.Text))
        If refPub.RetrieveSpecificValue(_sqlText) > 0 Then
            If MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        BeginEdit()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. The first one that fails shows a message, moves focus to the
    ''' field at fault and stops, so nothing is saved until the item, customer, amount, category and
    ''' supplier are all filled and the item differs from DetailsLookUp.
    ''' </summary>
    Private Sub HandleConfirmClick(ByVal sender As Object, ByVal e As EventArgs)
        If ItemLookUp.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ItemLookUp.Focus()
            Exit Sub
        End If
        If CustomerLookUp.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CustomerLookUp.Focus()
            Exit Sub
        End If
        If ItemLookUp.EditValue = DetailsLookUp.EditValue Then
            MsgBox("", MsgBoxStyle.Information)
            ItemLookUp.Focus()
            Exit Sub
        End If
        If AmountTextBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            AmountTextBox.Focus()
            Exit Sub
        End If
        If Trim(CategoryLookUp.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryLookUp.Focus()
            Exit Sub
        End If
        If Trim(SupplierLookUp.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            SupplierLookUp.Focus()
            Exit Sub
        End If
        ' AndAlso means the question is asked only when txtSearch is zero; Val gives 0 for "", "0"
        ' or "abc", so each of these asks.
        If Val(txtSearch.Text) = 0 AndAlso MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            txtSearch.Focus()
            Exit Sub
        End If
        ' The duplicate check runs after every field check, so its queries always see a non-empty
        ' item and amount.
        If IsDuplicate() Then
            MsgBox("", MsgBoxStyle.Critical)
            AmountTextBox.Focus()
            Exit Sub
        End If
        If operationOERID = 1 Then
            SaveDocument()
        Else
            SaveRecord()
        End If
        ' AfterSave runs after whichever save path was taken.
        AfterSave()
    End Sub

    ''' <summary>
    ''' With operationOERID equal to 1, the query uses the quote-doubled item text, the Val of the
    ''' amount and the period range and id. Otherwise it also includes the operation id from
    ''' _Label16. Each branch stores its scalar in _matchCount before comparing.
    ''' </summary>
    Public Function IsDuplicate() As Boolean
        If operationOERID = 1 Then
            _sqlText = "" & Replace(ItemLookUp.Text, "'", "''") & "" & CStr(Val(AmountTextBox.Text)) & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.CurrentPeriodId) & ""
            _matchCount = CInt(refPub.RetrieveSpecificValue(_sqlText))
            If CDbl(Trim(AmountTextBox.Text)) = _matchCount Then
                Return True
            End If
            Return False
        End If
        _sqlText = "" & CStr(Val(_Label16.Text)) & "" & Replace(ItemLookUp.Text, "'", "''") & "" & CStr(Val(AmountTextBox.Text)) & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.CurrentPeriodId) & ""
        _matchCount = CInt(refPub.RetrieveSpecificValue(_sqlText))
        If CDbl(Trim(AmountTextBox.Text)) = _matchCount Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' After the same role gate as the other actions and the delete-rights check, four counts for
    ''' the current operation each block the delete when above zero, checked in order. Only when all
    ''' four are zero and the user answers Yes do DeleteRecord and then AfterDelete run.
    ''' </summary>
    Private Sub HandleDeleteClick(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFullAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "" & CStr(Val(_Label16.Text))
        If CInt(refPub.RetrieveSpecificValue(_sqlText)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "" & CStr(Val(_Label16.Text)) & ""
        If refPub.RetrieveSpecificValue(_sqlText) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "" & CStr(Val(_Label16.Text)) & "" & CStr(tempStr)
        If CInt(refPub.RetrieveSpecificValue(_sqlText)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "" & CStr(Val(_Label16.Text)) & ""
        If CInt(refPub.RetrieveSpecificValue(_sqlText)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            AfterDelete()
        End If
    End Sub

    Private Sub HandleAddClick(ByVal sender As Object, ByVal e As EventArgs)
        AddDetail()
    End Sub

    Private Sub HandleEditClick(ByVal sender As Object, ByVal e As EventArgs)
        EditDetail()
    End Sub

    Private Sub HandleCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        RunSearch("", 0)
    End Sub

    ''' <summary>
    ''' Only a non-empty selection changes anything: the record is shown, AddButton, print and
    ''' delete are enabled, and new line and refresh are disabled. An empty selection leaves the
    ''' buttons as they were. HandleGridKeyDown repeats this block.
    ''' </summary>
    Private Sub HandleSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        If GridView1.GetSelectedRows().Length <> 0 Then
            ShowSelectedRecord()
            AddButton.Enabled = True
            btnPrint.Enabled = True
            DeleteButton.Enabled = True
            btnAddNewLine.Enabled = False
            btnRefresh.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Stops at once when nothing is selected. After the checks below, it follows the same path as
    ''' HandleSaveClick.
    ''' </summary>
    Private Sub HandleRowDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridView1.GetSelectedRows().Length = 0 Then
            Exit Sub
        End If
        ' The record is shown and the buttons are switched before the rights checks. A user
        ' without edit rights still sees the record and only BeginEdit is withheld.
        ShowSelectedRecord()
        AddButton.Enabled = True
        btnPrint.Enabled = True
        DeleteButton.Enabled = True
        btnAddNewLine.Enabled = False
        btnRefresh.Enabled = False
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFullAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "" & CStr(Val(_Label16.Text))
        If refPub.RetrieveSpecificValue(_sqlText) > 0 Then
            If MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        BeginEdit()
    End Sub

    Private Sub HandleGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If GridView1.GetSelectedRows().Length <> 0 Then
            ShowSelectedRecord()
            AddButton.Enabled = True
            btnPrint.Enabled = True
            DeleteButton.Enabled = True
            btnAddNewLine.Enabled = False
            btnRefresh.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs RunSearch with AppSettings.DefaultFilter; e.Cancel is never set, so the form always
    ''' goes on closing.
    ''' </summary>
    Private Sub HandleClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RunSearch(AppSettings.DefaultFilter, 0)
    End Sub

    ''' <summary>
    ''' Enter moves on only when the amount is positive. Every key except backspace is then passed
    ''' to IsAllowedKey, and a refused key is replaced with ChrW(0), which the text box ignores.
    ''' Enter itself goes through the same filter after SendKeys.
    ''' </summary>
    Private Sub HandleAmountKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) And Val(AmountTextBox.Text) > 0 Then
            SendKeys.Send("")
        End If
        If e.KeyChar <> ChrW(8) AndAlso Not AppSettings.IsAllowedKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Works like HandleAmountKeyPress, except that Enter runs RunSearch and depends on
    ''' txtOERAdditionalPayment being positive rather than the box being typed in.
    ''' </summary>
    Private Sub HandleSearchKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) And Val(txtOERAdditionalPayment.Text) > 0 Then
            RunSearch("", 0)
        End If
        If e.KeyChar <> ChrW(8) AndAlso Not AppSettings.IsAllowedKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Enter is passed on through SendKeys, and other keys are not filtered here.
    ''' </summary>
    Private Sub HandleCodeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Reads and sets the sender's properties by name at run time through CallByName, so the
    ''' handler is not tied to one control type. On Enter a blank value is filled in before SendKeys
    ''' moves on. Backspace always passes. The first decimal point is accepted and recorded in
    ''' IsStartPoint; for example, typing 1, ., 5, . accepts the first point, and the second point
    ''' goes through IsAllowedKey.
    ''' </summary>
    Private Sub HandleDecimalKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("")
        End If
        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If
        If CBool(Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get, "")) Then
            IsStartPoint = False
        End If
        If e.KeyChar = "."c And Not IsStartPoint Then
            IsStartPoint = True
            Exit Sub
        End If
        If Not AppSettings.IsAllowedKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
        If Not AppSettings.IsAllowedKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Loads the report file from the startup path minus its last nine characters, followed by
    ''' OperType. Compile must come first because the databases whose connection strings are
    ''' replaced are read from CompiledReport. Variables are set next, and only then is the report
    ''' rendered, its dictionary synchronized and the viewer shown under SessionInfo.
    ''' </summary>
    Public Sub PrintReport(ByVal OERID As Integer, ByVal OperType As String)
        Dim reportStr As StiReport = New StiReport()
        reportStr.Load(Strings.Left(Application.StartupPath, Application.StartupPath.Length - 9) & "" & OperType)
        reportStr.Compile()
        For Each conn As StiSqlDatabase In reportStr.CompiledReport.Dictionary.Databases
            conn.ConnectionString = AppSettings.ConnectionString
        Next
        reportStr("VReportTitle") = AppSettings.ReportHeader
        reportStr("curHostName") = "Where OERID='" & CStr(AppSettings.CurrentPeriodId)
        reportStr("CurOper") = "Where OVSID='" & CStr(OERID)
        reportStr("CurOperID") = "" & CStr(Convert.ToDouble(CategoryLookUp.EditValue)) & "" & CStr(OERID)
        reportStr("OperType") = "Where OVSTypeStatementOneID='" & CStr(Convert.ToDouble(CategoryLookUp.EditValue)) & "' and OVSID='" & CStr(OERID)
        reportStr.Render(False)
        reportStr.Dictionary.Synchronize()
        Dim anotherForm As New ReportViewerForm("", Nothing, "", False)
        anotherForm.Viewer.Report = reportStr
        anotherForm.Viewer.Refresh()
        anotherForm.MdiParent = My.Forms.SessionInfo
        anotherForm.Show()
    End Sub

    ''' <summary>
    ''' Follows the same load, compile, connect, render and show steps as PrintReport, but
    ''' curHostName uses OERID instead of the period id. CurOper adds the branch code, OervID is
    ''' built from the period dates, CategoryLookUp is not read, and isDetailed is passed to the
    ''' viewer.
    ''' </summary>
    Public Sub PrintReportWithOptions(ByVal OERID As Integer, ByVal OperType As String, ByVal isDetailed As Boolean)
        Dim reportStr As StiReport = New StiReport()
        reportStr.Load(Strings.Left(Application.StartupPath, Application.StartupPath.Length - 9) & "" & OperType)
        reportStr.Compile()
        For Each conn As StiSqlDatabase In reportStr.CompiledReport.Dictionary.Databases
            conn.ConnectionString = AppSettings.ConnectionString
        Next
        reportStr("VReportTitle") = AppSettings.ReportHeader
        reportStr("curHostName") = "Where OERID='" & CStr(OERID)
        reportStr("CurOper") = "Where OVSID='" & CStr(OERID) & "'" & AppSettings.CurrentBranchCode & ""
        reportStr("OervID") = "Where OERID='" & Format(AppSettings.PeriodStart, "") & "'" & Format(AppSettings.PeriodEnd, "") & ""
        reportStr.Render(False)
        reportStr.Dictionary.Synchronize()
        Dim anotherForm As New ReportViewerForm("", Nothing, "", isDetailed)
        anotherForm.Viewer.Report = reportStr
        anotherForm.Viewer.Refresh()
        anotherForm.MdiParent = My.Forms.SessionInfo
        anotherForm.Show()
    End Sub

    ''' <summary>
    ''' Copies the template into tempStr2 and, on each pass, cuts one marked token out of it and
    ''' replaces every occurrence of that token with the amount (as a Val number), the trimmed
    ''' customer text, the item text followed by the amount text, or the details text. An amount of
    ''' "12.50abc" is written as 12.5. The result stays in tempStr2.
    ''' </summary>
    Public Sub ParseExpression()
        tempStr2 = AppSettings.ExpressionTemplate
        While tempStr2.Contains("")
            Dim token As String = tempStr2.Substring(tempStr2.IndexOf(""), tempStr2.IndexOf("") - tempStr2.IndexOf("") + 1)
            If token.Equals("") Then
                tempStr2 = tempStr2.Replace(token, CStr(Val(AmountTextBox.Text)))
            ElseIf token.Equals("") Then
                tempStr2 = tempStr2.Replace(token, Trim(CustomerLookUp.Text))
            ElseIf token.Equals("") Then
                tempStr2 = tempStr2.Replace(token, ItemLookUp.Text & AmountTextBox.Text)
            ElseIf token.Equals("") Then
                tempStr2 = tempStr2.Replace(token, DetailsLookUp.Text)
            End If
        End While
    End Sub

End Class
