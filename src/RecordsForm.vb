''' <summary>
''' Maintains Mixing production records: RecordsView lists rows returned by LoadtbProduksi, and an
''' input group holds one record for adding or editing. The crud field carries the mode. View mode
''' is -1 and keeps the inputs locked; Add sets 1; Edit or a double-click sets 0. Save validates the
''' inputs, calls InsertRecord or UpdateRecord on the shared myCon, then reloads the grid and clears
''' the inputs through ResetAfterSave. Clicking or keying through the grid copies the focused row
''' into the inputs and RecordIdLabel, which the update and delete paths read. Deleting is allowed
''' only for the highest Mixing ID that no tbjobMorderHd01 row refers to. AppSettings.StartInAddMode
''' opens the form straight into add mode and closes it after one insert; the grid can also be
''' exported to Excel, and rows can be imported from a file.
''' </summary>
Public Class RecordsForm
    ''' <summary>
    ''' Backs the grid. LoadRecords clears and refills it, and RecordsGrid is bound to the
    ''' DefaultView of its first table, so FillFieldsFromRow reads from these rows.
    ''' </summary>
    Dim dsTmp As New DataSet
    Dim dsTmp2 As New DataSet
    ''' <summary>
    ''' One DataAccess3 instance serves every query on the form. The save paths call SetCommand
    ''' first, then one AddParameter per parameter, then ExecuteCommand, so those steps must keep
    ''' that order and must not be mixed with another command built on this object.
    ''' </summary>
    Dim myCon As New DataAccess3
    ''' <summary>
    ''' Scratch text for the SQL built most recently. Each method overwrites it before use, so no
    ''' value carries over between calls.
    ''' </summary>
    Dim sqlSta As String
    ''' <summary>
    ''' Form mode: -1 means nothing is in progress, 1 means adding, 0 means editing. cmdSave_Click
    ''' picks InsertRecord when it is 1 and UpdateRecord for any other value. CloseForm closes
    ''' without asking only at -1, and the reset and cancel methods set it back to -1.
    ''' </summary>
    Dim crud As Integer = -1
    Dim CrNo As String
    Dim CrId As String
    Dim WIntPrn As Boolean = False
    Dim flagDG As String = ""

    ''' <summary>
    ''' Hides columns, or blanks their captions, by field name on RecordsView. SetViewMode calls it
    ''' right after LoadRecords, so the columns of the freshly bound table exist when it runs.
    ''' </summary>
    Public Sub HideGridColumns()
        RecordsView.Columns("Production_Code").Visible = False
        RecordsView.Columns("Mixing_PeriodS").Visible = False
        RecordsView.Columns("Unit_CodeS").Visible = False
        RecordsView.Columns("Lot_StartS").Caption = ""
        RecordsView.Columns("Lot_FinishS").Visible = False
        RecordsView.Columns("MixingS").Visible = False
        RecordsView.Columns("Mixing_Method").Caption = ""
        RecordsView.Columns("MixingSQty").Visible = False
        RecordsView.Columns("Notes").Visible = False
        RecordsView.Columns("Mixing_Qty").Visible = False
        RecordsView.Columns("Item_Code").Visible = False
        RecordsView.Columns("ItemDesc").Visible = False
        RecordsView.Columns("RecipeVersion").Visible = False
        RecordsView.Columns("RecipeUnit").Visible = False
        RecordsView.Columns("RecipeQty").Visible = False
        RecordsView.Columns("Zone").Visible = False
        RecordsView.Columns("Block").Visible = False
        RecordsView.Columns("Warehouse").Visible = False
        RecordsView.Columns("Code").Visible = False
        RecordsView.Columns("Description").Visible = False
        RecordsView.Columns("Shift_Code").Visible = False
        RecordsView.Columns("Recipe_Version").Visible = False
        RecordsView.Columns("Created_By").Visible = False
        RecordsView.Columns("Date_Created").Visible = False
        RecordsView.Columns("Date_Updated").Visible = False
        RecordsView.Columns("Time_Created").Visible = False
        RecordsView.Columns("Time_Updated").Visible = False
        RecordsView.Columns("Updated_By").Visible = False
        RecordsView.Columns("").Visible = False
        RecordsView.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Loads the grid from LoadtbProduksi with three arguments: Xcode with each single quote
    ''' doubled, the fixed text ' Mixing ', and an optional extra condition. With bwie equal to
    ''' "SEMUA" and BranchNo 3, the third argument is " AND [WrhsCodeFrom] = 3"; for any other bwie
    ''' it is empty.
    ''' </summary>
    Public Sub LoadRecords(ByVal Xcode As String)
        Dim WWhsCodeFrom As String = ""
        If AppSettings.bwie = "SEMUA" Then
            WWhsCodeFrom = WWhsCodeFrom & " AND [WrhsCodeFrom] = " & AppSettings.BranchNo
        End If
        ' The shared dsTmp is emptied before the new fill, so rows from the previous load do not
        ' remain alongside the new ones.
        dsTmp.Clear()
        sqlSta = "EXEC LoadtbProduksi '" & Replace(Xcode, "'", "''") & "', ' Mixing ', '" & WWhsCodeFrom & "'"
        myCon.FillDataSet(sqlSta, dsTmp)
        RecordsGrid.DataSource = dsTmp.Tables(0).DefaultView
        ' Auto width is switched off before BestFitColumns, so each column keeps the width fitted
        ' to its content instead of being squeezed into the grid's width.
        RecordsView.OptionsView.ColumnAutoWidth = False
        RecordsView.BestFitColumns()
        ' The Qty footer counts rows rather than summing them, and the n2 format shows a count of
        ' 5 as 5.00.
        RecordsView.Columns("Qty").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        RecordsView.Columns("Qty").SummaryItem.DisplayFormat = "{0:n2}"
    End Sub

    ''' <summary>
    ''' Appends a blank entry, then the second column (index 1) of every row the query returns.
    ''' Existing items are kept, so calling it twice on the same combo lists each value twice. The
    ''' query must return at least two columns.
    ''' </summary>
    Public Sub FillComboFromQuery(ByVal CBBX As ComboBox, ByVal Query As String)
        Dim cariDs As New DataSet
        cariDs.Clear()
        sqlSta = Query
        myCon.FillDataSet(sqlSta, cariDs)

        CBBX.Items.Add("")
        For i As Integer = 0 To cariDs.Tables(0).Rows.Count - 1
            CBBX.Items.Add(cariDs.Tables(0).Rows(i).Item(1))
        Next
        cariDs.Dispose()
    End Sub

    Public Sub InsertRecord()
        myCon.SetCommand("savtbProduksiMixing", CommandKind.StoredProcedure)
        myCon.AddParameter("@IDX", SqlDataType.int, 0, ParamDirection.Input, True)
        myCon.AddParameter("@code", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Production_Code", SqlDataType.varchar, Trim(txtProductionCode.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Prodn_Type", SqlDataType.int, 11, ParamDirection.Input, True)
        myCon.AddParameter("@Date", SqlDataType.varchar, Trim(DescriptionBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Shift_Code", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Created_By", SqlDataType.varchar, Trim(cbbWarehouse.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_Period", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_Qty", SqlDataType.varchar, Trim(cbbWrhsTo.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_Unit", SqlDataType.varchar, Trim(cbbWrhsFrom.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Lot_Start", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Lot_Finish", SqlDataType.varchar, Trim(txtLotStart.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_StartDate", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_FinishDate", SqlDataType.varchar, Trim(txtLotFinish.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Status", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        myCon.AddParameter("@Item_Code", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        myCon.AddParameter("@RecipeUnit", SqlDataType.varchar, "WAIT", ParamDirection.Input, True)
        myCon.AddParameter("@RecipeQty", SqlDataType.varchar, Trim(FaxBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Zone", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Block", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Warehouse", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Code", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Description", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@RecipeVersion", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Notes", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Date_Created4", SqlDataType.varchar, Trim(NotesBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Date_Updated4", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Laman1", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Laman2", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Laman3", SqlDataType.varchar, "INTERNAL", ParamDirection.Input, True)
        myCon.AddParameter("@ItemDesc", SqlDataType.varchar, Trim(ProcessCodeBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@MixingQty", SqlDataType.varchar, Trim(PlanCodeBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@MixingMethod", SqlDataType.varchar, KindCombo.Text, ParamDirection.Input, True)
        myCon.AddParameter("@Unit_Code1", SqlDataType.int, 0, ParamDirection.Input, True)
        myCon.AddParameter("@Rev", SqlDataType.Bit, False, ParamDirection.Input, True)
        myCon.AddParameter("@kdblk", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        myCon.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Runs updtbProduksi with both arguments quoted and their single quotes doubled, so a value
    ''' such as ab'c reaches the server as ab''c inside the literal. txtLookup_KeyDown calls it on
    ''' F2.
    ''' </summary>
    Public Sub LogChange(ByVal IDXPB As String, ByVal Kons As String)
        sqlSta = "EXEC updtbProduksi '" & Replace(IDXPB, "'", "''") & "', '" & Replace(Kons, "'", "''") & "'"
        myCon.ExecuteNonQuery(sqlSta)
    End Sub

    Public Sub UpdateRecord()
        myCon.SetCommand("savtbProduksiMixing", CommandKind.StoredProcedure)
        myCon.AddParameter("@IDX", SqlDataType.int, 0, ParamDirection.Input, True)
        myCon.AddParameter("@code", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Production_Code", SqlDataType.varchar, Trim(txtProductionCode.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Prodn_Type", SqlDataType.int, 11, ParamDirection.Input, True)
        myCon.AddParameter("@Date", SqlDataType.varchar, Trim(DescriptionBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Shift_Code", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Created_By", SqlDataType.varchar, Trim(cbbWarehouse.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_Period", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_Qty", SqlDataType.varchar, Trim(cbbWrhsTo.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_Unit", SqlDataType.varchar, Trim(cbbWrhsFrom.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Lot_Start", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Lot_Finish", SqlDataType.varchar, Trim(txtLotStart.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_StartDate", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Mixing_FinishDate", SqlDataType.varchar, Trim(txtLotFinish.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Status", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        myCon.AddParameter("@Item_Code", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        myCon.AddParameter("@RecipeUnit", SqlDataType.varchar, "Auto", ParamDirection.Input, True)
        myCon.AddParameter("@RecipeQty", SqlDataType.varchar, Trim(FaxBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Zone", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Block", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Warehouse", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Code", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Description", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@RecipeVersion", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Notes", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Date_Created4", SqlDataType.varchar, Trim(NotesBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@Date_Updated4", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Laman1", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Laman2", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@Laman3", SqlDataType.varchar, "", ParamDirection.Input, True)
        myCon.AddParameter("@ItemDesc", SqlDataType.varchar, Trim(ProcessCodeBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@MixingQty", SqlDataType.varchar, Trim(PlanCodeBox.Text), ParamDirection.Input, True)
        myCon.AddParameter("@MixingMethod", SqlDataType.varchar, KindCombo.Text, ParamDirection.Input, True)
        myCon.AddParameter("@Unit_Code1", SqlDataType.int, 0, ParamDirection.Input, True)
        myCon.AddParameter("@kdblk", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        myCon.AddParameter("@Rev", SqlDataType.Bit, False, ParamDirection.Input, True)
        ' Val reads the leading number from the label, so "17" gives 17 and an empty label gives
        ' 0.
        myCon.AddParameter("", SqlDataType.int, Val(RecordIdLabel.Text), ParamDirection.Input, True)
        myCon.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Deletes the Mixing row whose ID is in RecordIdLabel. Val and CStr turn the label into a
    ''' plain number before it is joined into the SQL, so "12abc" becomes 12 and an empty label
    ''' becomes 0. cmdDelete_Click runs its checks and the confirmation before calling this.
    ''' </summary>
    Public Sub DeleteRecord()
        sqlSta = "Delete from tbProduksi where [Prodn_Type] = 'Mixing' AND [ID] = " & CStr(Val(RecordIdLabel.Text))
        myCon.ExecuteNonQuery(sqlSta)
    End Sub

    ''' <summary>
    ''' Returns to browsing. It reloads the grid with DefaultFilter, hides columns, enables only
    ''' Add, Cancel, Exit and the grid, and locks the input group. The saved grid layout is applied
    ''' last, so it acts on the columns just bound and set up.
    ''' </summary>
    Public Sub SetViewMode()
        flagDG = ""
        LoadRecords(AppSettings.DefaultFilter)
        HideGridColumns()
        btnAdd.Enabled = True
        EditButton.Enabled = False
        btnSave.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        RecordsGrid.Enabled = True
        InputGroup.Enabled = False
        AppSettings.LoadGridLayout(RecordsView, "")
    End Sub

    ''' <summary>
    ''' Opens the input group for a new record. The From and To warehouses are preset from
    ''' AppSettings.bvzw and HomeLocation before UpdateKindOptions runs, so when the To text takes
    ''' HomeLocation the kind becomes "EXTERNAL". crud is set to 1 last, which makes Save insert.
    ''' </summary>
    Public Sub SetNewMode()
        InputGroup.Enabled = True
        RecordsGrid.Enabled = False
        btnAdd.Enabled = False
        EditButton.Enabled = False
        btnSave.Enabled = True
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        txtProductionCode.Focus()
        cbbWrhsFrom.Text = AppSettings.bvzw
        cbbWrhsTo.Text = AppSettings.HomeLocation
        UpdateKindOptions()
        crud = 1
    End Sub

    ''' <summary>
    ''' Unlocks the input group for the record FillFieldsFromRow already copied in; nothing is
    ''' cleared or reloaded. Setting crud to 0 makes Save call UpdateRecord.
    ''' </summary>
    Public Sub SetEditMode()
        InputGroup.Enabled = True
        RecordsGrid.Enabled = False
        btnAdd.Enabled = False
        EditButton.Enabled = False
        btnSave.Enabled = True
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        crud = 0
        txtProductionCode.Focus()
    End Sub

    ''' <summary>
    ''' After a save, reloads the grid, returns the buttons to the view state, clears every input
    ''' and sets crud back to -1. Setting KindCombo.SelectedIndex to 0 needs the combo to hold at
    ''' least one item; otherwise WinForms throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub ResetAfterSave()
        LoadRecords(AppSettings.DefaultFilter)
        InputGroup.Enabled = False
        RecordsGrid.Enabled = True
        btnAdd.Enabled = True
        EditButton.Enabled = False
        btnSave.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        btnAdd.Focus()
        txtProductionCode.Clear()
        DescriptionBox.Clear()
        AddressBox.Clear()
        CodeBox.Clear()
        ProcessCodeBox.Clear()
        PlanCodeBox.Clear()
        KindCombo.SelectedIndex = 0
        txtLotStart.Clear()
        txtLotFinish.Clear()
        FaxBox.Clear()
        NotesBox.Clear()
        crud = -1
    End Sub

    ''' <summary>
    ''' Runs the same steps as ResetAfterSave after a confirmed delete, so the removed row drops out
    ''' of the reloaded grid.
    ''' </summary>
    Public Sub ResetAfterDelete()
        LoadRecords(AppSettings.DefaultFilter)
        InputGroup.Enabled = False
        RecordsGrid.Enabled = True
        btnAdd.Enabled = True
        EditButton.Enabled = False
        btnSave.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        ExitButton.Enabled = True
        btnAdd.Focus()
        txtProductionCode.Clear()
        DescriptionBox.Clear()
        AddressBox.Clear()
        CodeBox.Clear()
        ProcessCodeBox.Clear()
        PlanCodeBox.Clear()
        KindCombo.SelectedIndex = 0
        txtLotStart.Clear()
        txtLotFinish.Clear()
        FaxBox.Clear()
        NotesBox.Clear()
        crud = -1
    End Sub

    ''' <summary>
    ''' Abandons an add or edit without reloading the grid: the inputs are cleared and crud goes to
    ''' -1. Unlike the two reset methods, it also disables Cancel.
    ''' </summary>
    Public Sub CancelEditing()
        InputGroup.Enabled = False
        RecordsGrid.Enabled = True
        btnAdd.Enabled = True
        btnAdd.Focus()
        EditButton.Enabled = False
        btnSave.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = False
        ExitButton.Enabled = True
        crud = -1
        txtProductionCode.Clear()
        DescriptionBox.Clear()
        AddressBox.Clear()
        CodeBox.Clear()
        ProcessCodeBox.Clear()
        PlanCodeBox.Clear()
        KindCombo.SelectedIndex = 0
        txtLotStart.Clear()
        txtLotFinish.Clear()
        FaxBox.Clear()
        NotesBox.Clear()
    End Sub

    ''' <summary>
    ''' With nothing being added or edited (crud = -1) the form closes at once, otherwise the user
    ''' is asked first. StartInAddMode is cleared whatever the answer.
    ''' </summary>
    Public Sub CloseForm()
        If crud = -1 Then
            Me.Close()
        ElseIf MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        AppSettings.StartInAddMode = False
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the input controls and its ID into RecordIdLabel, which
    ''' UpdateRecord, DeleteRecord and the delete checks read. It does nothing unless a data row is
    ''' focused (handle 0 or more; DevExpress gives group rows negative handles) and at least one
    ''' row is selected.
    ''' </summary>
    Public Sub FillFieldsFromRow()
        If RecordsView.FocusedRowHandle >= 0 AndAlso RecordsView.SelectedRowsCount > 0 Then
            RecordIdLabel.Text = CStr(RecordsView.GetFocusedRowCellValue("ID"))
            txtProductionCode.Text = CStr(RecordsView.GetFocusedRowCellValue("Qty"))
            DescriptionBox.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
            AddressBox.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
            cbbWarehouse.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
            CodeBox.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
            cbbWrhsTo.Text = CStr(RecordsView.GetFocusedRowCellValue("WrhsCodeTo"))
            ProcessCodeBox.Text = CStr(RecordsView.GetFocusedRowCellValue("Mixing_Method"))
            cbbWrhsFrom.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
            PlanCodeBox.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
            KindCombo.Text = CStr(RecordsView.GetFocusedRowCellValue("Mixing *"))
            txtLotStart.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
            FaxBox.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
            NotesBox.Text = CStr(RecordsView.GetFocusedRowCellValue(""))
        End If
    End Sub

    ''' <summary>
    ''' Sets the kind to "EXTERNAL" when the To warehouse matches HomeLocation, ignoring case, and
    ''' blanks it otherwise. For example, HomeLocation "wh01" and To text "WH01" both become "WH01"
    ''' in upper case, so the kind is "EXTERNAL". SetNewMode and the To combo's Validating handler
    ''' call it.
    ''' </summary>
    Public Sub UpdateKindOptions()
        If UCase(AppSettings.HomeLocation) = UCase(cbbWrhsTo.Text) Then
            KindCombo.Text = "EXTERNAL"
        Else
            KindCombo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Binds the combo to the first table of the query result. The first column becomes the value
    ''' and the second the displayed text, so the query must return at least two columns. Any
    ''' earlier list on the combo is replaced.
    ''' </summary>
    Public Sub FillLookupCombo(ByVal CBBX As ComboBox, ByVal Query As String)
        Dim cariDs As New DataSet
        cariDs.Clear()
        sqlSta = Query
        myCon.FillDataSet(sqlSta, cariDs)
        CBBX.DataSource = cariDs.Tables(0).DefaultView
        CBBX.ValueMember = cariDs.Tables(0).Columns(0).ToString()
        CBBX.DisplayMember = cariDs.Tables(0).Columns(1).ToString()
        cariDs.Dispose()
    End Sub

    ''' <summary>
    ''' On load, fills the warehouse combo, then enters view mode. When StartInAddMode is set, add
    ''' mode follows straight away. Finally it applies NameCasing to the production code box.
    ''' </summary>
    Private Sub frmBarang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' cbbWarehouse is filled before the mode setup. A change in its selection refills
        ' cbbWrhsTo and cbbWrhsFrom through txtPPost_SelectedIndexChanged.
        FillLookupCombo(cbbWarehouse, "SELECT '' + [Code] + ''  FROM [Laman Lookup] WHERE [No] = 190 ORDER BY [Number]")

        ' When StartInAddMode is set, the grid is loaded and then add mode opens right away. Save will then
        ' close the form after one insert.
        If AppSettings.StartInAddMode = True Then
            ' SetViewMode runs first so the grid is loaded; SetNewMode then overrides its button
            ' and input states.
            Call SetViewMode()
            Call SetNewMode()
            ' SetNewMode has just focused the production code box; with AddCaller "Y", focus moves
            ' on to txtLotStart instead.
            If AppSettings.AddCaller = "Y" Then
                txtLotStart.Focus()
            End If
        Else
            Call SetViewMode()
        End If

        ' Only "UPPER" or "LOWER", in any letter case, changes the box's casing; any other value
        ' leaves its current setting.
        Select Case UCase(AppSettings.NameCasing)
            Case "UPPER"
                txtProductionCode.CharacterCasing = CharacterCasing.Upper
            Case "LOWER"
                txtProductionCode.CharacterCasing = CharacterCasing.Lower
        End Select
    End Sub

    ''' <summary>
    ''' Two gates stand before add mode. When the current role's index is not 0, HasAccess must
    ''' report the access code as registered. For every role, CanAdd must allow it. VB's And
    ''' evaluates both sides, so HasAccess is called even for index 0.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("ADDTbJobOrderMixing") Then
            MsgBox("User Access Code Hasn't Been Registed", MsgBoxStyle.Information)
            Exit Sub
        End If

        If AppSettings.CanAdd("ADDTbJobOrderMixing") = False Then
            MsgBox("User Access Has Been limited!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call SetNewMode()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditButton.Click
        ' Uses the same two-gate pattern as the Add button, with CanEdit as the second check
        ' before SetEditMode.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
            MsgBox("User Access Code Hasn't Been Registed", MsgBoxStyle.Information)
            Exit Sub
        End If

        If AppSettings.CanEdit("EDTbJobOrderMixing") = False Then
            MsgBox("User Access Has Been limited!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call SetEditMode()
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure. The production code must not be
    ''' blank, and lot start must be blank or exactly 10 characters. Then each of the three combos
    ''' needs text and a list selection. Only after that does crud pick insert or update.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Trim(txtProductionCode.Text) = "" Then
            MsgBox("Please,Entry Code", MsgBoxStyle.Information)
            txtProductionCode.Focus()
            Exit Sub
        End If
        ' The blank test trims the text but the length test does not. "0123456789" passes and
        ' "12345" is refused; " 123456789" with a leading space counts 10 characters and passes.
        If Trim(txtLotStart.Text) <> "" And Trim(txtLotStart.Text.Length) <> 10 Then
            MsgBox("Please,Entry Code Context", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A combo is refused when its text is empty, or when it has no selected list entry
        ' (SelectedIndex -1) whatever text it shows.
        If cbbWarehouse.Text = "" Or cbbWarehouse.SelectedIndex = -1 Then
            MsgBox("Please,Entry Account", MsgBoxStyle.Information)
            cbbWarehouse.Focus()
            Exit Sub
        End If

        If Trim(cbbWrhsTo.Text) = "" Or cbbWrhsTo.SelectedIndex = -1 Then
            MsgBox("Please,Entry Account", MsgBoxStyle.Information)
            cbbWrhsTo.Focus()
            Exit Sub
        End If

        If Trim(cbbWrhsFrom.Text) = "" Or cbbWrhsFrom.SelectedIndex = -1 Then
            MsgBox("Please,Entry Account", MsgBoxStyle.Information)
            cbbWrhsFrom.Focus()
            Exit Sub
        End If

        ' With StartInAddMode the form was opened for a single insert. The flag is cleared and
        ' crud set to -1 before CloseForm, so the form closes without its prompt and
        ' ResetAfterSave is skipped.
        If crud = 1 Then
            Call InsertRecord()
            If AppSettings.StartInAddMode = True Then
                AppSettings.StartInAddMode = False
                crud = -1
                Call CloseForm()
                Exit Sub
            End If
        Else
            Call UpdateRecord()
        End If
        Call ResetAfterSave()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("DELTbJobOrderMixing") Then
            MsgBox("User Access Code Hasn't Been Registed", MsgBoxStyle.Information)
            Exit Sub
        End If

        If AppSettings.CanDelete("DELTbJobOrderMixing") = False Then
            MsgBox("User Access Has Been limited!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Refuses the delete when any Mixing row has an ID greater than the selected one, going by
        ' a result above 0 from myCon.byob on this query. So only the highest ID can be deleted:
        ' with IDs 5, 6 and 7, selecting 6 is refused and 7 is allowed.
        sqlSta = "SELECT * FROM [tbProduksi] WHERE [Prodn_Type] = 'Mixing' AND [ID] > '" & CStr(Val(RecordIdLabel.Text)) & "'"
        If myCon.byob(sqlSta) > 0 Then
            MsgBox("Can,t Delete Last Record", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A second refusal applies when tbjobMorderHd01 has rows whose Mixing_Lot_Finish equals
        ' the selected ID. Only after both checks pass does a Yes to the confirmation lead to
        ' DeleteRecord and the reload.
        sqlSta = "SELECT * FROM [tbjobMorderHd01] WHERE Mixing_Lot_Finish = " & CStr(Val(RecordIdLabel.Text))
        If myCon.byob(sqlSta) > 0 Then
            MsgBox("Data Failed Delete,Because Exist Data Detail", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Delete Record?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call DeleteRecord()
            Call ResetAfterDelete()
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        CancelEditing()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' Highlights the text box that gains focus; the Leave handler below restores white. The sender
    ''' is late bound, so any control wired here needs a BackColor property.
    ''' </summary>
    Private Sub txtFOC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLotFinish.Enter, txtLotStart.Enter, CodeBox.Enter, AddressBox.Enter, DescriptionBox.Enter, txtProductionCode.Enter, FaxBox.Enter, NotesBox.Enter, ProcessCodeBox.Enter, PlanCodeBox.Enter
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub txtFOC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLotFinish.Leave, txtLotStart.Leave, CodeBox.Leave, AddressBox.Leave, DescriptionBox.Leave, txtProductionCode.Leave, FaxBox.Leave, NotesBox.Leave, ProcessCodeBox.Leave, PlanCodeBox.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' A click on a row copies it into the inputs and offers Edit and Delete while disabling Add
    ''' and Save. Add comes back only through Cancel, a save or a delete.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecordsView.Click
        If RecordsView.GetSelectedRows.Length <> 0 Then
            FillFieldsFromRow()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            DeleteButton.Enabled = True
            btnSave.Enabled = False
            btnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A double-click copies the row and goes straight to edit mode after only the CanEdit check,
    ''' without the HasAccess gate that cmdEdit_Click applies.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecordsView.DoubleClick
        If RecordsView.GetSelectedRows.Length <> 0 Then
            FillFieldsFromRow()
            If AppSettings.CanEdit("") = False Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            SetEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the click handler, so moving through rows with the keyboard keeps the
    ''' inputs in step with the focused row.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RecordsView.KeyUp
        If RecordsView.GetSelectedRows.Length <> 0 Then
            FillFieldsFromRow()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            DeleteButton.Enabled = True
            btnSave.Enabled = False
            btnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next control only when the code is not blank, so focus stays here until
    ''' something is typed.
    ''' </summary>
    Private Sub txtCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductionCode.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) AndAlso Trim(txtProductionCode.Text) <> "" Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on only when the sender has a list selection and non-blank text; Or evaluates
    ''' both sides. This method carries no Handles clause.
    ''' </summary>
    Private Sub txtRequired_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) AndAlso Not (sender.SelectedIndex = -1 Or Trim(CStr(sender.Text)) = "") Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus on without condition for these boxes and combos. SendKeys sends the Tab to
    ''' whichever control has focus.
    ''' </summary>
    Private Sub kdAuto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
       txtLotFinish.KeyPress, CodeBox.KeyPress, AddressBox.KeyPress, DescriptionBox.KeyPress, _
       NotesBox.KeyPress, ProcessCodeBox.KeyPress, KindCombo.KeyPress, PlanCodeBox.KeyPress, _
       cbbWarehouse.KeyPress, cbbWrhsFrom.KeyPress, cbbWrhsTo.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}") ' Enter Sub Focus
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on when the sender's text is not empty, and clears Tag first if that text is
    ''' only spaces. Any letter or digit key (ASCII 65 to 90, 97 to 122, 48 to 57; And binds tighter
    ''' than Or) is stored in LookupStartText. For cbbWrhsTo, such a key also builds a prefix query
    ''' in bvyi and opens LookupForm modally.
    ''' </summary>
    Private Sub txtPG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) And sender.Text <> "" Then
            If Trim(CStr(sender.Text)) = "" Then
                sender.Tag = ""
            End If

            SendKeys.Send("{TAB}") ' Enter Sub Focus
        End If
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.LookupStartText = CStr(e.KeyChar)
            If sender.Equals(cbbWrhsTo) Then
                ' KeyPress fires before the key's character is inserted, so the LIKE prefix is
                ' only the text already in the box. Typing W into an empty box searches with the
                ' pattern '%'. Single quotes in the text are doubled.
                AppSettings.bvyi = "SELECT Code, Description FROM [Laman Lookup] WHERE [No] = 32 AND Code Like '" & Replace(CStr(sender.Text), "'", "''") & "%'"
                My.Forms.LookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Backspace (8) always goes through. Every other key, including Enter after it has sent the
    ''' Tab, is checked by IsNumericKey, and a refused key is swallowed by replacing it with character 0.
    ''' </summary>
    Private Sub txtFOC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLotStart.KeyPress, FaxBox.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}") ' Enter Sub Focus
        End If

        If AscW(e.KeyChar) <> 8 Then
            If AppSettings.IsNumericKey(Asc(e.KeyChar)) = False Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the list as the combo gains focus, and selects the first item when nothing is selected
    ''' and items exist.
    ''' </summary>
    Private Sub cbbKind_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles KindCombo.Enter
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' F1 passes the sender's text through bvyi and opens LookupForm modally. F2 needs a non-blank
    ''' Tag. When LookupEntryExists finds no entry for the sender's name and Tag, LogChange is
    ''' called with the Tag and the trimmed text. This method carries no Handles clause.
    ''' </summary>
    Private Sub txtLookup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.bvyi = CStr("" & sender.Text & "")
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                If Trim(CStr(sender.Tag)) = "" Then
                    MsgBox("" & sender.Name, MsgBoxStyle.Information)
                    Exit Sub
                End If
                If Not AppSettings.LookupEntryExists(CStr(sender.Name), Trim(CStr(sender.Tag))) Then
                    LogChange(CStr(sender.Tag), Trim(CStr(sender.Text)))
                    MsgBox(sender.Name & "", MsgBoxStyle.Information)
                    Exit Sub
                End If
                MsgBox(sender.Name & "", MsgBoxStyle.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Exports the grid view to an .xlsx file the user chooses; a cancelled dialog exports nothing.
    ''' SingleFilePageByPage writes one file laid out page by page.
    ''' </summary>
    Private Sub ExportMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportMenuItem.Click
        Dim SaveDialog As New SaveFileDialog
        SaveDialog.Filter = ""
        If SaveDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim ExportOptions As New DevExpress.XtraPrinting.XlsxExportOptions
        ExportOptions.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
        RecordsView.ExportToXlsx(SaveDialog.FileName, ExportOptions)
    End Sub

    ''' <summary>
    ''' Despite its name, this item starts an import. After an information message and a Yes answer
    ''' it shows ImportFileDialog, and the import itself runs in that dialog's FileOk handler.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        MsgBox("", MsgBoxStyle.Information)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ImportFileDialog.Filter = ""
            ImportFileDialog.FileName = ""
            ImportFileDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads the chosen file into ImportSet through FillFromConnection, then sends each row to
    ''' savtbProduksiMixing by column position. Column 0 decides the action: 0 inserts, a positive
    ''' value updates the record with that ID, and a negative value skips the row. The counts of
    ''' inserts and updates are shown at the end.
    ''' </summary>
    Private Sub ImportFileDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ImportFileDialog.FileOk
        Dim ImportSet As New DataSet
        ImportSet.Clear()
        myCon.FillFromConnection("", ImportSet, "" & ImportFileDialog.FileName & "")
        Dim InsertCount As Integer = 0
        Dim UpdateCount As Integer = 0
        ' Every DBNull cell is first replaced with an empty string, so the blank tests on columns
        ' 16 and 17 below compare strings and the parameters receive text.
        For i As Integer = 0 To ImportSet.Tables(0).Rows.Count - 1
            For j As Integer = 0 To ImportSet.Tables(0).Columns.Count - 1
                If IsDBNull(ImportSet.Tables(0).Rows(i)(j)) Then
                    ImportSet.Tables(0).Rows(i)(j) = ""
                End If
            Next
        Next
        For r As Integer = 0 To ImportSet.Tables(0).Rows.Count - 1
            Dim RowId As Object = ImportSet.Tables(0).Rows(r)(0)
            If RowId = 0 Then
                myCon.SetCommand("savtbProduksiMixing", CommandKind.StoredProcedure)
                myCon.AddParameter("@IDX", SqlDataType.int, ImportSet.Tables(0).Rows(r)(1), ParamDirection.Input, True)
                myCon.AddParameter("@code", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(2), ParamDirection.Input, True)
                myCon.AddParameter("@Production_Code", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(3), ParamDirection.Input, True)
                myCon.AddParameter("@Prodn_Type", SqlDataType.int, 11, ParamDirection.Input, True)
                myCon.AddParameter("@Date", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(6), ParamDirection.Input, True)
                myCon.AddParameter("@Shift_Code", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(7), ParamDirection.Input, True)
                myCon.AddParameter("@Created_By", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(8), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_Period", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(9), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_Qty", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(10), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_Unit", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(11), ParamDirection.Input, True)
                myCon.AddParameter("@Lot_Start", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(12), ParamDirection.Input, True)
                myCon.AddParameter("@Lot_Finish", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(13), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_StartDate", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(14), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_FinishDate", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(15), ParamDirection.Input, True)
                ' A blank column 16 or 17 is sent to its DateTime parameter as DBNull; any other
                ' value is passed as read.
                If ImportSet.Tables(0).Rows(r)(16) = "" Then
                    myCon.AddParameter("@Status", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    myCon.AddParameter("@Status", SqlDataType.DateTime, ImportSet.Tables(0).Rows(r)(16), ParamDirection.Input, True)
                End If
                If ImportSet.Tables(0).Rows(r)(17) = "" Then
                    myCon.AddParameter("@Item_Code", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    myCon.AddParameter("@Item_Code", SqlDataType.DateTime, ImportSet.Tables(0).Rows(r)(17), ParamDirection.Input, True)
                End If
                ' Inserts send "INTERNAL" as @RecipeUnit and updates send an empty one. Columns 4,
                ' 5, 18 and 31 are not read in either branch.
                myCon.AddParameter("@RecipeUnit", SqlDataType.varchar, "INTERNAL", ParamDirection.Input, True)
                myCon.AddParameter("@RecipeQty", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(19), ParamDirection.Input, True)
                myCon.AddParameter("@Zone", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(20), ParamDirection.Input, True)
                myCon.AddParameter("@Block", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(21), ParamDirection.Input, True)
                myCon.AddParameter("@Warehouse", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(22), ParamDirection.Input, True)
                myCon.AddParameter("@Code", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(23), ParamDirection.Input, True)
                myCon.AddParameter("@Description", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(24), ParamDirection.Input, True)
                myCon.AddParameter("@RecipeVersion", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(25), ParamDirection.Input, True)
                myCon.AddParameter("@Notes", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(26), ParamDirection.Input, True)
                myCon.AddParameter("@Date_Created4", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(27), ParamDirection.Input, True)
                myCon.AddParameter("@Date_Updated4", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(28), ParamDirection.Input, True)
                myCon.AddParameter("@Laman1", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(29), ParamDirection.Input, True)
                myCon.AddParameter("@Laman2", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(30), ParamDirection.Input, True)
                myCon.AddParameter("@Laman3", SqlDataType.varchar, "INTERNAL", ParamDirection.Input, True)
                myCon.AddParameter("@ItemDesc", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(32), ParamDirection.Input, True)
                myCon.AddParameter("@MixingQty", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(33), ParamDirection.Input, True)
                myCon.AddParameter("@MixingMethod", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(34), ParamDirection.Input, True)
                myCon.AddParameter("@Unit_Code1", SqlDataType.int, ImportSet.Tables(0).Rows(r)(35), ParamDirection.Input, True)
                myCon.AddParameter("@kdblk", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
                myCon.ExecuteCommand()
                InsertCount = InsertCount + 1
            ElseIf RowId > 0 Then
                myCon.SetCommand("savtbProduksiMixing", CommandKind.StoredProcedure)
                myCon.AddParameter("@IDX", SqlDataType.int, ImportSet.Tables(0).Rows(r)(1), ParamDirection.Input, True)
                myCon.AddParameter("@code", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(2), ParamDirection.Input, True)
                myCon.AddParameter("@Production_Code", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(3), ParamDirection.Input, True)
                myCon.AddParameter("@Prodn_Type", SqlDataType.int, 11, ParamDirection.Input, True)
                myCon.AddParameter("@Date", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(6), ParamDirection.Input, True)
                myCon.AddParameter("@Shift_Code", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(7), ParamDirection.Input, True)
                myCon.AddParameter("@Created_By", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(8), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_Period", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(9), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_Qty", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(10), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_Unit", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(11), ParamDirection.Input, True)
                myCon.AddParameter("@Lot_Start", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(12), ParamDirection.Input, True)
                myCon.AddParameter("@Lot_Finish", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(13), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_StartDate", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(14), ParamDirection.Input, True)
                myCon.AddParameter("@Mixing_FinishDate", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(15), ParamDirection.Input, True)
                If ImportSet.Tables(0).Rows(r)(16) = "" Then
                    myCon.AddParameter("@Status", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    myCon.AddParameter("@Status", SqlDataType.DateTime, ImportSet.Tables(0).Rows(r)(16), ParamDirection.Input, True)
                End If
                If ImportSet.Tables(0).Rows(r)(17) = "" Then
                    myCon.AddParameter("@Item_Code", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    myCon.AddParameter("@Item_Code", SqlDataType.DateTime, ImportSet.Tables(0).Rows(r)(17), ParamDirection.Input, True)
                End If
                myCon.AddParameter("@RecipeUnit", SqlDataType.varchar, "", ParamDirection.Input, True)
                myCon.AddParameter("@RecipeQty", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(19), ParamDirection.Input, True)
                myCon.AddParameter("@Zone", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(20), ParamDirection.Input, True)
                myCon.AddParameter("@Block", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(21), ParamDirection.Input, True)
                myCon.AddParameter("@Warehouse", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(22), ParamDirection.Input, True)
                myCon.AddParameter("@Code", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(23), ParamDirection.Input, True)
                myCon.AddParameter("@Description", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(24), ParamDirection.Input, True)
                myCon.AddParameter("@RecipeVersion", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(25), ParamDirection.Input, True)
                myCon.AddParameter("@Notes", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(26), ParamDirection.Input, True)
                myCon.AddParameter("@Date_Created4", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(27), ParamDirection.Input, True)
                myCon.AddParameter("@Date_Updated4", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(28), ParamDirection.Input, True)
                myCon.AddParameter("@Laman1", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(29), ParamDirection.Input, True)
                myCon.AddParameter("@Laman2", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(30), ParamDirection.Input, True)
                myCon.AddParameter("@Laman3", SqlDataType.varchar, "INTERNAL", ParamDirection.Input, True)
                myCon.AddParameter("@ItemDesc", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(32), ParamDirection.Input, True)
                myCon.AddParameter("@MixingQty", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(33), ParamDirection.Input, True)
                myCon.AddParameter("@MixingMethod", SqlDataType.varchar, ImportSet.Tables(0).Rows(r)(34), ParamDirection.Input, True)
                myCon.AddParameter("@Unit_Code1", SqlDataType.int, ImportSet.Tables(0).Rows(r)(35), ParamDirection.Input, True)
                myCon.AddParameter("@kdblk", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
                ' The extra unnamed parameter carries the row's column 0 value as the ID to
                ' update, as UpdateRecord does with the ID from RecordIdLabel.
                myCon.AddParameter("", SqlDataType.int, ImportSet.Tables(0).Rows(r)(0), ParamDirection.Input, True)
                myCon.ExecuteCommand()
                UpdateCount = UpdateCount + 1
            End If
        Next
        MsgBox("" & CStr(InsertCount) & "" & CStr(UpdateCount), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Leaving the To combo recomputes the kind, so changing the destination away from HomeLocation
    ''' blanks it.
    ''' </summary>
    Private Sub cbbWrhsTo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbbWrhsTo.Validating
        UpdateKindOptions()
    End Sub

    ''' <summary>
    ''' Reloads with an empty code rather than the DefaultFilter that the mode methods pass.
    ''' </summary>
    Private Sub RefreshButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        LoadRecords("")
    End Sub

    ''' <summary>
    ''' F1 on the grid shows the focused row's "Last Edited" value in a message box.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RecordsView.KeyDown
        If e.KeyCode = Keys.F1 Then
            MsgBox(RecordsView.GetFocusedRowCellValue("Last Edited"), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub CustomizationFormToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomizationFormToolStripMenuItem.Click
        AppSettings.ShowGridMenu(RecordsView, "", Me)
    End Sub

    ''' <summary>
    ''' Clears StartInAddMode so that the next time this form opens it starts in view mode.
    ''' </summary>
    Private Sub frmUsers_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        AppSettings.StartInAddMode = False
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Selects the first item when nothing is selected, then opens the list. For cbbWarehouse, that
    ''' selection change also refills the two warehouse combos through
    ''' txtPPost_SelectedIndexChanged.
    ''' </summary>
    Private Sub txtFOCS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbWarehouse.Enter, cbbWrhsFrom.Enter, cbbWrhsTo.Enter
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    Private Sub txtFOCS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbbWarehouse.KeyDown, cbbWrhsFrom.KeyDown, cbbWrhsTo.KeyDown
    End Sub

    ''' <summary>
    ''' Whenever the warehouse selection changes, both other combos are rebound to tbPlant rows
    ''' whose description column equals cbbWarehouse's text, with its single quotes doubled. Their
    ''' earlier lists and selections are replaced.
    ''' </summary>
    Private Sub txtPPost_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbbWarehouse.SelectedIndexChanged
        FillLookupCombo(cbbWrhsTo, "SELECT '' + [WrhsCodeFrom] + ''  FROM [tbPlant] WHERE [WrhsDescFrom] = '" & Replace(cbbWarehouse.Text, "'", "''") & "' ORDER BY [Number]")
        FillLookupCombo(cbbWrhsFrom, "SELECT '' + [WrhsCodeTo] + ''  FROM [tbPlant] WHERE [WrhsDescTo] = '" & Replace(cbbWarehouse.Text, "'", "''") & "' ORDER BY [Number]")
    End Sub
End Class
