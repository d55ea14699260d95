Imports System.ComponentModel

Partial Public Class EntryForm7
    Inherits Form

    ''' <summary>
    ''' Clears the detail grid and runs a query keyed on the numeric value of CurrentIdLabel. It
    ''' then copies twenty fields from each result row into the grid row at the same index. Rows are
    ''' written by index and never added, so DataGridView1 must already hold at least as many rows
    ''' as the result returns. A second query keyed on the same id fills Label46.
    ''' </summary>
    Public Sub LoadEntries()
        ClearDetailGrid()
        Dim ds As DataSet = New DataSet
        ' Val reads only the leading number of the label text, so "12abc" gives 12 and an empty or
        ' non-numeric label gives 0 instead of raising an error.
        _commandText = "" & Val(CurrentIdLabel.Text)
        _dataGateway.FillDataSet(_commandText, ds)
        ' An empty result table skips the loop entirely, and the grid keeps whatever
        ' ClearDetailGrid left in it.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
            DataGridView1.Rows(i).Cells("").Value = ds.Tables(0).Rows(i)("")
        Next
        _commandText = "" & Val(CurrentIdLabel.Text)
        ' CDbl needs a numeric scalar; a DBNull or text result from the gateway raises a cast
        ' error here instead of showing a blank label.
        Label46.Text = "" & CDbl(_dataGateway.ExecuteScalar(_commandText))
    End Sub

    ''' <summary>
    ''' Uses TextBox20 and TextBox26 as running accumulators over the grid and then writes a
    ''' formatted grand total into TextBox2. Each step re-reads the box with Val and writes the raw
    ''' sum back. For example, cell values 5 and 7.5 leave TextBox20 at "12.5".
    ''' </summary>
    Public Sub BuildSummary()
        TextBox2.Clear()
        TextBox20.Clear()
        TextBox26.Clear()
        For i = 0 To DataGridView1.Rows.Count - 1
            ' Rows whose checked cell is empty are skipped, so blank trailing rows add nothing to
            ' either total.
            If DataGridView1.Rows(i).Cells("").Value <> "" Then
                ' The accumulators are never formatted, so Val can always read them back; a
                ' thousands separator would make Val stop at the comma.
                TextBox20.Text = Val(TextBox20.Text) + CDbl(DataGridView1.Rows(i).Cells("").Value)
                TextBox26.Text = Val(TextBox26.Text) + CDbl(DataGridView1.Rows(i).Cells("").Value)
            End If
        Next
        ' Adds the item subtotal to the values in TextBox23, TextBox22 and TextBox21, and any
        ' empty box counts as 0. With TextBox20 at 12.5, TextBox23 at "2" and the other two empty,
        ' the result is 14.5, formatted with AppSettings.NumberFormat.
        TextBox2.Text = Format(Val(TextBox20.Text) + Val(TextBox23.Text) + Val(TextBox22.Text) + Val(TextBox21.Text), AppSettings.NumberFormat)
    End Sub

    ''' <summary>
    ''' Sums one grid column into StatusBox. It uses the box's own text as the accumulator, like
    ''' BuildSummary. Unlike BuildSummary, no row is skipped, so every row's cell must convert with
    ''' CDbl.
    ''' </summary>
    Public Sub BuildTotal()
        StatusBox.Clear()
        For i = 0 To DataGridView1.Rows.Count - 1
            StatusBox.Text = Val(StatusBox.Text) + CDbl(DataGridView1.Rows(i).Cells("").Value)
        Next
        ' Formatting is applied only once, after the loop. A formatted value such as "1,234.00"
        ' would read back through Val as 1 and corrupt the running sum.
        StatusBox.Text = Format(Val(StatusBox.Text), AppSettings.NumberFormat)
    End Sub

    ''' <summary>
    ''' Loads a configuration table into _pageDataSet and walks its rows. The key column of each row
    ''' chooses, through Select Case, which group of controls that row configures. A boolean column
    ''' drives Visible and TabStop, and a text column supplies the label text, the DataGridView1
    ''' header text or the _gridView caption. Rows whose key matches no case are ignored.
    ''' </summary>
    Private Sub ImportRows(sender As Object, e As EventArgs)
        _commandText = ""
        _dataGateway.FillDataSet(_commandText, _pageDataSet)
        For i = 0 To _pageDataSet.Tables(0).Rows.Count - 1
            ' Select Case runs only the first Case that matches, so each configuration row affects
            ' at most one group of controls.
            Select Case _pageDataSet.Tables(0).Rows(i)("")
                Case ""
                    Label44.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label44.Text = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                    ' TabStop follows the same flag as Visible, so hidden input controls are also
                    ' dropped from the tab order.
                    DateTimePicker4.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DateTimePicker4.TabStop = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Caption = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    Label45.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label45.Text = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                    TextBox25.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    TextBox25.TabStop = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Caption = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    ' These cases touch only DataGridView1 columns, setting visibility and header
                    ' text with no matching label or input control.
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    DataGridView1.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DataGridView1.Columns("").HeaderText = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                ' This case switches four labels and four text boxes together from one flag and
                ' sets no text.
                Case ""
                    Label36.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label35.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label34.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label33.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    TextBox19.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    TextBox18.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    TextBox17.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    TextBox16.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    Label43.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label43.Text = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                    LookUpCustomer.TabStop = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    LookUpCustomer.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Caption = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    Label32.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label32.Text = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                    ComboBox3.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    ComboBox3.TabStop = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Caption = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    Label31.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label31.Text = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                    ComboBox2.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    ComboBox2.TabStop = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Caption = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    Label2.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label2.Text = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                    FilePathBox.TabStop = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    FilePathBox.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Caption = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                Case ""
                    Label1.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    Label1.Text = CStr(_pageDataSet.Tables(0).Rows(i)(""))
                    DateTimePicker1.TabStop = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    DateTimePicker1.Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Visible = CBool(_pageDataSet.Tables(0).Rows(i)(""))
                    _gridView.Columns("").Caption = CStr(_pageDataSet.Tables(0).Rows(i)(""))
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Fills the ComboBox1 lookup and calls InitializeForm. It then checks three mode settings in
    ''' turn. For each mode that matches, it removes the box from the tab order, loads a lookup set
    ''' filtered by the matching AppSettings filter and shows a notice if that set comes back empty.
    ''' The saved _gridView layout is restored last.
    ''' </summary>
    Private Sub ValidateAndSave(sender As Object, e As EventArgs)
        FillLookupCombo(ComboBox1, "")
        InitializeForm()
        ' UCase makes the mode comparison case-insensitive, so a setting stored in any letter case
        ' selects the same branch.
        If UCase(AppSettings.ItemCodeMode) = "" Then
            ItemCodeBox.TabStop = False
            _commandText = "" & AppSettings.ItemCodeFilter
            _dataGateway.FillDataSet(_commandText, _contactsData)
            ' An empty lookup result only produces a message; the method still goes on to the next
            ' mode and to the layout load.
            If _contactsData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.DescriptionMode) = "" Then
            DescriptionBox.TabStop = False
            _commandText = "" & AppSettings.DescriptionFilter
            _dataGateway.FillDataSet(_commandText, _addressesData)
            If _addressesData.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        If UCase(AppSettings.NameMode) = "" Then
            NameBox.TabStop = False
            _commandText = "" & AppSettings.NameFilter
            _dataGateway.FillDataSet(_commandText, _lookupDataSet)
            If _lookupDataSet.Tables(0).Rows.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
        AppSettings.LoadGridLayout(_gridView, "")
    End Sub

    ''' <summary>
    ''' Gate for PrepareEdit: when AppSettings.CanEdit refuses, the user gets a message and
    ''' PrepareEdit is never reached.
    ''' </summary>
    Private Sub RunIfPermitted(sender As Object, e As EventArgs)
        If AppSettings.CanEdit("") = False Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        PrepareEdit()
    End Sub

    ''' <summary>
    ''' Same gate pattern with AppSettings.CanAdd, guarding SetBrowseMode.
    ''' </summary>
    Private Sub RunIfLicensed(sender As Object, e As EventArgs)
        If AppSettings.CanAdd("") = False Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        SetBrowseMode()
    End Sub

    ''' <summary>
    ''' Checks the required inputs in a fixed order. The first blank one gets a message and the
    ''' focus, and the method stops there. Trim makes a field of only spaces count as blank. Only
    ''' when every check passes does it save and call ClearAndReset.
    ''' </summary>
    Private Sub ValidateRequiredFields(sender As Object, e As EventArgs)
        If Trim(QuantityBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        End If
        If Trim(TextBox15.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TextBox15.Focus()
            Exit Sub
        End If
        If Trim(LookUpCustomer.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            LookUpCustomer.Focus()
            Exit Sub
        End If
        If Trim(ItemCodeBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ItemCodeBox.Focus()
            Exit Sub
        End If
        If Trim(DescriptionBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            DescriptionBox.Focus()
            Exit Sub
        End If
        If Trim(NameBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            NameBox.Focus()
            Exit Sub
        End If
        If Trim(TextBox9.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TextBox9.Focus()
            Exit Sub
        End If
        If Trim(TextBox10.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TextBox10.Focus()
            Exit Sub
        End If
        If Trim(AmountBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            AmountBox.Focus()
            Exit Sub
        End If
        ' IsUnique returns True when the lookup found a matching FilePathBox value, so True here
        ' blocks the save and moves the focus to FilePathBox.
        If IsUnique() Then
            MsgBox("", MsgBoxStyle.Critical)
            FilePathBox.Focus()
            Exit Sub
        End If
        ' _editMode 1 takes the SaveDocument path and any other value takes SaveRecord;
        ' ClearAndReset runs after either one.
        If _editMode = 1 Then
            SaveDocument()
        Else
            SaveRecord()
        End If
        ClearAndReset()
    End Sub

    ''' <summary>
    ''' Runs a scalar lookup built from the trimmed FilePathBox text, the period bounds, the
    ''' ComboBox1 text and the company id. It returns True when the value that comes back equals the
    ''' trimmed FilePathBox text. The result is also kept in _lastSearch.
    ''' </summary>
    Public Function IsUnique() As Boolean
        If _editMode = 1 Then
            ' Single quotes are doubled so the text stays inside its string literal; "O'Neil" is
            ' sent as "O''Neil". FilePathBox is trimmed before the lookup and before the
            ' comparison, so stray spaces do not affect a match.
            _lastSearch = CStr(_dataGateway.ExecuteScalar("" & Replace(Trim(FilePathBox.Text), "'", "''") & "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & "" & Replace(ComboBox1.Text, "'", "''") & "" & AppSettings.CompanyId))
            If Trim(FilePathBox.Text) = _lastSearch Then
                Return True
            End If
            Return False
        End If
        ' Outside mode 1 the query also carries the numeric current id, read with Val so a blank
        ' label sends 0.
        _lastSearch = CStr(_dataGateway.ExecuteScalar("" & Val(CurrentIdLabel.Text) & "" & Replace(Trim(FilePathBox.Text), "'", "''") & "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & "" & Replace(ComboBox1.Text, "'", "''") & "" & AppSettings.CompanyId))
        If Trim(FilePathBox.Text) = _lastSearch Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Requires delete permission and then a Yes answer before running the delete command for the
    ''' current id. A scalar result of 0 reloads the record list and clears the form through
    ''' ClearAndReset2. Any other result shows a message and calls ResetForm instead.
    ''' </summary>
    Private Sub ConfirmDelete(sender As Object, e As EventArgs)
        If AppSettings.CanDelete("") = False Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _commandText = "" & Val(CurrentIdLabel.Text)
            ' The early Exit Sub keeps the success path from falling through to the message and
            ' ResetForm below.
            If _dataGateway.ExecuteScalar(_commandText) = 0 Then
                LoadRecordList()
                ClearAndReset2()
                Exit Sub
            End If
            MsgBox("", MsgBoxStyle.Information)
            ResetForm()
        End If
    End Sub

    Private Sub HandleCancel(sender As Object, e As EventArgs)
        ResetForm()
    End Sub

    Private Sub HandleRefresh(sender As Object, e As EventArgs)
        ConfirmAndClose()
    End Sub

    ''' <summary>
    ''' Calls SaveRecord with two empty arguments, in contrast to ApplyFilter, which passes
    ''' AppSettings.DefaultFilter as the first argument.
    ''' </summary>
    Private Sub ResetFilter(sender As Object, e As EventArgs)
        SaveRecord("", "")
    End Sub

    Private Sub ApplyFilter(sender As Object, e As EventArgs)
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Calls SaveRecord exactly as ApplyFilter does. e.Cancel is left untouched, so the form still
    ''' closes afterwards.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As CancelEventArgs)
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub
End Class
