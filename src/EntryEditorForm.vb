''' <summary>
''' Lets the user browse, add, edit and delete customer contact rows in tbl_Person_Master through a
''' grid with a detail panel. The grid is loaded from dbo.fn_SL for the current company, and the
''' owner combo is loaded from tbl_Company. Selecting a row copies its cells into the detail
''' controls, and Label32 then holds the p_id key that update, delete and the duplicate check rely
''' on. The New and Edit buttons set gmode to 1 or 0 and unlock GroupBox2. Save validates the
''' fields, rejects a duplicate Name, runs an INSERT or UPDATE based on gmode, and then returns to
''' browse mode with gmode reset to -1.
''' </summary>
Public Class EntryEditorForm
#Region " Public Declarations "
    ''' <summary>
    ''' Backs the main grid; LoadGrid empties and refills it on every reload.
    ''' </summary>
    Dim dtPayment As DataSet = New DataSet
    ''' <summary>
    ''' Backs the owner combo; LoadCategories empties and refills it.
    ''' </summary>
    Dim dtBranch As DataSet = New DataSet
    Dim cnTools As New DataAccess3
    ''' <summary>
    ''' Shared scratch buffer for the SQL text that each method builds just before it runs a
    ''' statement.
    ''' </summary>
    Dim gsStrSQL As String
    ''' <summary>
    ''' Form mode: -1 is browsing with nothing pending, 1 is adding and 0 is editing. Save, the
    ''' duplicate check and close confirmation all branch on this value.
    ''' </summary>
    Dim gmode As Integer = -1
    ''' <summary>
    ''' Receives the Name returned by the duplicate lookup in IsDuplicateCode.
    ''' </summary>
    Dim gsUID As String
    Dim gsOldRec As String
    Dim gbFlag As Boolean = False

#End Region

#Region " Private functions/subroutines "
    Public Sub LoadGrid()
        ' Empties the existing tables before the reload, so the grid shows only the rows just
        ' loaded.
        dtPayment.Clear()
        ' AppSettings.cmp is concatenated without quotes as the function argument, so it must hold
        ' a numeric company id.
        gsStrSQL = "SELECT SLName, SLAddress, SLAddress2, State, PostCode, cmp_Abbr_TH, Tel, Amendsive, Product, SLID FROM dbo.fn_SL(" & AppSettings.cmp & ") ORDER BY SLAddress"
        cnTools.bsubDataLoad(gsStrSQL, dtPayment)
        ' Binding to Tables(0) requires bsubDataLoad to have created at least one table in the
        ' DataSet.
        Me._gridMain.DataSource = dtPayment.Tables(0).DefaultView
        ' Hidden columns stay in the bound view, so code can still read their cell values.
        Me.GridView.Columns("SLAddress").Visible = False
        Me.GridView.Columns("SLAddress2").Visible = False
        Me.GridView.Columns("State").Visible = False
        Me.GridView.Columns("PostCode").Visible = False
        Me.GridView.Columns("Amendsive").Visible = False
        Me.GridView.Columns("Product").Visible = False
        Me.GridView.Columns("SLID").Visible = False
        Me.GridView.Columns("SLName").Caption = "Customer"
        Me.GridView.Columns("cmp_Abbr_TH").Caption = "Company"
        Me.GridView.Columns("Tel").Caption = "Tel."
        Me.GridView.OptionsView.ColumnAutoWidth = False
        Me.GridView.BestFitColumns()
        ' A Count summary on Tel counts rows, so the footer shows the number of loaded contacts.
        Me.GridView.Columns("Tel").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me.GridView.Columns("Tel").SummaryItem.DisplayFormat = "Total: {0:#,##0} Customer Contacts"
        ' Runs after the column setup, so a saved layout under the "frmPerson" key can override
        ' it; mnuCustomizeGrid uses the same key.
        AppSettings.EnableLayoutData(GridView, "frmPerson")

        Exit Sub
    End Sub

    Public Sub LoadCategories()
        dtBranch.Clear()
        ' Keeps only active rows for the current company id, so the combo offers that company
        ' alone.
        gsStrSQL = "SELECT cmp_ID,cmp_Abbr_TH FROM tbl_Company where cmp_Active='1' AND cmp_ID=" & AppSettings.cmp & ""
        cnTools.bsubDataLoad(gsStrSQL, dtBranch)
        Me.cmbOwner.DataSource = dtBranch.Tables(0).DefaultView
        Me.cmbOwner.DisplayMember = "cmp_Abbr_TH"
        ' cmp_ID becomes SelectedValue, which the save methods store in the Type column.
        Me.cmbOwner.ValueMember = "cmp_ID"
        Exit Sub
    End Sub

    Public Sub FillComboBox(cb As ComboBox, ByVal sStr As String)
        Dim dt As DataSet = New DataSet
        dt.Clear()
        gsStrSQL = sStr
        cnTools.bsubDataLoad(gsStrSQL, dt)
        ' Adds a placeholder at index 0, so data items start at index 1; the combo is not cleared
        ' first, so a second call appends again.
        cb.Items.Add("Select Item")
        For x As Integer = 0 To dt.Tables(0).Rows.Count - 1
            ' Only column 1 of each row is added, so the query must return at least two columns.
            cb.Items.Add(dt.Tables(0).Rows(x)(1))
        Next
        dt.Dispose()
    End Sub

    Public Sub FillFieldsFromGrid()
        If GridView.SelectedRowsCount > 0 Then
            ' Label32 keeps the record key that UpdateRecord, DeleteRecord and IsDuplicateCode put
            ' in their WHERE clauses.
            Me.Label32.Text = GridView.GetFocusedRowCellValue("ID")
            Me._txtTitle.Text = GridView.GetFocusedRowCellValue("Name")
            Me.cmbSex.Text = GridView.GetFocusedRowCellValue("Contact")
            Me.txtTeaL.Text = GridView.GetFocusedRowCellValue("Tel")
            Me.txtFax.Text = GridView.GetFocusedRowCellValue("Fax")
            Me._txtOwner.Text = GridView.GetFocusedRowCellValue("Mobile")
            Me._txtNote.Text = GridView.GetFocusedRowCellValue("email")
            Me.cmbCntPer.Text = GridView.GetFocusedRowCellValue("Product")
            ' Val turns a null or non-numeric Type into 0, which clears the owner. A positive
            ' value such as 3 selects the company whose cmp_ID is 3, and a negative value leaves
            ' the combo unchanged.
            If Val(GridView.GetFocusedRowCellValue("Type")) = 0 Then
                cmbOwner.SelectedIndex = -1
            Else
                If Val(GridView.GetFocusedRowCellValue("Type")) > 0 Then
                    Me.cmbOwner.SelectedValue = GridView.GetFocusedRowCellValue("Type")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal; O'Neil becomes
    ''' O''Neil. Every text value sent to the database passes through here.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Public Sub SaveNewRecord()
        Dim amd As Integer
        ' SelectedValue here is the cmp_ID that LoadCategories binds as ValueMember. Or evaluates
        ' both sides, which is harmless with two property reads.
        amd = If(cmbOwner.SelectedIndex = -1 Or Trim(cmbOwner.Text) = "", 0, CInt(cmbOwner.SelectedValue))
        ' Every value is trimmed before it is inserted, and the owner id is written as a quoted
        ' literal in Type.
        gsStrSQL = "INSERT INTO tbl_Person_Master (Name, Contact, Tel, Fax, Mobile, email, Product, Type) VALUES ('" & SqlText(Trim(Me._txtTitle.Text)) & "','" & SqlText(Trim(Me.cmbSex.Text)) & "','" & SqlText(Trim(Me.txtTeaL.Text)) & "','" & SqlText(Trim(Me.txtFax.Text)) & "','" & SqlText(Trim(Me._txtOwner.Text)) & "','" & SqlText(Trim(Me._txtNote.Text)) & "','" & SqlText(Trim(Me.cmbCntPer.Text)) & "','" & amd & "');"
        cnTools.bsubExecTrans(gsStrSQL)
        Exit Sub
    End Sub

    Public Sub UpdateRecord()
        Dim amd As Integer
        amd = If(cmbOwner.SelectedIndex = -1 Or Trim(cmbOwner.Text) = "", 0, CInt(cmbOwner.SelectedValue))
        ' Only Name and Contact are trimmed here; the other fields are stored exactly as typed.
        gsStrSQL = "UPDATE tbl_Person_Master SET Name='" & SqlText(Trim(Me._txtTitle.Text)) & "', Contact='" & SqlText(Trim(Me.cmbSex.Text)) & "', Tel='" & SqlText(Me.txtTeaL.Text) & "', Fax='" & SqlText(Me.txtFax.Text) & "', Mobile='" & SqlText(Me._txtOwner.Text) & "',email='" & SqlText(Me._txtNote.Text) & "', Product='" & SqlText(Me.cmbCntPer.Text) & "', Type='" & amd & "' WHERE p_id = '" & SqlText(Me.Label32.Text) & "'"
        cnTools.bsubExecTrans(gsStrSQL)
        Exit Sub
    End Sub

    Public Sub DeleteRecord()
        ' Removes the row whose p_id matches the key shown in Label32.
        gsStrSQL = "DELETE FROM tbl_Person_Master WHERE p_id = '" & SqlText(Me.Label32.Text) & "'"
        cnTools.bsubExecTrans(gsStrSQL)
        Exit Sub
    End Sub

    Public Sub ShowBrowseMode()
        ' Loads the owner combo before the grid, so company names are already available when a row
        ' is selected.
        LoadCategories()
        GroupBox2.Enabled = False
        btnNew.Enabled = True
        _btnEdit.Enabled = False
        btnSave.Enabled = False
        _btnDelete.Enabled = False
        btnClear.Enabled = True
        _btnRefresh.Enabled = True
        _gridMain.Enabled = True
        btnNew.Focus()
        LoadGrid()
    End Sub

    Public Sub ShowAddMode()
        GroupBox2.Enabled = True
        _gridMain.Enabled = False
        btnNew.Enabled = False
        _btnEdit.Enabled = False
        btnSave.Enabled = True
        _btnDelete.Enabled = False
        btnClear.Enabled = True
        _btnRefresh.Enabled = True
        _txtTitle.Focus()
        ' Setting 1 makes Save insert, and makes the duplicate check search every existing Name.
        gmode = 1
    End Sub

    Public Sub ShowEditMode()
        GroupBox2.Enabled = True
        _gridMain.Enabled = False
        btnNew.Enabled = False
        _btnEdit.Enabled = False
        btnSave.Enabled = True
        _btnDelete.Enabled = False
        btnClear.Enabled = True
        _btnRefresh.Enabled = True
        ' Setting 0 makes Save update the row in Label32, and makes the duplicate check skip that
        ' row.
        gmode = 0
        _txtTitle.Focus()
        gsOldRec = Trim(_txtTitle.Text)
    End Sub

    Public Sub ClearInputs()
        _txtTitle.Clear()
        txtTeaL.Clear()
        _txtTitle.Clear()
        cmbSex.SelectedIndex = -1
        txtTeaL.Clear()
        txtFax.Clear()
        _txtOwner.Clear()
        _txtNote.Clear()
        ' Leaving the owner unselected makes the next save store 0 in Type.
        cmbOwner.SelectedIndex = -1
        cmbCntPer.SelectedIndex = -1
    End Sub

    Public Sub SaveAndBrowse()
        ' Reloads first so the grid shows the row that was just saved.
        LoadGrid()
        GroupBox2.Enabled = False
        _gridMain.Enabled = True
        btnNew.Enabled = True
        _btnEdit.Enabled = False
        btnSave.Enabled = False
        _btnDelete.Enabled = False
        btnClear.Enabled = True
        _btnRefresh.Enabled = True
        btnNew.Focus()
        ClearInputs()
        ' Resetting the mode lets CloseOrConfirm close the form without a prompt.
        gmode = -1
    End Sub

    Public Sub RefreshBrowse()
        ' Does the same as SaveAndBrowse but leaves gmode unchanged; it is used after a delete.
        LoadGrid()
        GroupBox2.Enabled = False
        _gridMain.Enabled = True
        btnNew.Enabled = True
        _btnEdit.Enabled = False
        btnSave.Enabled = False
        _btnDelete.Enabled = False
        btnClear.Enabled = True
        _btnRefresh.Enabled = True
        btnNew.Focus()
        ClearInputs()
    End Sub

    Public Sub CancelEdit()
        GroupBox2.Enabled = False
        _gridMain.Enabled = True
        btnNew.Enabled = True
        btnNew.Focus()
        _btnEdit.Enabled = False
        btnSave.Enabled = False
        _btnDelete.Enabled = False
        ' Unlike the other browse states, this one also disables the Clear button.
        btnClear.Enabled = False
        _btnRefresh.Enabled = True
        gmode = -1
        ClearInputs()
    End Sub

    Public Sub CloseOrConfirm()
        ' gmode -1 means nothing is pending, so the form closes without asking.
        If gmode = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("Discard the changes and close?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Public Function IsDuplicateCode() As Boolean
        ' In add mode, any existing row with the same trimmed Name counts as a duplicate.
        If gmode = 1 Then
            gsUID = CStr(cnTools.bfnGetValue("SELECT Name FROM tbl_Person_Master WHERE Name='" & SqlText(Trim(Me._txtTitle.Text)) & "'"))
            If Trim(Me._txtTitle.Text) = gsUID Then
                Return True
            End If
            Return False
        End If
        ' In edit mode, the row being edited is excluded. For example, if p_id 7 is renamed to a
        ' Name that p_id 9 already has, the lookup returns that Name and the check returns True.
        gsUID = CStr(cnTools.bfnGetValue("SELECT Name FROM tbl_Person_Master WHERE p_id <> '" & SqlText(Me.Label32.Text) & "' AND Name='" & SqlText(Trim(Me._txtTitle.Text)) & "'"))
        If Trim(Me._txtTitle.Text) = gsUID Then
            Return True
        End If
        Return False
    End Function

#End Region

    ' Start Section 7 : Form's controls event ============================================================

    Private Sub frmLanguage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowBrowseMode()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A role at index 0 skips the rights check. And evaluates both sides, so CheckAccessRight
        ' is still called for that role.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CheckAccessRight("Add new customer contact(customerperson)") Then
            MsgBox("No right access.[Add new customer contact]", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A second gate that applies after the rights check, whatever the role.
        If Not AppSettings.CanAdd("btnnew") Then
            MsgBox("Unable to add new customer today!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ShowAddMode()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CheckAccessRight("Edit customer contact(customerperson)") Then
            MsgBox("No right access.[Edit customer contact]", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("btnnew") Then
            MsgBox("Unable to Edit without data!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ShowEditMode()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The checks run in order: Name, cmbSex, cmbCntPer, then the duplicate check. The first
        ' failure focuses its control and stops the save.
        If Trim(Me._txtTitle.Text) = "" Then
            MsgBox("Prefix/Name  could not set to  blank.", MsgBoxStyle.Information)
            Me._txtTitle.Focus()
            Exit Sub
        End If

        ' Typed text that matches no list item leaves SelectedIndex at -1, so it is rejected like
        ' a blank entry.
        If Me.cmbSex.SelectedIndex = -1 Or Trim(Me.cmbSex.Text) = "" Then
            MsgBox("The Position type could not set to  blank.", MsgBoxStyle.Information)
            Me.cmbSex.Focus()
            Exit Sub
        End If

        If Me.cmbCntPer.SelectedIndex = -1 Or Trim(Me.cmbCntPer.Text) = "" Then
            MsgBox("The Company name  could not set to  blank.", MsgBoxStyle.Information)
            Me.cmbCntPer.Focus()
            Exit Sub
        End If

        If IsDuplicateCode() Then
            MsgBox("The Customer Contact Person  could not set to  blank.", MsgBoxStyle.Critical)
            Me._txtTitle.Focus()
            Exit Sub
        End If

        ' Any mode other than 1 runs an update, but Save is enabled only in add and edit modes.
        If (gmode = 1) Then
            SaveNewRecord()
        Else
            UpdateRecord()
        End If

        SaveAndBrowse()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CheckAccessRight("Delete customer contact(customerperson)") Then
            MsgBox("No right access.[Delete customer contact]", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AppSettings.CanDelete("Add new customer contact(customerperson)") Then
            MsgBox("Unable to delete without data!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' After confirmation, the row is deleted and the grid is reloaded with the inputs cleared.
        If MsgBox("Confirm delete this customer Branch? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            RefreshBrowse()
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CancelEdit()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CloseOrConfirm()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the grid is reloaded; button states, inputs and gmode stay as they are.
        LoadGrid()
    End Sub

    Private Sub txtName_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Late binding on sender highlights whichever control gets focus; this requires Option
        ' Strict Off.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub txtName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

    Private Sub gvwMooDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Copies the row into the detail fields but leaves GroupBox2 disabled, so the user must
        ' choose Edit or Delete next.
        If Not GridView.GetSelectedRows().Length = 0 Then
            FillFieldsFromGrid()
            btnClear.Enabled = True
            _btnEdit.Enabled = True
            _btnDelete.Enabled = True
            btnSave.Enabled = False
            btnNew.Enabled = False
        End If
    End Sub

    Private Sub gvwMooDet_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not GridView.GetSelectedRows().Length = 0 Then
            ' The fields are filled before the rights checks, so a refused edit still shows the
            ' selected row.
            FillFieldsFromGrid()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CheckAccessRight("btnnew") Then
                MsgBox("No right access.[Edit customer contact]", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("btnnew") Then
                MsgBox("Unable to Edit without data!", MsgBoxStyle.Information)
                Exit Sub
            End If
            ShowEditMode()
        End If
    End Sub

    Private Sub gvwMooDet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Not GridView.GetSelectedRows().Length = 0 Then
            ' Runs the same handling as a click, so moving through the grid with the keyboard also
            ' refreshes the detail fields.
            FillFieldsFromGrid()
            btnClear.Enabled = True
            _btnEdit.Enabled = True
            _btnDelete.Enabled = True
            btnSave.Enabled = False
            btnNew.Enabled = False
        End If
    End Sub

    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Chr(13) is the Enter key.
        If e.KeyChar = Chr(13) Then
            If Trim(Me._txtTitle.Text) <> "" Then
                ' HOME followed by shift+END selects all the text in the focused control.
                SendKeys.Send("{HOME}+{END}")
            End If
        End If
    End Sub

    Private Sub cmbSexControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            If Not (Me.cmbSex.SelectedIndex = -1 Or Trim(Me.cmbSex.Text) = "") Then
                ' Enter moves focus on only when a list item is actually chosen.
                SendKeys.Send("{TAB}")
            End If

        End If
    End Sub

    Private Sub cmbCntPerControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            If Not (Me.cmbCntPer.SelectedIndex = -1 Or Trim(Me.cmbCntPer.Text) = "") Then
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    Private Sub txtAddControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            ' The % prefix sends Alt with TAB.
            SendKeys.Send("%{TAB}")
        End If
    End Sub

    Private Sub cmbControl_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With sender
            ' If nothing is chosen, selects the first item, which is the placeholder when the
            ' combo was filled by FillComboBox, and then opens the list.
            If .Items.Count > 0 And .SelectedIndex = -1 Then .SelectedIndex = 0
            .DroppedDown = True
        End With
    End Sub

    Private Sub mnuCustomizeGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Uses the same "frmPerson" layout key that LoadGrid applies.
        AppSettings.grdMnuCustClick(GridView, "frmPerson", Me)
    End Sub

    ' End Section 7 : Form's controls event =============================================================

End Class
