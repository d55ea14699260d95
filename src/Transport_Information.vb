''' <summary>
''' Lists T_Master_Detail rows in a DevExpress grid, narrowed by KeyFilterBox and CodeFilterBox, and
''' lets the user add, change, delete, export and import them, with each saved row stamped with
''' AppSettings.BranchNo. The editMode field links the steps: EnterNewMode sets 1 and EnterEditMode
''' sets 0, SaveButton_Click and IsDuplicateCode branch on it, and FinishSave, FinishDelete and
''' CancelEdit put it back to -1. SelectedIdLabel carries the key of the row last copied in by
''' LoadSelectedRowIntoFields. UpdateRecord, DeleteRecord, IsDuplicateCode and the in-use check
''' before a delete all read it. Every reload goes through LoadRecords, which reads both filter
''' boxes itself.
''' </summary>
Public Class Transport_Information
    ''' <summary>
    ''' Backs the grid. LoadRecords clears it before each fill and binds the grid to the DefaultView
    ''' of Tables(0), so the first result set of the query is what the grid shows.
    ''' </summary>
    Dim recordsData As DataSet = New DataSet()
    Dim extraData As DataSet = New DataSet()
    Dim db As New DataAccess3
    ''' <summary>
    ''' Scratch text for SQL built by LoadRecords, ExecuteTextCommand, DeleteRecord and
    ''' DeleteButton_Click. Each of them sets it just before use, so its earlier value never
    ''' matters.
    ''' </summary>
    Dim sqlText As String
    ''' <summary>
    ''' Form state: -1 when idle, 1 while a new record is being entered, 0 while the loaded row is
    ''' being edited. SaveButton_Click inserts only for 1. The two TextChanged handlers copy into
    ''' the filter boxes for any value other than -1.
    ''' </summary>
    Dim editMode As Integer = -1
    ''' <summary>
    ''' Holds the code read back by the last duplicate query. Only IsDuplicateCode writes and reads
    ''' it.
    ''' </summary>
    Dim foundCode As String
    Dim spareText As String
    Dim spareFlag As Boolean = False
    Dim spareValue As String = ""

    ''' <summary>
    ''' Hides the bookkeeping columns and renames the code column's caption to Code; columns not
    ''' named here, such as Master_Detail_Name, Kini_name and Remark, stay visible. It needs the
    ''' columns the grid creates when LoadRecords binds the data, so ResetForm calls it after
    ''' LoadRecords. Each line looks its column up by name, so every name must match a column of the
    ''' query result.
    ''' </summary>
    Public Sub ApplyColumnVisibility()
        GridView.Columns("Master_Detail_PK").Visible = False
        GridView.Columns("No.").Visible = False
        GridView.Columns("Master_Detail_Code").Caption = "Code"
        GridView.Columns("Master_Detail_No").Visible = False
        GridView.Columns("Master_Detail_SN").Visible = False
        GridView.Columns("Master_Detail_MH").Visible = False
        GridView.Columns("Master_Detail_RM").Visible = False
        GridView.Columns("Master_Detail_LUD").Visible = False
        GridView.Columns("Master_Detail_Oname").Visible = False
        GridView.Columns("Master_Detail_BC").Visible = False
        GridView.Columns("Master_Detail_AC").Visible = False
        GridView.Columns("Master_Detail_PC").Visible = False
        GridView.Columns("Master_Detail_UC").Visible = False
        GridView.Columns("CR_DT").Visible = False
        GridView.Columns("UP_DT").Visible = False
        GridView.Columns("Creator").Visible = False
        GridView.Columns("Updator").Visible = False
        GridView.Columns("Owner_C").Visible = False
        GridView.Columns("ASS_TR").Visible = False
        GridView.Columns("PGM_NO").Visible = False
        GridView.Columns("Update_Nbr").Visible = False
        GridView.Columns("Update_I_O").Visible = False
        GridView.Columns("Language_CD").Visible = False
        GridView.Columns("Data_Match_Ctl").Visible = False
        GridView.Columns("Master_Detail_ED1").Visible = False
        GridView.Columns("Master_Detail_ED2").Visible = False
        GridView.Columns("Master_Detail_ED3").Visible = False
        GridView.Columns("Master_Detail_ED4").Visible = False
        GridView.Columns("Master_Detail_ED6").Visible = False
        GridView.Columns("Master_Detail_ED7").Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's data. The filter argument is pasted unchanged after WHERE 1 = 1, so it
    ''' must be empty or begin with AND. ResetForm, FinishSave and FinishDelete pass
    ''' AppSettings.DefaultFilter, while RefreshButton_Click and FilterBox_TextChanged pass "". The
    ''' two filter boxes are read on every call, so their current text always applies.
    ''' </summary>
    Public Sub LoadRecords(ByVal filter As String)
        Dim extra As String = ""
        ' Only when bwie is BELLAVO is the list narrowed by company type. Because the condition
        ' is on the LEFT JOIN's right table, it keeps just the rows whose Master_Detail_EN2 equals
        ' BranchNo.
        If AppSettings.bwie = "BELLAVO" Then
            extra = extra & " AND T_Company.Company_Type = " & AppSettings.BranchNo
        End If

        ' Both boxes become substring matches on trimmed text, with single quotes doubled for the
        ' SQL literal. KeyFilterBox narrows Master_Detail_Code and CodeFilterBox narrows
        ' Master_Detail_Name. Example: KeyFilterBox " a'b " gives Master_Detail_Code LIKE
        ' N'%a''b%'. An empty box gives LIKE N'%%', which drops only rows whose value is NULL.
        extra = extra & " AND T_Master_Detail.Master_Detail_Code LIKE N'%" & Replace(Trim(KeyFilterBox.Text), "'", "''") & "%' AND T_Master_Detail.Master_Detail_Name LIKE N'%" & Replace(Trim(CodeFilterBox.Text), "'", "''") & "%'"
        ' Emptied first so that rows from the previous load are not kept alongside the new ones.
        recordsData.Clear()
        ' WHERE 1 = 1 lets the caller's filter and the extra conditions each start with AND. The
        ' grid lists codes in ascending order.
        sqlText = "SELECT T_Master_Detail.* FROM T_Master_Detail LEFT JOIN T_Company ON T_Company.Company_Type = T_Master_Detail.Master_Detail_EN2 WHERE 1 = 1 " & filter & " " & extra & " ORDER BY T_Master_Detail.Master_Detail_Code"
        db.FillDataSet(sqlText, recordsData)
        DataGrid.DataSource = recordsData.Tables(0).DefaultView
        ' Auto width is turned off before BestFitColumns, so each column keeps the width that fits
        ' its content instead of being squeezed into the grid's width.
        GridView.OptionsView.ColumnAutoWidth = False
        GridView.BestFitColumns()
        ' A Count summary on the code column with format {0} shows the plain number of loaded
        ' rows, for example 37.
        GridView.Columns("Master_Detail_Code").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridView.Columns("Master_Detail_Code").SummaryItem.DisplayFormat = "{0}"
    End Sub

    ''' <summary>
    ''' Adds a record through the save procedure from the four edit boxes, all trimmed:
    ''' SearchTextBox as code, CodeTextBox as name, SourceTextBox as Kini_name and DetailTextBox as
    ''' remark. Every other parameter gets a fixed value: Master_Detail_No 0, Master_Detail_MH 11,
    ''' the two dates DBNull, EN1 0, EB1 False and the rest empty text. SaveButton_Click calls this
    ''' only when editMode is 1 and its checks have passed.
    ''' </summary>
    Public Sub InsertRecord()
        db.SetCommand("[MD].[T_Master_Detail_Save]", CommandKind.StoredProcedure)
        db.AddParameter("@Master_Detail_No", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Code", SqlDataType.varchar, Trim(SearchTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_SN", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_MH", SqlDataType.int, 11, ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_RM", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_LUD", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Name", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Oname", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Kini_name", SqlDataType.varchar, Trim(SourceTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Remark", SqlDataType.varchar, Trim(DetailTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_BC", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_AC", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_PC", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_UC", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@CR_DT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@UP_DT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@Creator", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Updator", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Owner_C", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@ASS_TR", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@PGM_NO", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Update_Nbr", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Update_I_O", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Language_CD", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Data_Match_Ctl", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED1", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED2", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED3", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED4", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' ED5 is sent as a text of two apostrophes rather than empty text. UpdateRecord sends the
        ' text Master_Detail_Name for the same parameter, so the two procedures receive different
        ' values here.
        db.AddParameter("@Master_Detail_ED5", SqlDataType.varchar, Chr(39) & Chr(39), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED6", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED7", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED8", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_EN1", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_EB1", SqlDataType.Bit, False, ParamDirection.Input, True)
        ' Rows are stamped with BranchNo in Master_Detail_EN2. LoadRecords joins T_Company on this
        ' column, and IsDuplicateCode looks for the code among rows of the same value.
        db.AddParameter("@Master_Detail_EN2", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Registers a lookup value by inserting a Code_Type and Code_Name pair into T_Code_Master.
    ''' Single quotes in both are doubled and the N prefix keeps the literals Unicode, so a value
    ''' like A'B is stored as typed. Field_KeyDown calls this on F2, and only after
    ''' LookupEntryExists reports the pair as absent.
    ''' </summary>
    Public Sub ExecuteTextCommand(ByVal codeType As String, ByVal codeName As String)
        sqlText = "INSERT INTO T_Code_Master (Code_Type, Code_Name) VALUES (N'" & Replace(codeType, "'", "''") & "', N'" & Replace(codeName, "'", "''") & "')"
        db.ExecuteNonQuery(sqlText)
    End Sub

    Public Sub UpdateRecord()
        db.SetCommand("[MD].[T_Master_Detail_Update_Private]", CommandKind.StoredProcedure)
        db.AddParameter("@Master_Detail_No", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Code", SqlDataType.varchar, Trim(SearchTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_SN", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_MH", SqlDataType.int, 11, ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_RM", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_LUD", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Name", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Oname", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Kini_name", SqlDataType.varchar, Trim(SourceTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_Remark", SqlDataType.varchar, Trim(DetailTextBox.Text), ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_BC", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_AC", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_PC", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_UC", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@CR_DT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@UP_DT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@Creator", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Updator", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Owner_C", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@ASS_TR", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@PGM_NO", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Update_Nbr", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Update_I_O", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Language_CD", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Data_Match_Ctl", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED1", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED2", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED3", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED4", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED5", SqlDataType.varchar, "Master_Detail_Name", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED6", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED7", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_ED8", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_EN1", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_EN2", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        db.AddParameter("@Master_Detail_EB1", SqlDataType.Bit, False, ParamDirection.Input, True)
        ' Val reads the leading number of the label text. For example, "42" gives 42 and an empty
        ' label gives 0.
        db.AddParameter("@Master_Detail_PK", SqlDataType.int, Val(SelectedIdLabel.Text), ParamDirection.Input, True)
        db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Deletes the row whose key is in SelectedIdLabel. DeleteButton_Click calls it only after the
    ''' T_Transport_Place count is zero and the user confirms. Val turns an empty label into 0.
    ''' </summary>
    Public Sub DeleteRecord()
        sqlText = "DELETE T_Master_Detail WHERE T_Master_Detail.Master_Detail_PK = " & Val(SelectedIdLabel.Text)
        db.ExecuteNonQuery(sqlText)
    End Sub

    ''' <summary>
    ''' Brings the form to its idle state. It loads rows with DefaultFilter, then hides columns,
    ''' which needs the freshly bound columns, then sets the idle buttons and applies the stored
    ''' "Master Detail" grid layout. Only New, Cancel and Close are enabled until a grid row is
    ''' picked. It leaves editMode unchanged, and editMode is -1 when the form opens.
    ''' </summary>
    Public Sub ResetForm()
        LoadRecords(AppSettings.DefaultFilter)
        ApplyColumnVisibility()
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        DataGrid.Enabled = True
        SearchGroup.Enabled = False
        AppSettings.LoadGridLayout(GridView, "Master Detail")
    End Sub

    ''' <summary>
    ''' Opens the edit boxes for a new record and locks the grid, so SelectedIdLabel cannot change
    ''' during entry. DetailTextBox and SourceTextBox are prefilled from AppSettings.bvzw and
    ''' AppSettings.HomeLocation. SearchTextBox and CodeTextBox keep their text, which FinishSave,
    ''' FinishDelete and CancelEdit clear. Setting editMode to 1 makes SaveButton_Click insert, and
    ''' from then on typing in SearchTextBox or CodeTextBox also filters the grid.
    ''' </summary>
    Public Sub EnterNewMode()
        SearchGroup.Enabled = True
        DataGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        SearchTextBox.Focus()
        DetailTextBox.Text = AppSettings.bvzw
        SourceTextBox.Text = AppSettings.HomeLocation
        editMode = 1
    End Sub

    ''' <summary>
    ''' Unlocks the edit boxes for the row already copied in by LoadSelectedRowIntoFields and locks
    ''' the grid, so SelectedIdLabel keeps that row's key until saving. editMode 0 makes
    ''' SaveButton_Click update and makes IsDuplicateCode ignore the row's own key.
    ''' </summary>
    Public Sub EnterEditMode()
        SearchGroup.Enabled = True
        DataGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        editMode = 0
        SearchTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Returns to idle after a save, and the order matters. editMode is reset only at the end, so
    ''' clearing SearchTextBox and CodeTextBox still copies their empty text into the filter boxes,
    ''' and each such change reloads through LoadRecords(""). Example: after code ABC is saved,
    ''' KeyFilterBox changes from ABC to empty, so the last reload uses neither DefaultFilter nor
    ''' any box filter.
    ''' </summary>
    Public Sub FinishSave()
        LoadRecords(AppSettings.DefaultFilter)
        SearchGroup.Enabled = False
        DataGrid.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        NewButton.Focus()
        SearchTextBox.Clear()
        CodeTextBox.Clear()
        SourceTextBox.Clear()
        DetailTextBox.Clear()
        editMode = -1
    End Sub

    ''' <summary>
    ''' Takes the same steps as FinishSave, but Delete is reachable only from the idle state, where
    ''' editMode is already -1. Clearing the edit boxes therefore leaves the filter boxes alone, and
    ''' the grid keeps the DefaultFilter load plus their text.
    ''' </summary>
    Public Sub FinishDelete()
        LoadRecords(AppSettings.DefaultFilter)
        SearchGroup.Enabled = False
        DataGrid.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        NewButton.Focus()
        SearchTextBox.Clear()
        CodeTextBox.Clear()
        SourceTextBox.Clear()
        DetailTextBox.Clear()
        editMode = -1
    End Sub

    ''' <summary>
    ''' Drops the entry without saving or reloading. editMode is set to -1 before the boxes are
    ''' cleared, so the filter boxes keep whatever was copied into them while typing, and the grid
    ''' still shows that filtered list. Cancel itself ends disabled until a row is picked or New is
    ''' pressed.
    ''' </summary>
    Public Sub CancelEdit()
        SearchGroup.Enabled = False
        DataGrid.Enabled = True
        NewButton.Enabled = True
        NewButton.Focus()
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = False
        CloseButton.Enabled = True
        editMode = -1
        SearchTextBox.Clear()
        CodeTextBox.Clear()
        SourceTextBox.Clear()
        DetailTextBox.Clear()
    End Sub

    ''' <summary>
    ''' Closes at once when idle, and asks first while a new or edited record is open.
    ''' StartInAddMode is cleared even when the user answers No and the form stays open.
    ''' </summary>
    Public Sub CloseForm()
        If editMode = -1 Then
            Me.Close()
        ElseIf MsgBox("Do you want to close without saving?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        AppSettings.StartInAddMode = False
    End Sub

    ''' <summary>
    ''' Copies the focused grid row's key, code, name, Kini_name and remark into SelectedIdLabel and
    ''' the four edit boxes. Negative row handles are not data rows, so the two guards keep it from
    ''' reading a group or empty position. CStr cannot convert DBNull, so these five cells are
    ''' expected to hold values.
    ''' </summary>
    Public Sub LoadSelectedRowIntoFields()
        If GridView.FocusedRowHandle >= 0 AndAlso GridView.SelectedRowsCount > 0 Then
            SelectedIdLabel.Text = CStr(GridView.GetFocusedRowCellValue("Master_Detail_PK"))
            SearchTextBox.Text = CStr(GridView.GetFocusedRowCellValue("Master_Detail_Code"))
            CodeTextBox.Text = CStr(GridView.GetFocusedRowCellValue("Master_Detail_Name"))
            SourceTextBox.Text = CStr(GridView.GetFocusedRowCellValue("Master_Detail_Kini_name"))
            DetailTextBox.Text = CStr(GridView.GetFocusedRowCellValue("Master_Detail_Remark"))
        End If
    End Sub

    ''' <summary>
    ''' Returns False without querying when bwbg is empty. A new record clashes with any row of the
    ''' same code and company (Master_Detail_EN2). An edited record clashes only with rows other than itself, found
    ''' by excluding its primary key.
    ''' </summary>
    Public Function IsDuplicateCode() As Boolean
        If AppSettings.bwbg = "" Then
            Return False
        End If
        ' For a new record, any stored row with this code and the same BranchNo in
        ' Master_Detail_EN2 is a clash. Example: with BranchNo 3, saving ABC while a row ABC
        ' exists for branch 3 returns True, but a row ABC that exists only for branch 4 does not.
        If editMode = 1 Then
            foundCode = CStr(db.byob("SELECT T_Master_Detail.Master_Detail_Code FROM T_Master_Detail WHERE T_Master_Detail.Master_Detail_Code = N'" & Replace(Trim(SearchTextBox.Text), "'", "''") & "' AND Master_Detail_EN2 = " & AppSettings.BranchNo))
            If Trim(SearchTextBox.Text) = foundCode Then
                Return True
            Else
                Return False
            End If
        End If

        ' Reached when editMode is not 1, which from SaveButton_Click means edit mode. The query
        ' skips the row's own key, so keeping the code unchanged passes. Example: editing key 42
        ' with code ABC finds a clash only if another branch-3 row, such as key 57, also holds
        ' ABC.
        foundCode = CStr(db.byob("SELECT T_Master_Detail.Master_Detail_Code FROM T_Master_Detail WHERE T_Master_Detail.Master_Detail_PK <> " & Val(SelectedIdLabel.Text) & " AND T_Master_Detail.Master_Detail_Code = N'" & Replace(Trim(SearchTextBox.Text), "'", "''") & "' AND Master_Detail_EN2 = " & AppSettings.BranchNo))
        If Trim(SearchTextBox.Text) = foundCode Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Always runs ResetForm, and with StartInAddMode set it then enters new mode. The later lines
    ''' run in both cases, so DetailTextBox ends as "Master Detail" even after EnterNewMode put
    ''' AppSettings.bvzw there. Upper casing on SearchTextBox and CodeTextBox turns typed letters
    ''' into capitals. The grid layout is loaded a second time after ResetForm's load.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When StartInAddMode is set on entry, the form opens directly in new-record mode.
        If AppSettings.StartInAddMode = True Then
            ResetForm()
            EnterNewMode()
        Else
            ResetForm()
        End If
        DetailTextBox.Text = "Master Detail"
        CodeTextBox.CharacterCasing = CharacterCasing.Upper
        SearchTextBox.CharacterCasing = CharacterCasing.Upper
        AppSettings.LoadGridLayout(GridView, "Master Detail")
    End Sub

    Private Sub NewButton_Click(sender As Object, e As EventArgs) Handles NewButton.Click

        ' Role index 0 bypasses only this first check; the ElseIf check applies to every role. And
        ' does not short-circuit, so HasAccess is evaluated for index 0 as well.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasAccess("Master Detail_Insert") = False Then
            MsgBox("You do not have access to add new data. Contact administrator to grant permission.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf AppSettings.CanAdd("Master Detail_Update") = False Then
            MsgBox("You do not have access to modify data. Contact administrator to grant permission", MsgBoxStyle.Information)
            Exit Sub
        Else
            EnterNewMode()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same two-step check as NewButton_Click, with HasAccess and CanEdit. On success, the
    ''' fields already hold the row copied in by the grid click that enabled this button.
    ''' </summary>
    Private Sub EditButton_Click(sender As Object, e As EventArgs) Handles EditButton.Click

        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasAccess("Master Detail_Update") = False Then
            MsgBox("You do not have access to modify data. Contact administrator to grant permission.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf AppSettings.CanEdit("Master Detail_Insert") = False Then
            MsgBox("You do not have access to add new data. Contact administrator to grant permission", MsgBoxStyle.Information)
            Exit Sub
        Else
            EnterEditMode()
        End If
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order, and each stops at the first problem and focuses the box to
    ''' fix: empty code, then duplicate code, then empty name. So a code clash is reported before a
    ''' missing name. After the insert or update, FinishSave reloads and clears. If the procedure
    ''' call raises an exception, FinishSave is skipped and the form stays in its entry state.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        If Trim(SearchTextBox.Text) = "" Then
            MsgBox("Please Enter Code", MsgBoxStyle.Information)
            SearchTextBox.Focus()
            Exit Sub
        End If

        If IsDuplicateCode() = True Then
            MsgBox("Duplicate Code", MsgBoxStyle.Critical)
            SearchTextBox.Focus()
            Exit Sub
        End If

        If Trim(CodeTextBox.Text) = "" Then
            MsgBox("Please Enter Name", MsgBoxStyle.Information)
            CodeTextBox.Focus()
            Exit Sub
        End If

        ' editMode 1 inserts. Any other value, in practice 0 from EnterEditMode, updates the row
        ' whose key is in SelectedIdLabel.
        If editMode = 1 Then
            InsertRecord()
        Else
            UpdateRecord()
        End If
        FinishSave()
    End Sub

    ''' <summary>
    ''' Runs the same two-step access check as the other buttons, then refuses to delete while any
    ''' T_Transport_Place row points at this key. Example: key 7 referenced by two transport places
    ''' gives a count of 2 and shows the in-use message.
    ''' </summary>
    Private Sub DeleteButton_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasAccess("Master Detail_Update") = False Then
            MsgBox("You do not have access to delete data. Contact administrator to grant permission.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf AppSettings.CanDelete("Master Detail_Insert") = False Then
            MsgBox("You do not have access to add new data. Contact administrator to grant permission", MsgBoxStyle.Information)
            Exit Sub
        End If
        sqlText = "SELECT COUNT(*) FROM T_Transport_Place WHERE T_Transport_Place.Master_Detail_FK = " & Val(SelectedIdLabel.Text) & " "
        If db.byob(sqlText) > 0 Then
            MsgBox("This data is in use and cannot be deleted.", MsgBoxStyle.Information)
            Exit Sub
        Else
            ' Only an explicit Yes deletes. FinishDelete then reloads and clears the boxes.
            If MsgBox("Do you want to delete data on Form?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DeleteRecord()
                FinishDelete()
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        CancelEdit()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' Highlights the box that has focus, and Field_Leave puts back white. SourceTextBox is not
    ''' wired to either handler, so it keeps its colour. BackColor is reached through the untyped
    ''' sender, which relies on late binding.
    ''' </summary>
    Private Sub Field_Enter(sender As Object, e As EventArgs) Handles DetailTextBox.Enter, CodeTextBox.Enter, SearchTextBox.Enter
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub Field_Leave(sender As Object, e As EventArgs) Handles DetailTextBox.Leave, CodeTextBox.Leave, SearchTextBox.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' A single click copies the row into the fields and switches to the picked state, with Edit
    ''' and Delete on and New off, without changing editMode. GridView_KeyUp does the same, so
    ''' moving with the arrow keys keeps the fields in step with the focused row.
    ''' </summary>
    Private Sub GridView_Click(sender As Object, e As EventArgs) Handles GridView.Click
        If GridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRowIntoFields()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            DeleteButton.Enabled = True
            SaveButton.Enabled = False
            NewButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A double click goes straight to edit mode. The row is copied into the fields before the
    ''' access checks, so a refused user still sees its values. The checks are the ones
    ''' EditButton_Click uses, in reverse order.
    ''' </summary>
    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs) Handles GridView.DoubleClick
        If GridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRowIntoFields()
            If AppSettings.CanEdit("Master Detail_Insert") = False Then
                MsgBox("You do not have access to add new data. Contact administrator to grant permission", MsgBoxStyle.Information)
                Exit Sub
            End If
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasAccess("Master Detail_Update") = False Then
                MsgBox("You do not have access to modify data. Contact administrator to grant permission.", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub

    Private Sub GridView_KeyUp(sender As Object, e As KeyEventArgs) Handles GridView.KeyUp
        If GridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRowIntoFields()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            DeleteButton.Enabled = True
            SaveButton.Enabled = False
            NewButton.Enabled = False
        End If
    End Sub

    Private Sub ComboField_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) AndAlso Not CBool(sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab, moving focus to the next control.
    ''' </summary>
    Private Sub Field_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DetailTextBox.KeyPress, CodeTextBox.KeyPress, SearchTextBox.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on only when the box has text, and text made only of spaces is emptied first.
    ''' </summary>
    Private Sub SourceTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SourceTextBox.KeyPress
        If e.KeyChar = Chr(13) And sender.Text <> "" Then
            If Trim(sender.Text) = "" Then
                sender.Text = ""
            End If
            SendKeys.Send("{TAB}")
        End If
        ' The three ranges are A to Z (65 to 90), a to z (97 to 122) and 0 to 9 (48 to 57). And
        ' binds tighter than Or, so the test is true for any ASCII letter or digit. Example:
        ' typing k (107) opens the lookup dialog, but typing - (45) does not.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            ' The pressed character is stored in LookupStartText before the dialog opens.
            AppSettings.LookupStartText = CStr(e.KeyChar)
            If sender.Equals(SourceTextBox) Then
                ' sender.Tag names the lookup type. The query text is stored in AppSettings.bvyi
                ' before citf is shown modally.
                AppSettings.bvyi = "SELECT * FROM V_Lookup WHERE Lookup_Type = N'" & sender.Tag & "'"
                My.Forms.citf.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Field_KeyDown(sender As Object, e As KeyEventArgs) Handles DetailTextBox.KeyDown, SourceTextBox.KeyDown, CodeTextBox.KeyDown
        Select Case e.KeyCode
            ' F1 opens the lookup for this field's Tag. F2 registers the typed text under that Tag
            ' in T_Code_Master unless LookupEntryExists reports it as already present.
            Case Keys.F1
                AppSettings.bvyi = "SELECT * FROM V_Lookup WHERE Lookup_Type = N'" & sender.Tag & "'"
                My.Forms.citf.ShowDialog()
            Case Keys.F2
                ' The Tag serves both as the field's label in these messages and as the Code_Type
                ' that ExecuteTextCommand stores.
                If Trim(sender.Text) = "" Then
                    MsgBox("Please enter " & sender.Tag, MsgBoxStyle.Information)
                    Exit Sub
                End If
                If Not AppSettings.LookupEntryExists(sender.Tag, Trim(sender.Text)) Then
                    ExecuteTextCommand(sender.Tag, Trim(sender.Text))
                    MsgBox(sender.Tag & " has been registered.", MsgBoxStyle.Information)
                    Exit Sub
                End If
                MsgBox(sender.Tag & " already exists.", MsgBoxStyle.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Double-clicking any of the three boxes runs the same lookup as F1, keyed by that box's Tag.
    ''' </summary>
    Private Sub Field_DoubleClick(sender As Object, e As EventArgs) Handles DetailTextBox.DoubleClick, SourceTextBox.DoubleClick, CodeTextBox.DoubleClick
        AppSettings.bvyi = "SELECT * FROM V_Lookup WHERE Lookup_Type = N'" & sender.Tag & "'"
        My.Forms.citf.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the grid as it is currently shown, with its current rows and visible columns, to one
    ''' xlsx file. Closing the dialog without OK writes nothing.
    ''' </summary>
    Private Sub ExportExcelItem_Click(sender As Object, e As EventArgs) Handles ExportExcelItem.Click
        Dim saveDialog As New SaveFileDialog
        saveDialog.Filter = "Excel Files (*.xlsx)|*.xlsx"
        If saveDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim options As New DevExpress.XtraPrinting.XlsxExportOptions
        options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
        GridView.ExportToXlsx(saveDialog.FileName, options)
    End Sub

    Private Sub ImportItem_Click(sender As Object, e As EventArgs) Handles ImportItem.Click
        ' The import both adds and changes codes, so it needs the checks of NewButton_Click and
        ' EditButton_Click.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasAccess("Master Detail_Insert") = False Then
            MsgBox("You do not have access to add new data. Contact administrator to grant permission.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf AppSettings.CanAdd("Master Detail_Update") = False Then
            MsgBox("You do not have access to modify data. Contact administrator to grant permission", MsgBoxStyle.Information)
            Exit Sub
        ElseIf My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasAccess("Master Detail_Update") = False Then
            MsgBox("You do not have access to modify data. Contact administrator to grant permission.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf AppSettings.CanEdit("Master Detail_Insert") = False Then
            MsgBox("You do not have access to add new data. Contact administrator to grant permission", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' After the access checks, the user gets a format reminder and a Yes/No question. Only Yes
        ' opens ImportFileDialog, and FileName is emptied so no earlier choice is preset. The work
        ' itself happens in ImportFileDialog_FileOk, which fires only when a file is accepted.
        MsgBox("Please use the exported Excel format to import data.", MsgBoxStyle.Information)
        If MsgBox("Do you want to import data from Excel?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ImportFileDialog.Filter = "Excel Files (*.xls;*.xlsx)|*.xls;*.xlsx"
            ImportFileDialog.FileName = ""
            ImportFileDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads the sheet named Sheet1 of the chosen workbook through the ACE OLEDB provider, with
    ''' HDR=YES taking the first row as headings. Each row is then written through the same
    ''' procedures as InsertRecord and UpdateRecord. Columns are taken by position: 0 key, 1 No, 2
    ''' code, 3 SN, 4 MH, and 6 to 35 the remaining fields; column 5 and any after 35 are not read.
    ''' The grid is not reloaded here. Rows are written one at a time, so an error partway leaves
    ''' the earlier rows saved and shows no totals.
    ''' </summary>
    Private Sub ImportFileDialog_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ImportFileDialog.FileOk
        Dim importData As DataSet = New DataSet()
        importData.Clear()
        db.FillFromConnection("SELECT * FROM [Sheet1$]", importData, "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties='Excel 12.0 Xml;HDR=YES'")
        Dim insertCount As Integer = 0
        Dim updateCount As Integer = 0
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            For colIndex As Integer = 0 To importData.Tables(0).Columns.Count - 1
                ' Null cells in text columns are replaced with empty text. Typed columns keep
                ' DBNull, which the date checks below read as empty text.
                If IsDBNull(importData.Tables(0).Rows(rowIndex).Item(colIndex)) AndAlso importData.Tables(0).Columns(colIndex).DataType Is GetType(String) Then
                    importData.Tables(0).Rows(rowIndex).Item(colIndex) = ""
                End If
            Next
        Next
        ' The first column decides what happens to each row. A value of 0 adds a new record, a
        ' positive number updates the record with that key, and a negative number skips the row
        ' without counting it. Example: keys 0, 0 and 15 give "Inserted: 2 / Updated: 1".
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            Dim rowKey As Object = importData.Tables(0).Rows(rowIndex).Item(0)
            If rowKey = 0 Then
                db.SetCommand("[MD].[T_Master_Detail_Save]", CommandKind.StoredProcedure)
                db.AddParameter("@Master_Detail_No", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(1), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Code", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(2), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_SN", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(3), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_MH", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(4), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_RM", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(6), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_LUD", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(7), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Name", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(8), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Oname", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(9), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Kini_name", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(10), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Remark", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(11), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_BC", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(12), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_AC", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(13), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_PC", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(14), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_UC", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(15), ParamDirection.Input, True)
                If Convert.ToString(importData.Tables(0).Rows(rowIndex).Item(16)) = "" Then
                    db.AddParameter("@CR_DT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("@CR_DT", SqlDataType.DateTime, importData.Tables(0).Rows(rowIndex).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(importData.Tables(0).Rows(rowIndex).Item(17)) = "" Then
                    db.AddParameter("@UP_DT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("@UP_DT", SqlDataType.DateTime, importData.Tables(0).Rows(rowIndex).Item(17), ParamDirection.Input, True)
                End If
                db.AddParameter("@Creator", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(18), ParamDirection.Input, True)
                db.AddParameter("@Updator", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(19), ParamDirection.Input, True)
                db.AddParameter("@Owner_C", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(20), ParamDirection.Input, True)
                db.AddParameter("@ASS_TR", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(21), ParamDirection.Input, True)
                db.AddParameter("@PGM_NO", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(22), ParamDirection.Input, True)
                db.AddParameter("@Update_Nbr", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(23), ParamDirection.Input, True)
                db.AddParameter("@Update_I_O", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(24), ParamDirection.Input, True)
                db.AddParameter("@Language_CD", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(25), ParamDirection.Input, True)
                db.AddParameter("@Data_Match_Ctl", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(26), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED1", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(27), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED2", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(28), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED3", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(29), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED4", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(30), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED5", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(31), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED6", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(32), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED7", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(33), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED8", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(34), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_EN1", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(35), ParamDirection.Input, True)
                ' The sheet's value is not used for EN2; every imported row is stamped with BranchNo,
                ' as InsertRecord does.
                db.AddParameter("@Master_Detail_EN2", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
                db.ExecuteCommand()
                insertCount += 1
            ElseIf rowKey > 0 Then
                db.SetCommand("[MD].[T_Master_Detail_Update_Private]", CommandKind.StoredProcedure)
                db.AddParameter("@Master_Detail_No", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(1), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Code", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(2), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_SN", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(3), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_MH", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(4), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_RM", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(6), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_LUD", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(7), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Name", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(8), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Oname", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(9), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Kini_name", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(10), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_Remark", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(11), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_BC", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(12), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_AC", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(13), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_PC", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(14), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_UC", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(15), ParamDirection.Input, True)
                If Convert.ToString(importData.Tables(0).Rows(rowIndex).Item(16)) = "" Then
                    db.AddParameter("@CR_DT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("@CR_DT", SqlDataType.DateTime, importData.Tables(0).Rows(rowIndex).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(importData.Tables(0).Rows(rowIndex).Item(17)) = "" Then
                    db.AddParameter("@UP_DT", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("@UP_DT", SqlDataType.DateTime, importData.Tables(0).Rows(rowIndex).Item(17), ParamDirection.Input, True)
                End If
                db.AddParameter("@Creator", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(18), ParamDirection.Input, True)
                db.AddParameter("@Updator", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(19), ParamDirection.Input, True)
                db.AddParameter("@Owner_C", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(20), ParamDirection.Input, True)
                db.AddParameter("@ASS_TR", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(21), ParamDirection.Input, True)
                db.AddParameter("@PGM_NO", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(22), ParamDirection.Input, True)
                db.AddParameter("@Update_Nbr", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(23), ParamDirection.Input, True)
                db.AddParameter("@Update_I_O", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(24), ParamDirection.Input, True)
                db.AddParameter("@Language_CD", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(25), ParamDirection.Input, True)
                db.AddParameter("@Data_Match_Ctl", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(26), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED1", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(27), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED2", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(28), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED3", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(29), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED4", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(30), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED5", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(31), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED6", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(32), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED7", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(33), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_ED8", SqlDataType.varchar, importData.Tables(0).Rows(rowIndex).Item(34), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_EN1", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(35), ParamDirection.Input, True)
                db.AddParameter("@Master_Detail_EN2", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
                ' The key from the first sheet column picks the row to update, as SelectedIdLabel
                ' does for UpdateRecord.
                db.AddParameter("@Master_Detail_PK", SqlDataType.int, importData.Tables(0).Rows(rowIndex).Item(0), ParamDirection.Input, True)
                db.ExecuteCommand()
                updateCount += 1
            End If
        Next
        MsgBox("Inserted: " & insertCount & " / Updated: " & updateCount, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Reloads with an empty filter, so DefaultFilter is dropped while the filter boxes and the
    ''' bwie rule still apply.
    ''' </summary>
    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        LoadRecords("")
    End Sub

    Private Sub GridView_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F1 Then
            MsgBox(GridView.GetFocusedRowCellValue("TextBox1"), MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Passes the same "Master Detail" key that ResetForm and Form_Load give to LoadGridLayout.
    ''' </summary>
    Private Sub ColumnsItem_Click(sender As Object, e As EventArgs) Handles ColumnsItem.Click
        AppSettings.ShowGridMenu(GridView, "Master Detail", Me)
    End Sub

    ''' <summary>
    ''' Despite its name, this handles FormClosed, so it runs after the form has closed, however the
    ''' close happened.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Also resets StartInAddMode when the form is closed without going through CloseForm.
        AppSettings.StartInAddMode = False
        ' Dispose releases the form and its controls. A later use of the default instance through
        ' My.Forms creates a fresh one.
        Dispose()
    End Sub

    ''' <summary>
    ''' While a record is open, the code typed here is copied into KeyFilterBox, whose change
    ''' reloads the grid. Each keystroke therefore narrows the disabled grid to codes containing the
    ''' text. Example: typing AB reloads twice, first with %A% and then with %AB%.
    ''' </summary>
    Private Sub SearchTextBox_TextChanged(sender As Object, e As EventArgs) Handles SearchTextBox.TextChanged
        If editMode <> -1 Then
            KeyFilterBox.Text = SearchTextBox.Text
        End If
    End Sub

    ''' <summary>
    ''' Copies the name the same way: CodeTextBox text goes into CodeFilterBox, which LoadRecords
    ''' matches against Master_Detail_Name.
    ''' </summary>
    Private Sub CodeTextBox_TextChanged(sender As Object, e As EventArgs) Handles CodeTextBox.TextChanged
        If editMode <> -1 Then
            CodeFilterBox.Text = CodeTextBox.Text
        End If
    End Sub

    ''' <summary>
    ''' Every change in either box reloads at once with an empty filter. The results follow the
    ''' typing, but DefaultFilter no longer applies.
    ''' </summary>
    Private Sub FilterBox_TextChanged(sender As Object, e As EventArgs) Handles KeyFilterBox.TextChanged, CodeFilterBox.TextChanged
        LoadRecords("")
    End Sub
End Class
