Imports DevExpress.Utils
Imports DevExpress.XtraPrinting

''' <summary>
''' Lists records in a DevExpress grid and edits one record at a time in the details group. The mode
''' field drives the workflow. A grid click or key copies the focused row into the editors. Add or
''' Modify unlock the details group and set mode. Save validates and writes through stored
''' procedures, then FinishSaveState reloads the grid and clears the editors. Every database call
''' goes through the shared sq object, and most statements are assembled in the shared sqlText field
''' just before they run.
''' </summary>
Public Class RecordEditForm4
    ''' <summary>
    ''' Backing data for the grid. LoadRecords clears and refills it, and the grid binds to the
    ''' default view of its first table.
    ''' </summary>
    Dim ds As DataSet = New DataSet
    ''' <summary>
    ''' Holds the owner list bound to CmbOwner. LoadOwners clears it before each refill so rows from
    ''' earlier loads do not accumulate.
    ''' </summary>
    Dim ds2 As DataSet = New DataSet
    ''' <summary>
    ''' Every query, procedure call and scalar lookup in this form goes through this one instance,
    ''' so each runProc, addPara and execNonQuery sequence is issued back to back on it.
    ''' </summary>
    Dim sq As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' Scratch text for the statement about to run. Nearly every method overwrites it, so it only
    ''' holds meaningful text right after it is assigned.
    ''' </summary>
    Dim sqlText As String
    ''' <summary>
    ''' Editing state: -1 when idle, 1 after EnterAddMode, 0 after EnterEditMode. BtnSave_Click,
    ''' CodeExists, NameExists, WriteAuditEntry and CloseForm branch on it. FinishSaveState,
    ''' FinishDeleteState and CancelEdit put it back to -1.
    ''' </summary>
    Dim mode As Integer = -1
    ''' <summary>
    ''' Last value returned by the number lookup in CodeExists.
    ''' </summary>
    Dim ism As String
    ''' <summary>
    ''' Last value returned by the name lookup in NameExists.
    ''' </summary>
    Dim remar As String
    ''' <summary>
    ''' Trimmed record number captured when EnterEditMode starts, before any edits are typed.
    ''' </summary>
    Dim remov As String
    Dim newsts As Boolean = False
    ''' <summary>
    ''' Text placed in front of the padded id by AssignNextCode. ResetForm sets it back to blank
    ''' before each browse cycle.
    ''' </summary>
    Dim newsp As String = ""

    ''' <summary>
    ''' Sets visibility, alignment and captions on grid columns looked up by name. The columns only
    ''' exist once the grid is bound, so this must run after GridRecords.DataSource is assigned.
    ''' LoadRecords calls it after binding and before restoring the saved layout.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        GridViewRecords.Columns("").Caption = ""
        GridViewRecords.Columns("").Caption = ""
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Caption = ""
        GridViewRecords.Columns("").Caption = ""
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
        GridViewRecords.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a query made of fixed text, the caller's filter and, when
    ''' AppSettings.com is False, an extra clause limiting Part_I_ID to AppSettings.usingcom. The
    ''' filter is concatenated into the SQL exactly as given, so callers pass SQL text rather than a
    ''' plain value.
    ''' </summary>
    Public Sub LoadRecords(ByVal filter As String)
        Dim conn As String = ""
        If AppSettings.com = False Then
            conn = conn & " and Part_I_ID in (" & AppSettings.usingcom
        End If
        ' Clearing first keeps rows from the previous load from being merged into the new result.
        ds.Clear()
        sqlText = "" & filter & "" & conn & ""
        sq.runQuery(sqlText, ds)
        GridRecords.DataSource = ds.Tables(0).DefaultView
        ' Auto width is turned off before BestFitColumns, so each column keeps the width fitted to
        ' its content and the grid scrolls horizontally instead of squeezing columns.
        GridViewRecords.OptionsView.ColumnAutoWidth = False
        GridViewRecords.BestFitColumns()
        ' The count summary under this column shows how many rows the query returned.
        GridViewRecords.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridViewRecords.Columns("").SummaryItem.DisplayFormat = ""
        ' Column settings are applied to the freshly bound columns, then the stored layout is
        ' loaded last, so a saved user layout takes precedence over the settings just applied.
        ConfigureGridColumns()
        AppSettings.loadGridLayout(GridViewRecords, "")
    End Sub

    ''' <summary>
    ''' Refills the owner combo from ds2. DisplayMember and ValueMember are set after the data
    ''' source, and the save methods read CmbOwner.SelectedValue, which comes from the ValueMember
    ''' column.
    ''' </summary>
    Public Sub LoadOwners()
        ds2.Clear()
        sqlText = ""
        sq.runQuery(sqlText, ds2)
        CmbOwner.DataSource = ds2.Tables(0).DefaultView
        CmbOwner.DisplayMember = ""
        CmbOwner.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Fills any combo with a blank first entry followed by the second column (index 1) of each
    ''' result row. Items are added without clearing, so calling it twice on the same combo doubles
    ''' the list. A result of 3 rows leaves the combo with 4 items.
    ''' </summary>
    Public Sub FillComboFromQuery(ByVal combo As ComboBox, ByVal query As String)
        Dim dsCombo As DataSet = New DataSet
        dsCombo.Clear()
        sqlText = query
        sq.runQuery(sqlText, dsCombo)
        combo.Items.Add("")
        For i As Integer = 0 To dsCombo.Tables(0).Rows.Count - 1
            combo.Items.Add(dsCombo.Tables(0).Rows(i)(1))
        Next
        ' The temporary DataSet is disposed here because the combo keeps only the copied cell
        ' values.
        dsCombo.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the details editors through a stored procedure, passing LblId as an integer and then
    ''' the trimmed text fields in a fixed order. Val turns the label text into a number, so blank
    ''' text gives 0 and "12x" gives 12. BtnSave_Click calls this when mode is 1.
    ''' </summary>
    Public Sub UpdateRecord()
        sq.runProc("", CommandKind.StoredProcedure)
        sq.addPara("", SqlDataType.int, Val(LblId.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtNumber.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtName.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.int, CmbOwner.SelectedValue, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtAddress.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtAddressLine.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtPhone.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtRegion.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtKeyReadOnly.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtCity.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtSecondary.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtShortCode.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtZip.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtReference.Text), ParamDirection.Input, True)
        ' An unchecked date picker sends DBNull instead of whatever date it displays, so a cleared
        ' date is stored as null.
        If DtpStartDate.Checked Then
            sq.addPara("", SqlDataType.DateTime, DtpStartDate.Text, ParamDirection.Input, True)
        Else
            sq.addPara("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If DtpDueDate.Checked Then
            sq.addPara("", SqlDataType.DateTime, DtpDueDate.Text, ParamDirection.Input, True)
        Else
            sq.addPara("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' Combo boxes pass their Text untrimmed, unlike the text boxes around them.
        sq.addPara("", SqlDataType.varchar, CmbTerm.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtAltCode.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtEmail.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, CmbFrequency.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtLanguage.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtArea.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtExt.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtFullName.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtComments.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtShortName.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtContactName.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtRemarks.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, CmbCategory.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, CmbType.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtLocation.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtDepartment.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, CmbPriority.Text, ParamDirection.Input, True)
        ' The list closes with a constant 0, the active flag and the current company id.
        ' InsertRecord sends its closing values in a different order, so each list must stay
        ' matched to its own procedure.
        sq.addPara("", SqlDataType.int, 0, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.Bit, ChkActive.Checked, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.int, AppSettings.usingcom, ParamDirection.Input, True)
        sq.execNonQuery()
        ' Only a non-zero amount adds this step: the record's id is looked up by its number and
        ' company, then handed to WriteAuditEntry. Apostrophes in the number are doubled to keep
        ' the text literal intact, e.g. O'B-1 becomes O''B-1.
        If Val(TxtAmount.Text) <> 0 Then
            sqlText = "" & Replace(Trim(TxtNumber.Text), "'", "''") & "" & AppSettings.usingcom
            WriteAuditEntry(CInt(sq.execScalar(sqlText)))
        End If
    End Sub

    ''' <summary>
    ''' Runs one statement built from a source name and a value. Only the value has its apostrophes
    ''' doubled; source is inserted exactly as given. LookupBox_KeyDown passes a control's Name as
    ''' source.
    ''' </summary>
    Public Sub LogChange(ByVal source As String, ByVal value As String)
        sqlText = "" & source & "" & Replace(value, "'", "''") & ""
        sq.runSql(sqlText)
    End Sub

    ''' <summary>
    ''' Sends the same field list as UpdateRecord, with two differences at the end: the company id
    ''' comes before the active flag, and LblStatus is sent as one more integer. Afterwards
    ''' WriteAuditEntry receives that same LblStatus value, so the label must hold the loaded
    ''' record's id. BtnSave_Click calls this whenever mode is not 1.
    ''' </summary>
    Public Sub InsertRecord()
        sq.runProc("", CommandKind.StoredProcedure)
        sq.addPara("", SqlDataType.int, Val(LblId.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtNumber.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtName.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.int, CmbOwner.SelectedValue, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtAddress.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtAddressLine.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtPhone.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtRegion.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtKeyReadOnly.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtCity.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtSecondary.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtShortCode.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtZip.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtReference.Text), ParamDirection.Input, True)
        If DtpStartDate.Checked Then
            sq.addPara("", SqlDataType.DateTime, DtpStartDate.Text, ParamDirection.Input, True)
        Else
            sq.addPara("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If DtpDueDate.Checked Then
            sq.addPara("", SqlDataType.DateTime, DtpDueDate.Text, ParamDirection.Input, True)
        Else
            sq.addPara("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        sq.addPara("", SqlDataType.varchar, CmbTerm.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtAltCode.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtEmail.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, CmbFrequency.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtLanguage.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtArea.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtExt.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtFullName.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtComments.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtShortName.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtContactName.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtRemarks.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, CmbCategory.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, CmbType.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtLocation.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, Trim(TxtDepartment.Text), ParamDirection.Input, True)
        sq.addPara("", SqlDataType.varchar, CmbPriority.Text, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.int, 0, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.int, AppSettings.usingcom, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.Bit, ChkActive.Checked, ParamDirection.Input, True)
        sq.addPara("", SqlDataType.int, Val(LblStatus.Text), ParamDirection.Input, True)
        sq.execNonQuery()
        ' Unlike UpdateRecord, this calls WriteAuditEntry even when the amount is blank or 0. If a
        ' period branch matches, an amount of 0 is written.
        WriteAuditEntry(CInt(Val(LblStatus.Text)))
    End Sub

    ''' <summary>
    ''' Writes role-scoped audit statements for a record id. The role code comes from the
    ''' AppSettings.userTable row whose position equals the selected index of the session's role
    ''' selector, so that selector and the table must line up row for row.
    ''' </summary>
    Public Sub WriteAuditEntry(ByVal auditId As Integer)
        Dim roleCode As String = CStr(AppSettings.userTable.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
        ' In edit mode (0) an extra statement runs first for this role and id. In add mode (1) it
        ' is skipped.
        If mode = 0 Then
            sqlText = "" & roleCode & "" & auditId
            sq.runSql(sqlText)
        End If
        ' At most one of the two period branches runs, and each stores the absolute amount; a
        ' period matching neither branch writes nothing. Math.Abs(Val("-250.5")) gives 250.5, and
        ' a blank amount gives 0.
        Dim period As String = CmbPeriod.Text
        If period = "" Then
            sqlText = "" & roleCode & "" & auditId & "" & Math.Abs(Val(TxtAmount.Text)) & ""
            sq.runSql(sqlText)
        ElseIf period = "" Then
            sqlText = "" & roleCode & "" & auditId & "" & Math.Abs(Val(TxtAmount.Text)) & ""
            sq.runSql(sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Deletes by the LblStatus value loaded from the grid row. Val turns blank text into 0, so
    ''' with no row loaded the statement carries id 0.
    ''' </summary>
    Public Sub DeleteRecord()
        sqlText = "" & Val(LblStatus.Text)
        sq.runSql(sqlText)
    End Sub

    ''' <summary>
    ''' Returns the form to browse state: owners and records reloaded, only Add, Cancel and Close
    ''' usable, and the details group locked. Setting CmbPeriod.SelectedIndex to 0 requires the
    ''' combo to hold at least one item, otherwise WinForms throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub ResetForm()
        newsp = ""
        CmbPeriod.SelectedIndex = 0
        LoadOwners()
        LoadRecords(AppSettings.DefaultFilter)
        ' LoadRecords already applied the column settings before restoring the saved layout. This
        ' second call reapplies them on top of that layout.
        ConfigureGridColumns()
        BtnAdd.Enabled = True
        BtnModify.Enabled = False
        BtnSave.Enabled = False
        BtnDelete.Enabled = False
        BtnCancel.Enabled = True
        BtnClose.Enabled = True
        GridRecords.Enabled = True
        GrpDetails.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the details group for a new entry. It fetches the next id and number, clears both
    ''' dates, applies the default city and key, and selects the first owner. CmbOwner.SelectedIndex
    ''' = 0 needs the owner list already loaded, which ResetForm does.
    ''' </summary>
    Public Sub EnterAddMode()
        GrpDetails.Enabled = True
        GridRecords.Enabled = False
        BtnAdd.Enabled = False
        BtnModify.Enabled = False
        BtnSave.Enabled = True
        BtnDelete.Enabled = False
        BtnCancel.Enabled = True
        BtnClose.Enabled = True
        AssignNextCode()
        TxtName.Focus()
        DtpStartDate.Checked = False
        DtpDueDate.Checked = False
        TxtCity.Text = AppSettings.defaultCity
        TxtKeyReadOnly.Text = AppSettings.defaultKey
        ' Runs after TxtKeyReadOnly receives the default key, so the priority reflects that key
        ' rather than the previous record's.
        RefreshPriority()
        CmbOwner.SelectedIndex = 0
        mode = 1
    End Sub

    ''' <summary>
    ''' Unlocks the editors for the record LoadSelectedRow already copied in, without reloading it
    ''' from the database.
    ''' </summary>
    Public Sub EnterEditMode()
        GrpDetails.Enabled = True
        GridRecords.Enabled = False
        BtnAdd.Enabled = False
        BtnModify.Enabled = False
        BtnSave.Enabled = True
        BtnDelete.Enabled = False
        BtnCancel.Enabled = True
        BtnClose.Enabled = True
        mode = 0
        remov = Trim(TxtNumber.Text)
        TxtName.Focus()
    End Sub

    ''' <summary>
    ''' Post-save cleanup: reloads the grid with the default filter, clears the editors and returns
    ''' to mode -1. The dates, ChkActive, CmbTerm, CmbFrequency, CmbPeriod, LblId and LblStatus are
    ''' not reset, so they keep the last record's values until the next row load or AssignNextCode.
    ''' </summary>
    Public Sub FinishSaveState()
        LoadRecords(AppSettings.DefaultFilter)
        GrpDetails.Enabled = False
        GridRecords.Enabled = True
        BtnAdd.Enabled = True
        BtnModify.Enabled = False
        BtnSave.Enabled = False
        BtnDelete.Enabled = False
        BtnCancel.Enabled = True
        BtnClose.Enabled = True
        BtnAdd.Focus()
        TxtNumber.Clear()
        TxtName.Clear()
        CmbOwner.SelectedIndex = -1
        TxtAddress.Clear()
        TxtAddressLine.Clear()
        TxtPhone.Clear()
        TxtRegion.Clear()
        TxtKeyReadOnly.Clear()
        TxtLocation.Clear()
        TxtDepartment.Clear()
        ' Index 0 assumes CmbPriority has at least one item; an empty list would throw here.
        CmbPriority.SelectedIndex = 0
        TxtCity.Clear()
        TxtSecondary.Clear()
        TxtShortCode.Clear()
        TxtZip.Clear()
        TxtReference.Clear()
        TxtAltCode.Clear()
        TxtEmail.Clear()
        TxtLanguage.Clear()
        TxtArea.Clear()
        TxtExt.Clear()
        TxtFullName.Clear()
        TxtComments.Clear()
        TxtShortName.Clear()
        TxtContactName.Clear()
        TxtRemarks.Clear()
        CmbCategory.SelectedIndex = -1
        CmbType.SelectedIndex = -1
        TxtAmount.Clear()
        mode = -1
    End Sub

    ''' <summary>
    ''' Runs the same steps as FinishSaveState, used after a delete. The two bodies must be changed
    ''' together to keep the resulting states identical.
    ''' </summary>
    Public Sub FinishDeleteState()
        LoadRecords(AppSettings.DefaultFilter)
        GrpDetails.Enabled = False
        GridRecords.Enabled = True
        BtnAdd.Enabled = True
        BtnModify.Enabled = False
        BtnSave.Enabled = False
        BtnDelete.Enabled = False
        BtnCancel.Enabled = True
        BtnClose.Enabled = True
        BtnAdd.Focus()
        TxtNumber.Clear()
        TxtName.Clear()
        CmbOwner.SelectedIndex = -1
        TxtAddress.Clear()
        TxtAddressLine.Clear()
        TxtPhone.Clear()
        TxtRegion.Clear()
        TxtKeyReadOnly.Clear()
        TxtLocation.Clear()
        TxtDepartment.Clear()
        CmbPriority.SelectedIndex = 0
        TxtCity.Clear()
        TxtSecondary.Clear()
        TxtShortCode.Clear()
        TxtZip.Clear()
        TxtReference.Clear()
        TxtAltCode.Clear()
        TxtEmail.Clear()
        TxtLanguage.Clear()
        TxtArea.Clear()
        TxtExt.Clear()
        TxtFullName.Clear()
        TxtComments.Clear()
        TxtShortName.Clear()
        TxtContactName.Clear()
        TxtRemarks.Clear()
        CmbCategory.SelectedIndex = -1
        CmbType.SelectedIndex = -1
        TxtAmount.Clear()
        mode = -1
    End Sub

    ''' <summary>
    ''' Abandons an add or edit without touching the database or reloading the grid. Unlike the two
    ''' finish methods, it also disables Cancel. It sets mode to -1 before clearing, so a later
    ''' CloseForm closes without asking.
    ''' </summary>
    Public Sub CancelEdit()
        GrpDetails.Enabled = False
        GridRecords.Enabled = True
        BtnAdd.Enabled = True
        BtnAdd.Focus()
        BtnModify.Enabled = False
        BtnSave.Enabled = False
        BtnDelete.Enabled = False
        BtnCancel.Enabled = False
        BtnClose.Enabled = True
        mode = -1
        TxtNumber.Clear()
        TxtName.Clear()
        CmbOwner.SelectedIndex = -1
        TxtAddress.Clear()
        TxtAddressLine.Clear()
        TxtPhone.Clear()
        TxtRegion.Clear()
        TxtKeyReadOnly.Clear()
        TxtLocation.Clear()
        TxtDepartment.Clear()
        CmbPriority.SelectedIndex = 0
        TxtCity.Clear()
        TxtSecondary.Clear()
        TxtShortCode.Clear()
        TxtZip.Clear()
        TxtReference.Clear()
        TxtAltCode.Clear()
        TxtEmail.Clear()
        TxtLanguage.Clear()
        TxtArea.Clear()
        TxtExt.Clear()
        TxtFullName.Clear()
        TxtComments.Clear()
        TxtShortName.Clear()
        TxtContactName.Clear()
        TxtRemarks.Clear()
        CmbCategory.SelectedIndex = -1
        CmbType.SelectedIndex = -1
        TxtAmount.Clear()
    End Sub

    ''' <summary>
    ''' Closes at once when idle; in add or edit mode the user must confirm first. AppSettings.newb
    ''' is reset to False in every case, even when the user answers No and the form stays open.
    ''' </summary>
    Public Sub CloseForm()
        If mode = -1 Then
            Me.Close()
        ElseIf MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        AppSettings.newb = False
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the editors and labels. The guard needs a data row (a
    ''' handle of 0 or more, which excludes DevExpress group rows) and at least one selected row.
    ''' CStr is applied directly to most cells, and VB raises InvalidCastException on DBNull. The
    ''' two date columns are the only ones tested with IsDBNull, so they alone may be null.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If GridViewRecords.FocusedRowHandle >= 0 AndAlso GridViewRecords.SelectedRowsCount > 0 Then
            LblStatus.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            LblId.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtNumber.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtName.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            CmbOwner.SelectedValue = GridViewRecords.GetFocusedRowCellValue("")
            TxtAddress.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtAddressLine.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtPhone.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtRegion.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtKeyReadOnly.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtLocation.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtCity.Text = CStr(GridViewRecords.GetFocusedRowCellValue("Name-4"))
            TxtDepartment.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            CmbPriority.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtSecondary.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtShortCode.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtZip.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            ' A null date unchecks the picker, so a later save sends DBNull and the null survives
            ' a round trip.
            If IsDBNull(GridViewRecords.GetFocusedRowCellValue("")) Then
                DtpStartDate.Checked = False
            Else
                DtpStartDate.Checked = True
                DtpStartDate.Value = CDate(GridViewRecords.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(GridViewRecords.GetFocusedRowCellValue("")) Then
                DtpDueDate.Checked = False
            Else
                DtpDueDate.Checked = True
                DtpDueDate.Value = CDate(GridViewRecords.GetFocusedRowCellValue(""))
            End If
            CmbTerm.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtAltCode.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtEmail.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            CmbFrequency.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtLanguage.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtArea.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtExt.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtFullName.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtComments.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtShortName.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtContactName.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            TxtRemarks.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            CmbCategory.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            CmbType.Text = CStr(GridViewRecords.GetFocusedRowCellValue(""))
            ' CBool accepts a Boolean or numeric cell; any non-zero number checks the box.
            ChkActive.Checked = CBool(GridViewRecords.GetFocusedRowCellValue(""))
            ' Amount and period are not grid columns. Two scalar queries fetch them, keyed on the
            ' current role code and the id in LblStatus, so switching role can change what these
            ' editors show.
            Dim roleCode As String = CStr(AppSettings.userTable.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
            sqlText = "" & roleCode & "" & Val(LblStatus.Text)
            TxtAmount.Text = CStr(sq.execScalar(sqlText))
            sqlText = "" & roleCode & "" & Val(LblStatus.Text)
            CmbPeriod.Text = CStr(sq.execScalar(sqlText))
        End If
    End Sub

    ''' <summary>
    ''' Asks the database for the next id of the current company and builds the number from newsp,
    ''' padding and the id. The pad count is 5 minus the id's length: id 42 repeats the pad text 3
    ''' times, and id 12345 adds none. A six-digit id gives a count of -1, which StrDup rejects with
    ''' an ArgumentException.
    ''' </summary>
    Public Sub AssignNextCode()
        LblId.Text = CStr(sq.execScalar("" & AppSettings.usingcom))
        TxtNumber.Text = newsp & StrDup(5 - Trim(LblId.Text).Length, "") & Trim(LblId.Text)
    End Sub

    ''' <summary>
    ''' Compares the key box with AppSettings.defaultKey after upper-casing both, so "abc" and "ABC"
    ''' count as equal, and picks the priority text from the result. It runs on entering add mode
    ''' and whenever the key box validates.
    ''' </summary>
    Public Sub RefreshPriority()
        If UCase(AppSettings.defaultKey) = UCase(TxtKeyReadOnly.Text) Then
            CmbPriority.Text = ""
        Else
            CmbPriority.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reports True when the lookup returns text equal to the trimmed number. An
    ''' AppSettings.checkCode setting can turn the check off, returning False before any query runs.
    ''' In add mode (1) the lookup uses the number and company only; otherwise it also carries the
    ''' LblStatus id of the loaded record.
    ''' </summary>
    Public Function CodeExists() As Boolean
        If AppSettings.checkCode = "" Then
            Return False
        End If
        If mode = 1 Then
            ism = CStr(sq.execScalar("" & Replace(Trim(TxtNumber.Text), "'", "''") & "" & AppSettings.usingcom))
            ' Only an exact match counts, so a lookup returning any other value lets the save
            ' continue.
            If Trim(TxtNumber.Text) = ism Then
                Return True
            End If
            Return False
        End If
        ism = CStr(sq.execScalar("" & Val(LblStatus.Text) & "" & Replace(Trim(TxtNumber.Text), "'", "''") & "" & AppSettings.usingcom))
        If Trim(TxtNumber.Text) = ism Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Follows the same pattern as CodeExists, applied to TxtName. AppSettings.checkName acts as
    ''' the switch, and the looked-up value is kept in remar. Apostrophes in the name are doubled
    ''' before it is embedded, so O'Hara is sent as O''Hara.
    ''' </summary>
    Public Function NameExists() As Boolean
        If AppSettings.checkName = "" Then
            Return False
        End If
        If mode = 1 Then
            remar = CStr(sq.execScalar("" & Replace(Trim(TxtName.Text), "'", "''") & "" & AppSettings.usingcom))
            If Trim(TxtName.Text) = remar Then
                Return True
            End If
            Return False
        End If
        remar = CStr(sq.execScalar("" & Val(LblStatus.Text) & "" & Replace(Trim(TxtName.Text), "'", "''") & "" & AppSettings.usingcom))
        If Trim(TxtName.Text) = remar Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Prepares the form when it is shown. With AppSettings.newb set, it goes straight into add
    ''' mode and preselects owner value 6 for both NEW and EDIT; otherwise it opens in browse state.
    ''' Name casing follows AppSettings.cbc, compared in upper case so "upper" and "Upper" behave
    ''' the same.
    ''' </summary>
    Private Sub RecordEditForm4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmbOwner.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        CmbOwner.AutoCompleteSource = AutoCompleteSource.ListItems
        If AppSettings.newb = True Then
            ResetForm()
            EnterAddMode()
            Select Case AppSettings.neworedit
                Case "NEW"
                    CmbOwner.SelectedValue = 6
                Case "EDIT"
                    CmbOwner.SelectedValue = 6
                Case Else

            End Select
        Else
            ResetForm()
        End If
        Select Case UCase(AppSettings.cbc)
            Case "UPPER"
                TxtName.CharacterCasing = CharacterCasing.Upper
            Case "LOWER"
                TxtName.CharacterCasing = CharacterCasing.Lower
            Case Else

        End Select
        ' Runs after EnterAddMode, so it replaces the default city that method just filled in.
        TxtCity.Text = "ACTIVE"
        TxtPhone.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Users whose role selector is at index 0 skip the hasAccess requirement, while everyone else
    ''' must pass it. VB's And does not short-circuit, so hasAccess is still called for index 0.
    ''' canAdd is then checked for every user.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.hasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.canAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    ''' <summary>
    ''' Uses the same two-stage permission check as BtnAdd_Click, with canEdit as the second test.
    ''' </summary>
    Private Sub BtnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnModify.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.hasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.canEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Validates in a fixed order and stops at the first failure, focusing the offending control.
    ''' The order is number, name, owner, duplicate number, duplicate name, short code length,
    ''' period for a non-zero amount, then key for certain owners. Only after all of these pass does
    ''' it save and reset the form.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Trim(TxtNumber.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TxtNumber.Focus()
            Exit Sub
        End If
        If Trim(TxtName.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TxtName.Focus()
            Exit Sub
        End If
        If CmbOwner.SelectedIndex = -1 Or Trim(CmbOwner.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CmbOwner.Focus()
            Exit Sub
        End If
        If CodeExists() Then
            MsgBox("", MsgBoxStyle.Critical)
            TxtNumber.Focus()
            Exit Sub
        End If
        If NameExists() Then
            MsgBox("", MsgBoxStyle.Critical)
            TxtName.Focus()
            Exit Sub
        End If
        ' A non-blank short code must be exactly 10 characters: "0123456789" passes and "12345" is
        ' rejected.
        If Trim(TxtShortCode.Text) <> "" And Not Trim(TxtShortCode.Text.Length) = 10 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A non-zero amount such as 5 needs a chosen period, because WriteAuditEntry selects its
        ' statement from the period text.
        If Val(TxtAmount.Text) <> 0 AndAlso (CmbPeriod.SelectedIndex = -1 Or Trim(CmbPeriod.Text) = "") Then
            MsgBox("", MsgBoxStyle.Information)
            CmbPeriod.Focus()
            Exit Sub
        End If
        Dim ownerValue As Object = CmbOwner.SelectedValue
        ' Owner values 6 and 11 require the key box to be filled. The comparison is late-bound on
        ' the Object value.
        If (ownerValue = 6 OrElse ownerValue = 11) AndAlso Trim(TxtKeyReadOnly.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TxtKeyReadOnly.Focus()
            Exit Sub
        End If
        ' Mode 1, set by EnterAddMode, routes to UpdateRecord; mode 0, set by EnterEditMode,
        ' routes to InsertRecord.
        If mode = 1 Then
            UpdateRecord()
            ' When the form was opened through AppSettings.newb, it closes after the save instead
            ' of returning to browse state. mode is reset first so CloseForm skips its
            ' confirmation prompt, and CloseForm then clears newb.
            If AppSettings.newb Then
                Select Case AppSettings.neworedit
                End Select
                mode = -1
                CloseForm()
                Exit Sub
            End If
        Else
            InsertRecord()
        End If
        FinishSaveState()
    End Sub

    ''' <summary>
    ''' Uses the same permission check as BtnAdd_Click, with canDelete. A scalar query on the record
    ''' id must then return 0 or less, otherwise the delete is refused. Finally the user must
    ''' confirm before DeleteRecord and the reset run.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.hasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.canDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        sqlText = "" & Val(LblStatus.Text) & ""
        ' The returned object is compared late-bound, so any positive number stops the delete.
        If sq.execScalar(sqlText) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            FinishDeleteState()
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        CancelEdit()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        CloseForm()
    End Sub

    Private Sub TxtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtName.TextChanged
        Select Case mode
        End Select
    End Sub

    ''' <summary>
    ''' Highlights whichever listed text box gains focus. sender is used late-bound, which only
    ''' compiles with Option Strict Off. TextBox_Leave restores white.
    ''' </summary>
    Private Sub TextBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReference.Enter, TxtShortCode.Enter, TxtSecondary.Enter, TxtRegion.Enter, TxtCity.Enter, TxtPhone.Enter, TxtAddressLine.Enter, TxtAddress.Enter, TxtName.Enter, TxtNumber.Enter, TxtZip.Enter, TxtAltCode.Enter, TxtRemarks.Enter, TxtContactName.Enter, TxtShortName.Enter, TxtComments.Enter, TxtFullName.Enter, TxtLanguage.Enter, TxtExt.Enter, TxtArea.Enter, TxtEmail.Enter, TxtLocation.Enter, TxtAmount.Enter, TxtDepartment.Enter
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReference.Leave, TxtShortCode.Leave, TxtSecondary.Leave, TxtRegion.Leave, TxtCity.Leave, TxtPhone.Leave, TxtAddressLine.Leave, TxtAddress.Leave, TxtName.Leave, TxtNumber.Leave, TxtZip.Leave, TxtAltCode.Leave, TxtRemarks.Leave, TxtContactName.Leave, TxtShortName.Leave, TxtComments.Leave, TxtFullName.Leave, TxtLanguage.Leave, TxtExt.Leave, TxtArea.Leave, TxtEmail.Leave, TxtLocation.Leave, TxtAmount.Leave, TxtDepartment.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' A click with a selected row loads that row and switches the buttons to the row-selected
    ''' state: Modify, Delete and Cancel on, Add and Save off.
    ''' </summary>
    Private Sub GridViewRecords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewRecords.Click
        If GridViewRecords.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            BtnCancel.Enabled = True
            BtnModify.Enabled = True
            BtnDelete.Enabled = True
            BtnSave.Enabled = False
            BtnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the row before checking permissions, so a refused user still sees the row in the
    ''' editors but does not enter edit mode.
    ''' </summary>
    Private Sub GridViewRecords_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewRecords.DoubleClick
        If GridViewRecords.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.hasAccess("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.canEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the click handler, so keyboard navigation keeps the editors in step with the focused
    ''' row.
    ''' </summary>
    Private Sub GridViewRecords_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRecords.KeyUp
        If GridViewRecords.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            BtnCancel.Enabled = True
            BtnModify.Enabled = True
            BtnDelete.Enabled = True
            BtnSave.Enabled = False
            BtnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the name box only when the number is non-blank, so an empty number keeps the
    ''' focus.
    ''' </summary>
    Private Sub TxtNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNumber.KeyPress
        If e.KeyChar = Chr(13) AndAlso Trim(TxtNumber.Text) <> "" Then
            TxtName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the owner combo only when the name is non-blank.
    ''' </summary>
    Private Sub TxtName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtName.KeyPress
        If e.KeyChar = Chr(13) AndAlso Trim(TxtName.Text) <> "" Then
            CmbOwner.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter sends a keystroke to move on only when the combo has a selected item and non-blank
    ''' text. sender is used late-bound.
    ''' </summary>
    Private Sub ComboBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbOwner.KeyPress, CmbFrequency.KeyPress, CmbType.KeyPress, CmbCategory.KeyPress, CmbTerm.KeyPress, CmbPeriod.KeyPress
        If e.KeyChar = Chr(13) AndAlso Not (sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' In these controls, Enter always sends a keystroke through SendKeys, with no check on the
    ''' content.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtReference.KeyPress, TxtSecondary.KeyPress, TxtRegion.KeyPress, TxtCity.KeyPress, TxtPhone.KeyPress, TxtAddressLine.KeyPress, TxtAddress.KeyPress, TxtZip.KeyPress, DtpDueDate.KeyPress, DtpStartDate.KeyPress, TxtLocation.KeyPress, TxtAmount.KeyPress, CmbPriority.KeyPress, TxtDepartment.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Enter with text present first gives the box a Tag if it has none, then sends a keystroke to
    ''' move on. Any ASCII letter or digit (65–90, 97–122, 48–57) is stored in AppSettings.lastKey
    ''' and opens LookupForm modally with a query built from the Tag. And binds tighter than Or, so
    ''' each And pair forms one range.
    ''' </summary>
    Private Sub TxtKeyReadOnly_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtKeyReadOnly.KeyPress
        If e.KeyChar = Chr(13) And sender.Text <> "" Then
            If Trim(sender.Tag) = "" Then
                sender.Tag = ""
            End If
            SendKeys.Send("")
        End If
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.lastKey = CStr(e.KeyChar)
            If sender.Equals(TxtKeyReadOnly) Then
                AppSettings.lookupSql = "" & sender.Tag & ""
                My.Forms.LookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Backspace (Chr(8)) and keys accepted by AppSettings.isNumberKey pass through. Any other key
    ''' has KeyChar set to Chr(0), which cancels it before the box receives it.
    ''' </summary>
    Private Sub NumericBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtShortCode.KeyPress, TxtAltCode.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("")
        End If
        If e.KeyChar <> Chr(8) AndAlso Not AppSettings.isNumberKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the drop-down on focus. If nothing is selected and the list has items, it selects the
    ''' first one so Enter handling sees a selection.
    ''' </summary>
    Private Sub ComboBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOwner.Enter, CmbFrequency.Enter, CmbType.Enter, CmbCategory.Enter, CmbTerm.Enter, CmbPriority.Enter, CmbPeriod.Enter
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Has an event-handler signature but no Handles clause; it reloads the grid with the default
    ''' filter.
    ''' </summary>
    Private Sub ReloadDefault(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadRecords(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' F1 opens the lookup dialog with a query built from the box's Tag. F2 checks the trimmed text
    ''' through AppSettings.isDuplicate and, when it is not a duplicate, records it with LogChange
    ''' under the control's Name. A blank box stops F2 with a message that includes the Tag.
    ''' </summary>
    Private Sub LookupBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCity.KeyDown, TxtKeyReadOnly.KeyDown, TxtPhone.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.lookupSql = "" & sender.Tag & ""
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                If Trim(sender.Text) = "" Then
                    MsgBox("" & sender.Tag, MsgBoxStyle.Information)
                    Exit Sub
                End If
                If Not AppSettings.isDuplicate(sender.Tag, Trim(sender.Text)) Then
                    LogChange(sender.Name, Trim(sender.Text))
                    MsgBox(sender.Name & "", MsgBoxStyle.Information)
                    Exit Sub
                End If
                MsgBox(sender.Name & "", MsgBoxStyle.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Double-clicking opens the same lookup as F1, with the query built from the box's Tag.
    ''' </summary>
    Private Sub LookupBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCity.DoubleClick, TxtKeyReadOnly.DoubleClick, TxtPhone.DoubleClick
        AppSettings.lookupSql = "" & sender.Tag & ""
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reloads with no filter text, so only the fixed query text and the company clause apply.
    ''' </summary>
    Private Sub ReloadAll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadRecords("")
    End Sub

    ''' <summary>
    ''' Exports the grid view to one .xlsx file in SingleFilePageByPage mode. Nothing is written if
    ''' the save dialog is cancelled.
    ''' </summary>
    Private Sub MenuExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuExportExcel.Click
        Dim saveDialog As SaveFileDialog = New SaveFileDialog
        saveDialog.Filter = ""
        Dim options As XlsxExportOptions = New XlsxExportOptions
        options.ExportMode = XlsxExportMode.SingleFilePageByPage
        If saveDialog.ShowDialog() = DialogResult.OK Then
            GridViewRecords.ExportToXlsx(saveDialog.FileName, options)
        End If
    End Sub

    ''' <summary>
    ''' Shows a message, then asks a Yes/No question; the file dialog opens only after Yes. The
    ''' import itself runs in ImportFileDialog_FileOk.
    ''' </summary>
    Private Sub MenuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuImport.Click
        MsgBox("", MsgBoxStyle.Information)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ImportFileDialog.Filter = ""
            ImportFileDialog.FileName = ""
            ImportFileDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads the chosen file through sq.importQuery, replaces every DBNull with a blank string,
    ''' then writes each row through a stored procedure. Column 0 decides the action: blank skips
    ''' the row, 0 inserts, a positive value updates, and a negative value is passed over without
    ''' counting. The closing message reports both counts.
    ''' </summary>
    Private Sub ImportFileDialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ImportFileDialog.FileOk
        Dim dsImport As DataSet = New DataSet
        dsImport.Clear()
        sq.importQuery("", dsImport, "" & ImportFileDialog.FileName & "")
        Dim inserted As Integer = 0
        Dim updated As Integer = 0
        For row As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            ' Blanking nulls first lets the later = "" tests on the date columns work, since
            ' comparing DBNull with a string raises an error.
            For col As Integer = 0 To dsImport.Tables(0).Columns.Count - 1
                If IsDBNull(dsImport.Tables(0).Rows(row)(col)) Then
                    dsImport.Tables(0).Rows(row)(col) = ""
                End If
            Next
        Next
        For i As Integer = 0 To dsImport.Tables(0).Rows.Count - 1
            ' rowId is an Object, so these tests are late-bound. A non-numeric id such as "x"
            ' raises InvalidCastException and ends the import, with the earlier rows already
            ' written.
            Dim rowId As Object = dsImport.Tables(0).Rows(i)(0)
            If Trim(rowId) = "" Then Continue For
            If rowId = 0 Then
                ' Column 5 is never read; columns 1–4 and 6–35 supply the parameters in order.
                sq.runProc("", CommandKind.StoredProcedure)
                sq.addPara("", SqlDataType.int, dsImport.Tables(0).Rows(i)(1), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(2), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(3), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.int, dsImport.Tables(0).Rows(i)(4), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(6), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(7), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(8), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(9), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(10), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(11), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(12), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(13), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(14), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(15), ParamDirection.Input, True)
                ' A blank date cell sends DBNull, so an empty date in the file is stored as null.
                If dsImport.Tables(0).Rows(i)(16) = "" Then
                    sq.addPara("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    sq.addPara("", SqlDataType.DateTime, dsImport.Tables(0).Rows(i)(16), ParamDirection.Input, True)
                End If
                If dsImport.Tables(0).Rows(i)(17) = "" Then
                    sq.addPara("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    sq.addPara("", SqlDataType.DateTime, dsImport.Tables(0).Rows(i)(17), ParamDirection.Input, True)
                End If
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(18), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(19), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(20), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(21), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(22), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(23), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(24), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(25), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(26), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(27), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(28), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(29), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(30), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(31), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(32), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(33), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(34), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.int, dsImport.Tables(0).Rows(i)(35), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.int, AppSettings.usingcom, ParamDirection.Input, True)
                sq.execNonQuery()
                inserted = inserted + 1
            ElseIf rowId > 0 Then
                ' The update call sends the same parameters as the insert, plus the column 0 id as
                ' the last integer.
                sq.runProc("", CommandKind.StoredProcedure)
                sq.addPara("", SqlDataType.int, dsImport.Tables(0).Rows(i)(1), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(2), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(3), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.int, dsImport.Tables(0).Rows(i)(4), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(6), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(7), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(8), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(9), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(10), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(11), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(12), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(13), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(14), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(15), ParamDirection.Input, True)
                If dsImport.Tables(0).Rows(i)(16) = "" Then
                    sq.addPara("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    sq.addPara("", SqlDataType.DateTime, dsImport.Tables(0).Rows(i)(16), ParamDirection.Input, True)
                End If
                If dsImport.Tables(0).Rows(i)(17) = "" Then
                    sq.addPara("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    sq.addPara("", SqlDataType.DateTime, dsImport.Tables(0).Rows(i)(17), ParamDirection.Input, True)
                End If
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(18), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(19), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(20), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(21), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(22), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(23), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(24), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(25), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(26), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(27), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(28), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(29), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(30), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(31), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(32), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(33), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.varchar, dsImport.Tables(0).Rows(i)(34), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.int, dsImport.Tables(0).Rows(i)(35), ParamDirection.Input, True)
                sq.addPara("", SqlDataType.int, AppSettings.usingcom, ParamDirection.Input, True)
                sq.addPara("", SqlDataType.int, dsImport.Tables(0).Rows(i)(0), ParamDirection.Input, True)
                sq.execNonQuery()
                updated = updated + 1
            End If
        Next
        MsgBox("" & inserted & "" & updated, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Recomputes priority whenever the key box is validated, including after a lookup fills it.
    ''' </summary>
    Private Sub TxtKeyReadOnly_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtKeyReadOnly.Validating
        RefreshPriority()
    End Sub

    ''' <summary>
    ''' Refresh reloads without the default filter, unlike ResetForm and the finish methods.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        LoadRecords("")
    End Sub

    ''' <summary>
    ''' Passes the grid view and this form to AppSettings.printGrid.
    ''' </summary>
    Private Sub MenuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPrint.Click
        AppSettings.printGrid(GridViewRecords, "", Me)
    End Sub

    ''' <summary>
    ''' F1 on the grid shows one cell of the focused row in a message box.
    ''' </summary>
    Private Sub GridViewRecords_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRecords.KeyDown
        If e.KeyCode = Keys.F1 Then
            MsgBox(GridViewRecords.GetFocusedRowCellValue(""), MsgBoxStyle.OkOnly)
        End If
    End Sub

End Class
