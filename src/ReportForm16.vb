''' <summary>
''' A report search form that turns a chosen report definition and chosen field names into a SQL
''' query, runs it and shows the rows in ResultsGrid with a totals row. On load, ComboBox1 is filled
''' from FieldList rows for the worksheet site and kept in DS, so combo indexes map straight to DS
''' rows. Leaving ComboBox1 lists the report's column names in AvailableListBox. The user moves
''' names into SelectedListBox. RunSearch then splices them into the report's QUERY text, adds
''' filters and ORDER BY when the report text is "ALL FIELDS", and shapes columns from the FieldList
''' rows whose ParentPK matches the report.
''' </summary>
Public Class ReportForm16
    'VARIABLES
    Dim Gobj As New DataAccess3
    ''' <summary>
    ''' Scratch SQL text that every method overwrites before use, so no value survives between
    ''' calls.
    ''' </summary>
    Dim selectedOPERATOR As String
    ''' <summary>
    ''' Lookup rows behind ComboBox1. RunSearch and ComboBox1_Validating read QUERY, ORDERBY and PK
    ''' by ComboBox1.SelectedIndex, so the rows must stay in the combo's order.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Becomes True after the first auto-size, so later searches keep the column widths the user
    ''' set.
    ''' </summary>
    Dim bol_First_Click As Boolean = False
    ''' <summary>
    ''' Column names of the selected report, rebuilt on each validation of ComboBox1.
    ''' </summary>
    Dim buffer() As String

    Public Sub New()
        InitializeComponent()
        ' This button is wired here rather than with a Handles clause.
        AddHandler SecondaryActionButton.Click, AddressOf SecondaryActionButton_Click
    End Sub

    ''' <summary>
    ''' Binds by column position: column 0 becomes the value and column 1 the display text, whatever
    ''' their names.
    ''' </summary>
    Sub BindDataComboBox(ByVal CBO1 As ComboBox, ByVal selectedOwnerFieldID As String)
        Dim dsComboContent As New DataSet
        dsComboContent.Clear()
        selectedOPERATOR = selectedOwnerFieldID
        Gobj.FillDataset(selectedOPERATOR, dsComboContent)
        CBO1.DataSource = dsComboContent.Tables(0).DefaultView
        CBO1.ValueMember = dsComboContent.Tables(0).Columns(0).ToString
        CBO1.DisplayMember = dsComboContent.Tables(0).Columns(1).ToString
        dsComboContent.Dispose()
    End Sub

    ''' <summary>
    ''' Adds "ALL FIELDS" as item 0, then the second column of each row, so item n+1 matches data
    ''' row n.
    ''' </summary>
    Sub FillComboItems(ByVal Ocmb As ComboBox, ByVal selectedOwnerFieldID As String)
        Dim DSCMB As New DataSet
        DSCMB.Clear()
        selectedOPERATOR = selectedOwnerFieldID
        Gobj.FillDataset(selectedOPERATOR, DSCMB)
        Ocmb.Items.Clear()
        Ocmb.Items.Add("ALL FIELDS")
        For a As Integer = 0 To DSCMB.Tables(0).Rows.Count - 1
            Ocmb.Items.Add(DSCMB.Tables(0).Rows(a)(1))
        Next
        DSCMB.Dispose()
    End Sub

    ''' <summary>
    ''' Same as FillComboItems but without the leading "ALL FIELDS" entry.
    ''' </summary>
    Sub FillListBox(ByVal Olb As ListBox, ByVal selectedOwnerFieldID As String)
        Dim DSLB As New DataSet
        DSLB.Clear()
        selectedOPERATOR = selectedOwnerFieldID
        Gobj.FillDataset(selectedOPERATOR, DSLB)
        Olb.Items.Clear()
        For a As Integer = 0 To DSLB.Tables(0).Rows.Count - 1
            Olb.Items.Add(DSLB.Tables(0).Rows(a)(1))
        Next
        DSLB.Dispose()
    End Sub

    Sub LoadLookupComboBox(ByVal cbo As ComboBox, ByVal selectedOwnerFieldID As String)
        ' Reuses the form-level DS so the rows stay available for later lookups by index.
        DS.Clear()
        selectedOPERATOR = selectedOwnerFieldID
        Gobj.FillDataset(selectedOPERATOR, DS)
        cbo.DataSource = DS.Tables(0).DefaultView
        ' Expects PK and FIELD columns by name.
        cbo.ValueMember = DS.Tables(0).Columns("PK").ToString
        cbo.DisplayMember = DS.Tables(0).Columns("FIELD").ToString
    End Sub

    Sub RunSearch()
        Dim TMPSEL As String = ""

        ' Joins the chosen field names in list order, e.g. SERIAL then CUSTOMER gives
        ' "SERIAL,CUSTOMER".
        For h As Integer = 0 To SelectedListBox.Items.Count - 1

            If h = 0 Then
                TMPSEL = SelectedListBox.Items(h)
            Else
                TMPSEL = TMPSEL & "," & SelectedListBox.Items(h)

            End If
        Next

        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("PLEASE SELECT A FIELD FROM LIST", MsgBoxStyle.Information)
            ComboBox1.Focus()
            Exit Sub
        End If

        Dim WHERESTR As String = ""
        '' Variable to hold WHERE string (used in our SELECT)
        selectedOPERATOR = DS.Tables(0).Rows(ComboBox1.SelectedIndex)("QUERY")
        ' The report's QUERY text carries the marker ",')" where the field list goes; the
        ' validating handler puts "*" there instead.
        selectedOPERATOR = selectedOPERATOR.Replace(",')", TMPSEL)

        '' Amend the WHERE string according to the values of the combo & textboxes

        If ComboBox1.Text = "ALL FIELDS" Then

            ' Val gives 0 for blank or non-numeric text, so the BETO filter is added only for a
            ' positive number.
            If Val(RightFieldBox4.Text) > 0.0 Then
                WHERESTR = " AND BETO=" & Val(RightFieldBox4.Text)
            End If

            If Trim(RightFieldBox1.Text) <> "" Then
                ' Single quotes are doubled so a value such as O'NEIL stays inside the SQL string
                ' literal.
                WHERESTR = WHERESTR & " AND COMPANYCODE='" & Trim(RightFieldBox1.Text).Replace("'", "''") & "'"
            End If

            ' Applied only when both pickers are checked; one checked picker adds no date filter.
            If FromDatePicker.Checked And ToDatePicker.Checked Then
                WHERESTR = WHERESTR & " AND CONVERT(VARCHAR(10), STARTED, 111) BETWEEN '" & Format(FromDatePicker.Value, AppSettings.GDateFormat) & "' AND '" & Format(ToDatePicker.Value, AppSettings.GDateFormat) & "'"
            End If

            ' The LIKE '%...%' filters always go in; a blank box gives '%%', which matches any
            ' non-null value.
            selectedOPERATOR = selectedOPERATOR & " WHERE COMPANY=" & AppSettings.GCompany & " AND SERIAL like '%" & Trim(LeftTextBox1.Text).Replace("'", "''") & "%' AND CUSTOMER like '%" & Trim(LeftTextBox2.Text).Replace("'", "''") & "%' AND EN_NO like '%" & Trim(RightFieldBox5.Text).Replace("'", "''") & "%' AND TXTYPINVENTRY like '%" & Trim(RightFieldBox3.Text).Replace("'", "''") & "%' AND BILLTO like '%" & Trim(RightFieldBox2.Text).Replace("'", "''") & "%'" & WHERESTR

            ' Filters and ORDER BY are added only when the report text is "ALL FIELDS"; other
            ' reports run their QUERY as stored.
            selectedOPERATOR = selectedOPERATOR & " ORDER BY " & DS.Tables(0).Rows(ComboBox1.SelectedIndex)("ORDERBY")
        End If

        Dim dash As New DataSet()
        Gobj.FillDataset(selectedOPERATOR, dash)
        ' Cells are filled by position, so the grid must already have at least as many columns as
        ' the result set.
        ResultsGrid.Rows.Clear()
        For a As Integer = 0 To dash.Tables(0).Rows.Count - 1
            ResultsGrid.Rows.Add()
            'loops thru the record set above, adds a new row for each entry, & transfers data across to output grid
            For b As Integer = 0 To dash.Tables(0).Columns.Count - 1
                ResultsGrid.Rows(a).Cells(b).Value = dash.Tables(0).Rows(a)(b)
            Next
        Next

        ' Extra last row that holds column totals; the -1 and -2 bounds below skip it.
        ResultsGrid.Rows.Add()

        ' Every column starts hidden; only those marked VISIBLE for this report are shown again.
        For D As Integer = 0 To ResultsGrid.Columns.Count - 1
            ResultsGrid.Columns(D).Visible = False
        Next

        Dim dash1 As New DataSet()
        ' Display settings for the chosen report come from FieldList rows whose ParentPK is the
        ' report's PK.
        selectedOPERATOR = "Select * from FieldList where ParentPK=" & DS.Tables(0).Rows(ComboBox1.SelectedIndex)("PK")
        Gobj.FillDataset(selectedOPERATOR, dash1)
        For f As Integer = 0 To dash1.Tables(0).Rows.Count - 1
            If dash1.Tables(0).Rows(f)("VISIBLE") = True Then
                For c As Integer = 0 To dash.Tables(0).Columns.Count - 1
                    ' Matches a settings row to a grid column by the result column's name; Exit
                    ' For stops at the first match.
                    If dash1.Tables(0).Rows(f)("FIELDNAME") = dash.Tables(0).Columns(c).ColumnName Then
                        ResultsGrid.Columns(c).Visible = True
                        ResultsGrid.Columns(c).HeaderText = dash1.Tables(0).Rows(f)("CAPTION")
                        ' Any ALIGN value other than LEFT, RIGHT or CENTER leaves the column's
                        ' alignment unchanged.
                        Select Case UCase(dash1.Tables(0).Rows(f)("ALIGN"))
                            Case "LEFT"
                                ResultsGrid.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                            Case "RIGHT"
                                ResultsGrid.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            Case "CENTER"
                                ResultsGrid.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End Select
                        If Trim(dash1.Tables(0).Rows(f)("FORMAT")) <> "" Then
                            For r As Integer = 0 To ResultsGrid.Rows.Count - 2
                                ' This replaces each cell with formatted text, so the total below
                                ' adds the unformatted values from the result set.
                                ResultsGrid.Rows(r).Cells(c).Value = Format(Val(ResultsGrid.Rows(r).Cells(c).Value), Trim(dash1.Tables(0).Rows(f)("FORMAT")))
                            Next
                        End If
                        ' Sums with Val, so non-numeric or null values count as 0.
                        If UCase(dash1.Tables(0).Rows(f)("TOTAL")) = "Y" Then
                            Dim columnTotal As Double = 0
                            For r As Integer = 0 To ResultsGrid.Rows.Count - 2
                                columnTotal += Val(dash.Tables(0).Rows(r)(c))
                            Next
                            ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells(c).Value = columnTotal
                        End If
                        Exit For
                    End If
                Next
            End If
        Next

        ' The totals row is not counted, e.g. 10 result rows give 11 grid rows and "10 Records".
        StatusLabel.Text = CStr(ResultsGrid.Rows.Count - 1) & " Records"

        If bol_First_Click = False Then
            AutoSizeResultColumns()
        End If

    End Sub

    Sub AutoSizeResultColumns()
        ResultsGrid.AutoResizeColumns()
        ' Sizing with AllCells and then switching to None fixes the widths once and leaves them to
        ' the user afterward.
        ResultsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        bol_First_Click = True
        ResultsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
    End Sub

    Private Sub ReportForm16_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLookupComboBox(ComboBox1, "Select * from FieldList where site = 'WORKSHEET'")
        ' The selected column list comes from the combo's Tag, and FillComboItems shows the second
        ' column.
        FillComboItems(HiddenComboBox, "Select " & HiddenComboBox.Tag & " from FieldList where site='ALL' and (PK='1' or PK='2' or PK='3' or PK='4')")
        ComboBox1.SelectedIndex = 0
        HiddenComboBox.SelectedIndex = 0
    End Sub

    Private Sub Field_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HiddenComboBox.KeyPress, LeftTextBox2.KeyPress, LeftTextBox1.KeyPress, ToDatePicker.KeyPress, FromDatePicker.KeyPress, ComboBox1.KeyPress
        ' Enter (character 13) moves focus to the next control, like Tab.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub Combo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HiddenComboBox.Enter, ComboBox1.Enter
        ' Late-bound on sender, so only controls with Items, SelectedIndex and DroppedDown should
        ' be wired here.
        If sender.Items.Count > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    Private Sub ResultsGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultsGrid.CellDoubleClick
        If ResultsGrid.Rows.Count > 0 Then
            ' Once any search has run, the grid holds at least the totals row, so this branch is
            ' taken.
            AppSettings.flg = "form"
        End If

    End Sub

    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click

        ' RunSearch needs at least one chosen field to build the column list.
        If SelectedListBox.Items.Count = 0 Then
            MsgBox("PLEASE SELECT A LIST OF FIELDS TO SNAPSHOT", MsgBoxStyle.Information)
            Exit Sub
        End If

        '1) Load the chosen fields into a string of comma seperated fields
        RunSearch()

    End Sub

    Private Sub LeftTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftTextBox2.TextChanged, LeftTextBox1.TextChanged
        ' Once fields are chosen, each keystroke in these boxes reruns the whole query.
        If SelectedListBox.Items.Count = 0 Then
            Exit Sub
        End If
        RunSearch()
    End Sub

    ''' <summary>
    ''' Shows every field of the chosen query: all the available fields are chosen and the snapshot
    ''' runs.
    ''' </summary>
    Private Sub SecondaryActionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Cleared first so that adding all fields does not duplicate names already chosen.
        SelectedListBox.Items.Clear()
        AddAllButton_Click(sender, e)
        SearchButton_Click(sender, e)
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub ComboBox1_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBox1.Validating
        'Purpose of this sub is to update the right & left hand listboxes
        'selecting various required elements
        AvailableListBox.Items.Clear()
        ' Changing report discards the earlier choice, because column names differ between
        ' reports.
        SelectedListBox.Items.Clear()
        If ComboBox1.SelectedIndex <> -1 Then
            selectedOPERATOR = DS.Tables(0).Rows(ComboBox1.SelectedIndex)("QUERY")
            selectedOPERATOR = selectedOPERATOR.Replace(",')", "*")
            Dim DSFIELDS As New DataSet
            ' Runs the report query with "*" only to learn its column names.
            Gobj.FillDataset(selectedOPERATOR, DSFIELDS)

            ReDim buffer(DSFIELDS.Tables(0).Columns.Count - 1)
            For a As Integer = 0 To DSFIELDS.Tables(0).Columns.Count - 1
                buffer(a) = DSFIELDS.Tables(0).Columns(a).ColumnName
            Next
            ' Only the "ALL FIELDS" report offers its columns for choosing; for other reports
            ' AvailableListBox stays empty.
            If ComboBox1.Text = "ALL FIELDS" Then
                AvailableListBox.Items.AddRange(buffer)
            End If
        End If

    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        ' There is no check for names already chosen, so a field can be added twice.
        SelectedListBox.Items.Add(AvailableListBox.SelectedItem)
    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        SelectedListBox.Items.Remove(SelectedListBox.SelectedItem)
    End Sub

    Private Sub AddAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAllButton.Click
        'SELECT ALL FROM LEFT BOX
        For i As Integer = 0 To AvailableListBox.Items.Count - 1
            SelectedListBox.Items.Add(AvailableListBox.Items(i))
        Next
    End Sub

    Private Sub ClearSelectedButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSelectedButton.Click
        'Clear the CHOSEN (Right) LISTBOX
        SelectedListBox.Items.Clear()
    End Sub

    Private Sub MoveUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpButton.Click
        If SelectedListBox.SelectedItems.Count = 1 And (SelectedListBox.SelectedIndex) > 0 Then
            Dim SelectedRefreshIndex As Integer = SelectedListBox.SelectedIndex
            Dim SelectedItem As Object = SelectedListBox.SelectedItem
            If SelectedRefreshIndex <> -1 Then
                SelectedListBox.Items.RemoveAt(SelectedRefreshIndex)
                SelectedListBox.Items.Insert(SelectedRefreshIndex - 1, SelectedItem)
                ' Reselecting keeps the moved item highlighted and fires SelectedIndexChanged,
                ' which updates the move buttons.
                SelectedListBox.SelectedItem = SelectedItem
            End If
        End If
    End Sub

    Private Sub MoveDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownButton.Click
        ' The bound check stops the last item from moving past the end.
        If SelectedListBox.SelectedItems.Count = 1 And (SelectedListBox.SelectedIndex) < SelectedListBox.Items.Count - 1 Then
            Dim SelectedRefreshIndex As Integer = SelectedListBox.SelectedIndex
            Dim SelectedItem As Object = SelectedListBox.SelectedItem
            If SelectedRefreshIndex <> -1 Then
                SelectedListBox.Items.RemoveAt(SelectedRefreshIndex)
                SelectedListBox.Items.Insert(SelectedRefreshIndex + 1, SelectedItem)
                SelectedListBox.SelectedItem = SelectedItem
            End If
        End If
    End Sub

    Private Sub AvailableListBox_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AvailableListBox.MouseDoubleClick
        SelectedListBox.Items.Add(AvailableListBox.SelectedItem)
    End Sub

    Private Sub SelectedListBox_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SelectedListBox.MouseDoubleClick
        SelectedListBox.Items.Remove(SelectedListBox.SelectedItem)
    End Sub

    Private Sub SelectedListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedListBox.SelectedIndexChanged
        Dim SelectedRefreshIndex As Integer = SelectedListBox.SelectedIndex
        ' Case 0 is tested first, so with one item the up button is off and the down button on.
        ' With an empty list no item is selected; -1 then equals Count - 1 and takes the second
        ' case.
        Select Case SelectedRefreshIndex
            Case 0
                MoveUpButton.Enabled = False
                MoveDownButton.Enabled = True

            Case SelectedListBox.Items.Count - 1
                MoveUpButton.Enabled = True
                MoveDownButton.Enabled = False
            Case Else
                MoveUpButton.Enabled = True
                MoveDownButton.Enabled = True
        End Select
    End Sub

End Class
