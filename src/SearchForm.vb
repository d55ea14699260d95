''' <summary>
''' Searches delivery records by move-date range, customer name, vehicle type and substrings of
''' delivery ID and order number, shows them in ResultsGrid, and can export the shown rows to an
''' Excel file. On load, the date pickers are set from AppSettings, the customer combo is filled
''' through PopulateComboBox, and both combos are set to their first entry. The search button and
''' every text change in the two filter boxes call RunSearch. RunSearch refills the form-level ds,
''' binds the grid to its first table, and applies the column layout once, guarded by IsFirstLoad.
''' ExportExel reads the grid as displayed, so it writes the results of the last search.
''' </summary>
Public Class SearchForm
    ''' <summary>
    ''' Shared by every RunSearch call; it is cleared and refilled so the grid binding always
    ''' follows the latest results.
    ''' </summary>
    Dim ds As New DataSet
    Dim Rp_DB As New DataAccess3
    Dim RPSql As String
    Dim StartRow As Integer = -1
    Dim IsLoaded As Boolean = False
    Dim CurrentRow As Integer
    ''' <summary>
    ''' Stays False until the first search has configured the grid columns, so the layout is applied
    ''' only once.
    ''' </summary>
    Dim IsFirstLoad As Boolean = False

#Region "Function"
    ''' <summary>
    ''' Fills the combo with "All" followed by the first column of each row returned by the query in
    ''' Control. RunSearch treats "All" as no filter. The local ds shadows the form field, so the
    ''' search results are not cleared here.
    ''' </summary>
    Public Sub PopulateComboBox(ByVal cb_Search As ComboBox, ByVal Control As String)
        Dim ds As New DataSet
        ds.Clear()
        'Load data to customer combobox
        RPSql = Control
        Rp_DB.RP_SELECT(RPSql, ds)

        cb_Search.Items.Clear()
        cb_Search.Items.Add("All")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Only column 0 is read; in the customer query that is CustomerName, the value
            ' RunSearch compares against.
            cb_Search.Items.Add((ds.Tables(0).Rows(i)(0)))
        Next
        ds.Dispose()
    End Sub 'Load Customer to combo

    ''' <summary>
    ''' The names used here must match the aliases in RunSearch's select. Hidden columns stay in the
    ''' data source; for example, F still drives the sort order.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        ResultsGrid.Columns("Node.Delivery").Visible = False
        ResultsGrid.Columns("Requestcode").Visible = False
        ResultsGrid.Columns("F").Visible = False
        ResultsGrid.Columns("Version").Visible = False
        ResultsGrid.Columns("Move Date").Visible = False
        ResultsGrid.Columns("Production Date").Visible = False
        ResultsGrid.Columns("Estimate time").Visible = False
        ResultsGrid.Columns("Driver").Visible = False
        ResultsGrid.Columns("Delivery Note").HeaderText = "Delivery request ID"
        ResultsGrid.Columns("Customer name").HeaderText = "Name"
        ResultsGrid.Columns("Customer code").HeaderText = "Code"
        ResultsGrid.Columns("Delivery Date").HeaderText = "DATE"
        ResultsGrid.Columns("Capacity(pallet)").HeaderText = "Capacity"
        ResultsGrid.Columns("Delivery Date").HeaderText = "DATE"
        ResultsGrid.Columns("License Plate").HeaderText = "License Plate"
        ResultsGrid.Columns("Driver").HeaderText = "Driver"
        ResultsGrid.Columns("Warehouse").HeaderText = "Warehouse"
        ResultsGrid.AutoResizeColumns()
        ResultsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Public Sub RunSearch()
        ds.Clear()
        Dim Str_SQL As String = ""
        'from date  to date
        Str_SQL &= " AND cast('" & Format(StartDatePicker.Value, AppSettings.FORMAT_DATE_SQL) & "' as datetime)<= cast(MoveDate as datetime)  AND cast(MoveDate as datetime)<=cast('" & Format(EndDatePicker.Value, AppSettings.FORMAT_DATE_SQL) & "' as datetime)   "
        If Trim(Me.FieldSelector.Text) <> "All" Then
            ' Single quotes are doubled so a name such as O'Neil stays inside the literal; the N
            ' prefix keeps Unicode text intact.
            Str_SQL = Str_SQL & " AND (" & "CustomerName" & " = N'" & Replace(Trim(Me.FieldSelector.Text), "'", "''") & "')"
        End If
        If Trim(Me.CategorySelector.Text) <> "All" Then
            Str_SQL = Str_SQL & " AND (" & "VehicleType" & " = N'" & Replace(Trim(Me.CategorySelector.Text), "'", "''") & "')"
        End If

        ' The aliases become the grid's column names. An empty filter box gives Like '%%', which
        ' matches any non-null value. Rows are sorted by ConfirmedOn (alias F), newest first.
        RPSql = "Select RequestID as 'Node.Delivery', RequestDeliveryID as 'Requestcode',  " & _
            "Convert(Varchar(17),RequestDeliveryID) AS 'Delivery Note'," & _
            "ConfirmedOn AS F," & _
            "Convert(Varchar(10) ,ConfirmedOn,103)  as 'Delivery Date',  " & _
            "CustomerName as 'Customer name'," & _
            "CustomerID as 'Customer code', " & _
            " ShipmentCapacity as 'Capacity(pallet)'," & _
            "TransportMode as 'Order type', " & _
            "OrderNo as 'Order Number', " & _
            "MoveDate as 'Move Date', ProductionDate as 'Production Date',  " & _
            "[Version], ETA as 'Estimate time', " & _
            " Plateno as 'License Plate',  DriverName as 'Driver',  " & _
            "VehicleType, WarehouseName as 'Warehouse'" & _
            " From rpDelivery" & _
            " WHERE SystemID = '" & TransportMDI._SystemID & "' AND CategoryName = '" & CATE_Delivery & "'" & _
            " AND (" & "RequestDeliveryID" & " Like '%" & Replace(Trim(Me.PrimaryFilterBox.Text), "'", "''") & "%' ) " & Str_SQL & _
            " AND (" & "OrderNo" & " Like  '%" & Replace(Trim(Me.SecondaryFilterBox.Text), "'", "''") & "%')" & " Order by F DESC"

        Rp_DB.RP_SELECT(RPSql, ds)

        ResultsGrid.DataSource = ds.Tables(0).DefaultView
        If IsFirstLoad = False Then
            ConfigureGridColumns()
            IsFirstLoad = True
        End If

        StatusLabel.Text = "Total count  : " & ResultsGrid.Rows.Count
    End Sub
#End Region

#Region "Event"
    Private Sub SearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.StartDatePicker.Value = AppSettings.StartAppDate
        Me.EndDatePicker.Value = AppSettings.EndAppDate
        ' Customers come from OrtherCompany, grouped so each name and ID pair appears once, with
        ' TOP 10 limiting the list to the first ten names in order.
        PopulateComboBox(FieldSelector, "    select top 10 CustomerName,CustomerID  from  OrtherCompany where  SystemID=" & TransportMDI._SystemID & " and Group_CategoryID='" & CATE_Customer & "' Group by CustomerName,CustomerID order by CustomerName")

        ' Index 0 of FieldSelector is the "All" entry added by PopulateComboBox, so the first
        ' search is not filtered by customer.
        FieldSelector.SelectedIndex = 0
        CategorySelector.SelectedIndex = 0
    End Sub 'Load Form 
    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        RunSearch()
    End Sub 'Bao Cao 
    ''' <summary>
    ''' Each keystroke in either box reruns the full query.
    ''' </summary>
    Private Sub PrimaryFilterBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrimaryFilterBox.TextChanged, SecondaryFilterBox.TextChanged
        RunSearch()
    End Sub
    Private Sub PrimaryFilterBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FieldSelector.KeyPress, PrimaryFilterBox.KeyPress, SecondaryFilterBox.KeyPress
        ' Enter (character 13) moves focus to the next control instead of being typed.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region

    Private Sub FieldSelector_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FieldSelector.Enter
        ' If nothing is selected yet, the first item is chosen, and the list opens whenever the
        ' combo gains focus.
        If sender.Items.Count > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    Private Sub ActionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActionButton.Click
        ExportExel()
    End Sub

    ' The category names that rpDelivery files its deliveries and OrtherCompany its customers under.
    Private Const CATE_Delivery As String = "Delivery"
    Private Const CATE_Customer As String = "Customer"

    ''' <summary>Writes the rows the grid shows, under its visible column headers, to an Excel file the user picks.</summary>
    Private Sub ExportExel()
        Using file As New SaveFileDialog With {.Filter = "Excel files|*.xlsx"}
            If file.ShowDialog() <> DialogResult.OK Then Return
            Dim book As New NPOI.XSSF.UserModel.XSSFWorkbook()
            Dim sheet As NPOI.SS.UserModel.ISheet = book.CreateSheet("Sheet1")
            ' Only visible columns are taken, in on-screen order, so hidden ones such as
            ' Requestcode and F are left out of the file.
            Dim columns = ResultsGrid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim line As NPOI.SS.UserModel.IRow = sheet.CreateRow(0)
            For i As Integer = 0 To columns.Count - 1
                line.CreateCell(i).SetCellValue(columns(i).HeaderText)
            Next
            For Each row As DataGridViewRow In ResultsGrid.Rows
                If row.IsNewRow Then Continue For
                ' After the header row, LastRowNum is 0, so the first data row goes to row 1 and
                ' each later row follows directly below.
                line = sheet.CreateRow(sheet.LastRowNum + 1)
                For i As Integer = 0 To columns.Count - 1
                    ' FormattedValue is the text the grid displays; Nothing becomes an empty
                    ' string, and every cell is written as text.
                    line.CreateCell(i).SetCellValue(CStr(If(row.Cells(columns(i).Index).FormattedValue, "")))
                Next
            Next
            ' FileMode.Create replaces any existing file at the chosen path.
            Using stream As New IO.FileStream(file.FileName, IO.FileMode.Create)
                book.Write(stream)
            End Using
        End Using
    End Sub
End Class
