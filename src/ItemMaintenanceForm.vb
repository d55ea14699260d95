''' <summary>
''' Maintains a list of records shown in a DevExpress grid, with an edit panel for adding, editing
''' and deleting them and an optional amount that is logged by payment type. On load, SetBrowseMode
''' fills the grid and the status lookup. The Add and Edit buttons check permissions and then call
''' SetAddMode or SetEditMode. The shared field flag is -1 while browsing, 1 while adding and 0
''' while editing, and it steers saving, duplicate checks, log clearing and closing. Selecting a
''' grid row copies it into the panel through FillFormFromGrid. Save validates the input and calls
''' SaveNewRecord or SaveUpdatedRecord, both of which end in SaveLog, and ResetAfterSave then
''' returns the form to browsing.
''' </summary>
Public Class ItemMaintenanceForm

    ''' <summary>
    ''' Result of the list query. LoadGridData clears and refills it on every call, and the grid is
    ''' bound to the DefaultView of its first table.
    ''' </summary>
    Dim ds As DataSet = New DataSet
    ''' <summary>
    ''' Result of the lookup query that feeds the status combo. LoadLookups clears and refills it.
    ''' </summary>
    Dim dp As DataSet = New DataSet
    ''' <summary>
    ''' Single data-access object used for every fill, scalar and command on this form. The save
    ''' methods set its command first and then add parameters in order before executing.
    ''' </summary>
    Dim sp As New DataAccess3
    ''' <summary>
    ''' Scratch SQL text shared by all methods. Each method rebuilds it completely before executing
    ''' it, so no value carries over between calls.
    ''' </summary>
    Dim sqlstr As String
    ''' <summary>
    ''' Mode marker: -1 means nothing pending, 1 means adding and 0 means editing. It is read by the
    ''' save click, IsDuplicateCode, SaveLog and CloseForm.
    ''' </summary>
    Dim flag As Integer = -1
    ''' <summary>
    ''' Holds the scalar result of the last duplicate-code lookup in IsDuplicateCode.
    ''' </summary>
    Dim klien As String
    ''' <summary>
    ''' Set by SetEditMode to the trimmed code that was showing when editing began.
    ''' </summary>
    Dim autonumber As String
    Dim flagkota As Boolean = False
    ''' <summary>
    ''' Prefix placed before generated codes. SetBrowseMode sets it, so GenerateNewCode must run
    ''' after SetBrowseMode.
    ''' </summary>
    Dim Nonomor As String = ""

    Sub New()
        InitializeComponent()
    End Sub

#Region "Prosedur"

    ''' <summary>
    ''' Hides, captions and sizes grid columns by name. It needs the grid to be bound to the list
    ''' query result that contains these column names.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _gridView.Columns("COLUMN_01").Visible = False
        ' A hidden column still supplies values to GetFocusedRowCellValue, which FillFormFromGrid
        ' uses to read "Kode".
        _gridView.Columns("Kode").Visible = False

        _gridView.Columns("COLUMN_03").Caption = "CAPTION_1"
        _gridView.Columns("COLUMN_04").Caption = "CAPTION_2"

        _gridView.Columns("COLUMN_05").Width = 250

        _gridView.Columns("COLUMN_06").Visible = False
        _gridView.Columns("COLUMN_07").Visible = False

        _gridView.Columns("COLUMN_08").Width = 175

        _gridView.Columns("COLUMN_09").Visible = False
        _gridView.Columns("COLUMN_10").Visible = False
        _gridView.Columns("COLUMN_11").Visible = False
        _gridView.Columns("COLUMN_12").Visible = False
        _gridView.Columns("COLUMN_13").Visible = False
        _gridView.Columns("COLUMN_14").Visible = False
        _gridView.Columns("COLUMN_15").Visible = False
        _gridView.Columns("COLUMN_16").Visible = False
        _gridView.Columns("COLUMN_17").Visible = False
        _gridView.Columns("COLUMN_18").Visible = False
        _gridView.Columns("COLUMN_19").Visible = False
        _gridView.Columns("COLUMN_20").Visible = False
        _gridView.Columns("COLUMN_21").Visible = False
        _gridView.Columns("COLUMN_22").Visible = False
        _gridView.Columns("COLUMN_23").Visible = False
        _gridView.Columns("COLUMN_24").Visible = False
        _gridView.Columns("COLUMN_25").Visible = False
        _gridView.Columns("COLUMN_26").Visible = False
        _gridView.Columns("COLUMN_27").Visible = False
        _gridView.Columns("COLUMN_28").Visible = False
        _gridView.Columns("COLUMN_29").Visible = False
        _gridView.Columns("COLUMN_30").Visible = False
        _gridView.Columns("COLUMN_31").Visible = False
        _gridView.Columns("COLUMN_32").Visible = False
        _gridView.Columns("COLUMN_33").Visible = False
        _gridView.Columns("COLUMN_34").Visible = False
        _gridView.Columns("COLUMN_35").Visible = False
        _gridView.Columns("COLUMN_36").Visible = False
        _gridView.Columns("COLUMN_37").Visible = False
        _gridView.Columns("COLUMN_38").Visible = False
        _gridView.Columns("COLUMN_39").Visible = False
        _gridView.Columns("COLUMN_40").Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the grid from the database and reapplies the count summary, the default column setup
    ''' and the saved layout.
    ''' </summary>
    Public Sub LoadGridData()
        ds.Clear()

        Dim strwhere As String = ""
        ' With the matching data scope, the filter restricts rows to the current UserId; in every
        ' other case the filter stays empty.
        If AppSettings.DataScope = "<scope>" Then
            strwhere = strwhere & "<user filter>" & AppSettings.UserId
        End If

        sqlstr = "<list query>" & strwhere & "<list query end>"

        sp.Fill(sqlstr, ds)
        _gridControl.DataSource = ds.Tables(0).DefaultView
        ' Auto width is turned off before BestFitColumns, so columns take their content width
        ' instead of being squeezed to the grid width.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
        _gridView.Columns("COLUMN_41").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _gridView.Columns("COLUMN_41").SummaryItem.DisplayFormat = "{0}"
        ' Defaults are applied after best-fit so the fixed widths and hidden flags win. The saved
        ' layout is loaded last, so it overrides both.
        ConfigureGridColumns()
        AppSettings.LoadColumnLayout(_gridView, "<layout key>")
    End Sub

    Public Sub LoadLookups()
        dp.Clear()

        sqlstr = "<lookup query>"

        sp.Fill(sqlstr, dp)
        _cboStatus.DataSource = dp.Tables(0).DefaultView
        _cboStatus.DisplayMember = "COLUMN_08"
        _cboStatus.ValueMember = "COLUMN_44"
    End Sub

    ''' <summary>
    ''' Inserts through a stored procedure with 36 positional parameters whose order must match the
    ''' procedure. Only code, name, status and user come from the form; the rest are fixed empty
    ''' strings, nulls, 0 and True.
    ''' </summary>
    Public Sub SaveNewRecord()
        sp.SetCommand("<insert procedure>", CommandKind.StoredProcedure)
        ' Val returns 0 for empty or non-numeric label text, so a missing generated number is sent
        ' as 0.
        sp.AddParam("@param_01", SqlDataType.int, Val(_lblNewCode.Text), ParamDirection.Input, True)
        sp.AddParam("@param_02", SqlDataType.varchar, Trim(_txtCode.Text), ParamDirection.Input, True)
        sp.AddParam("@param_03", SqlDataType.varchar, Trim(_txtName.Text), ParamDirection.Input, True)
        sp.AddParam("@param_04", SqlDataType.int, _cboStatus.SelectedValue, ParamDirection.Input, True)
        sp.AddParam("@param_05", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_06", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_07", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_08", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_09", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_10", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_11", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_12", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_13", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_14", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_15", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sp.AddParam("@param_16", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sp.AddParam("@param_17", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_18", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_19", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_20", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_21", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_22", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_23", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_24", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_25", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_26", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_27", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_28", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_29", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_30", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_31", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_32", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_33", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_34", SqlDataType.int, 0, ParamDirection.Input, True)
        sp.AddParam("@param_35", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        sp.AddParam("@param_36", SqlDataType.Bit, True, ParamDirection.Input, True)

        sp.ExecuteNonQuery()

        ' The new row's id is not returned by the insert, so it is looked up by code, with quotes
        ' doubled for the SQL literal. A log is written only when the amount is non-zero.
        If Val(_txtAmount.Text) <> 0 Then
            sqlstr = "<id by code query>" & Replace(Trim(_txtCode.Text), "'", "''") & "<query end>"
            SaveLog(CInt(sp.ExecuteScalar(sqlstr)))
        End If
    End Sub

    ''' <summary>
    ''' Writes the amount log for a record under the user name taken from the UserData row at the
    ''' current role index.
    ''' </summary>
    Public Sub SaveLog(ByVal id As Integer)
        Dim userName As String = AppSettings.UserData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("COLUMN_47")
        ' In edit mode the existing log rows for this user and id are deleted first, so an edit
        ' replaces the log instead of adding to it. In add mode nothing is deleted.
        If flag = 0 Then
            sqlstr = "<clear log query>" & Replace(userName, "'", "''") & "<log id filter>" & id
            sp.ExecuteNonQuery(sqlstr)
        End If
        ' Only the texts "Cash" and "On Account" write a row; any other payment-type text writes
        ' nothing.
        Select Case _cboType.Text
            Case "Cash"
                ' The amount is stored as an absolute value. For example, "-150" gives Val -150
                ' and is stored as 150, while "1,500" gives 1 because Val stops at the comma.
                sqlstr = "<cash log insert>" & Replace(userName, "'", "''") & "<log id part>" & id & "<cash amount part>" & Math.Abs(Val(_txtAmount.Text)) & "<cash log end>"
                sp.ExecuteNonQuery(sqlstr)
            Case "On Account"
                sqlstr = "<account log insert>" & Replace(userName, "'", "''") & "<log id part>" & id & "<account amount part>" & Math.Abs(Val(_txtAmount.Text)) & "<account log end>"
                sp.ExecuteNonQuery(sqlstr)
        End Select
    End Sub

    Public Sub SaveUpdatedRecord()
        sp.SetCommand("<update procedure>", CommandKind.StoredProcedure)
        sp.AddParam("@param_01", SqlDataType.int, Val(_lblNewCode.Text), ParamDirection.Input, True)
        sp.AddParam("@param_02", SqlDataType.varchar, Trim(_txtCode.Text), ParamDirection.Input, True)
        sp.AddParam("@param_03", SqlDataType.varchar, Trim(_txtName.Text), ParamDirection.Input, True)
        sp.AddParam("@param_04", SqlDataType.int, _cboStatus.SelectedValue, ParamDirection.Input, True)
        sp.AddParam("@param_05", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_06", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_07", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_08", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_09", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_10", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_11", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_12", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_13", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_14", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_15", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sp.AddParam("@param_16", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sp.AddParam("@param_17", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_18", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_19", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_20", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_21", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_22", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_23", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_24", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_25", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_26", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_27", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_28", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_29", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_30", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_31", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_32", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_33", SqlDataType.varchar, "", ParamDirection.Input, True)
        sp.AddParam("@param_34", SqlDataType.int, 0, ParamDirection.Input, True)
        sp.AddParam("@param_35", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        sp.AddParam("@param_36", SqlDataType.Bit, True, ParamDirection.Input, True)
        sp.AddParam("@param_37", SqlDataType.int, Val(_lblRecordId.Text), ParamDirection.Input, True)

        sp.ExecuteNonQuery()
        ' Runs after every update whatever the amount. With an empty amount and "Cash" selected,
        ' the old log is cleared and a row with amount 0 is written.
        SaveLog(CInt(Val(_lblRecordId.Text)))
    End Sub

    ''' <summary>
    ''' The record id goes into the SQL through Val, so it is always numeric; an empty label yields
    ''' id 0.
    ''' </summary>
    Public Sub DeleteRecord()
        sqlstr = "<delete query>" & Val(_lblRecordId.Text)
        sp.ExecuteNonQuery(sqlstr)
    End Sub

    ''' <summary>
    ''' Sets the code prefix, defaults the payment type to its first entry, reloads grid and
    ''' lookups, and locks the edit panel.
    ''' </summary>
    Public Sub SetBrowseMode()
        Nonomor = "<prefix>"
        _cboType.SelectedIndex = 0
        LoadGridData()
        LoadLookups()

        _btnAdd.Enabled = True
        _btnEdit.Enabled = False
        _btnSave.Enabled = False
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True

        _gridControl.Enabled = True
        _grpData.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks the panel, locks the grid and sets flag to 1 so that save inserts. The lookups must
    ''' already be loaded for the status index to be set.
    ''' </summary>
    Public Sub SetAddMode()
        _grpData.Enabled = True
        _gridControl.Enabled = False
        _btnAdd.Enabled = False
        _btnEdit.Enabled = False
        _btnSave.Enabled = True
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True
        GenerateNewCode()
        _txtName.Focus()
        _cboStatus.SelectedIndex = 0

        flag = 1
    End Sub

    ''' <summary>
    ''' Relies on the panel having already been filled by FillFormFromGrid. Setting flag to 0 makes
    ''' save update and makes SaveLog clear old log rows.
    ''' </summary>
    Public Sub SetEditMode()
        _grpData.Enabled = True
        _gridControl.Enabled = False
        _btnAdd.Enabled = False
        _btnEdit.Enabled = False
        _btnSave.Enabled = True
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True

        flag = 0

        autonumber = Trim(_txtCode.Text)
        _txtName.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the grid, clears the inputs and sets flag to -1 so that CloseForm closes without
    ''' asking.
    ''' </summary>
    Public Sub ResetAfterSave()
        LoadGridData()
        _grpData.Enabled = False
        _gridControl.Enabled = True
        _btnAdd.Enabled = True
        _btnEdit.Enabled = False
        _btnSave.Enabled = False
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True
        _btnAdd.Focus()

        _txtCode.Clear()
        _txtName.Clear()
        _cboStatus.SelectedIndex = -1
        _txtAmount.Clear()

        flag = -1
    End Sub

    ''' <summary>
    ''' Same reset as after a save, used once a delete has finished.
    ''' </summary>
    Public Sub ResetAfterDelete()
        LoadGridData()
        _grpData.Enabled = False
        _gridControl.Enabled = True
        _btnAdd.Enabled = True
        _btnEdit.Enabled = False
        _btnSave.Enabled = False
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True
        _btnAdd.Focus()

        _txtCode.Clear()
        _txtName.Clear()
        _cboStatus.SelectedIndex = -1
        _txtAmount.Clear()

        flag = -1
    End Sub

    ''' <summary>
    ''' Unlike the two resets above, this does not reload the grid, and it disables Cancel.
    ''' </summary>
    Public Sub CancelEdit()
        _grpData.Enabled = False
        _gridControl.Enabled = True
        _btnAdd.Enabled = True
        _btnAdd.Focus()
        _btnEdit.Enabled = False
        _btnSave.Enabled = False
        _btnDelete.Enabled = False
        _btnCancel.Enabled = False
        _btnClose.Enabled = True

        flag = -1

        _txtCode.Clear()
        _txtName.Clear()
        _cboStatus.SelectedIndex = -1
        _txtAmount.Clear()
    End Sub

    ''' <summary>
    ''' Closes at once when nothing is pending; otherwise it asks yes/no first.
    ''' </summary>
    Public Sub CloseForm()
        If flag = -1 Then
            Me.Close()
        ElseIf MsgBox("Anda yakin mau keluar dari aplikasi ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        ' Runs whether or not the user agreed to close, so later loads of the form start in browse
        ' mode.
        AppSettings.OpenInAddMode = False
    End Sub

    ''' <summary>
    ''' Copies the focused row into the panel and then loads that record's amount and payment type
    ''' with two separate scalar queries.
    ''' </summary>
    Public Sub FillFormFromGrid()
        ' A negative handle means no data row is focused, for example a group row, so the panel is
        ' left unchanged.
        If _gridView.FocusedRowHandle >= 0 Then
            _lblRecordId.Text = _gridView.GetFocusedRowCellValue("[Nomor]")
            _lblNewCode.Text = _gridView.GetFocusedRowCellValue("Kode")
            _txtCode.Text = _gridView.GetFocusedRowCellValue("COLUMN_42")
            _txtName.Text = _gridView.GetFocusedRowCellValue("COLUMN_41")
            _cboStatus.SelectedValue = _gridView.GetFocusedRowCellValue("COLUMN_43")

            ' The lookup key comes from the UserData row at the current role index, the same row
            ' SaveLog reads from.
            Dim id As String = AppSettings.UserData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("COLUMN_46")

            sqlstr = "<amount query>" & Replace(id, "'", "''") & "<amount record filter>" & Val(_lblRecordId.Text)
            _txtAmount.Text = sp.ExecuteScalar(sqlstr)
            sqlstr = "<payment type query>" & Replace(id, "'", "''") & "<payment record filter>" & Val(_lblRecordId.Text)
            _cboType.Text = sp.ExecuteScalar(sqlstr)
        End If
    End Sub

    ''' <summary>
    ''' Fetches the next number for the current user and builds the code as prefix + padding +
    ''' number, padded to five characters.
    ''' </summary>
    Public Sub GenerateNewCode()
        _lblNewCode.Text = sp.ExecuteScalar("<next number query>" & AppSettings.UserId)
        ' For number "42" the length is 2, so StrDup adds three copies of the first character of
        ' the pad string before "42". A number longer than five characters gives a negative count,
        ' which StrDup rejects with an exception.
        _txtCode.Text = Nonomor & StrDup(5 - Trim(_lblNewCode.Text).Length, "<pad>") & Trim(_lblNewCode.Text)
    End Sub

    ''' <summary>
    ''' Returns True when the typed code already exists for the current user, and always returns
    ''' False for the one source table tested first.
    ''' </summary>
    Public Function IsDuplicateCode() As Boolean
        If AppSettings.SrcTable = "<source table>" Then
            Return False
        End If
        ' In add mode the code is searched among all of the user's rows. A match counts only when
        ' the returned text equals the trimmed code exactly, and a missing result never matches a
        ' non-empty code.
        If flag = 1 Then
            klien = sp.ExecuteScalar("<code check query>" & AppSettings.UserId & "<code filter>" & Replace(Trim(_txtCode.Text), "'", "''") & "<query end>")
            If Trim(_txtCode.Text) = klien Then
                Return True
            End If
            Return False
        End If
        ' In edit mode the current record id is added to the query filter before the same equality
        ' test.
        klien = sp.ExecuteScalar("<code check query>" & AppSettings.UserId & "<record filter>" & Val(_lblRecordId.Text) & "<code filter>" & Replace(Trim(_txtCode.Text), "'", "''") & "<query end 2>")
        If Trim(_txtCode.Text) = klien Then
            Return True
        End If
        Return False
    End Function

#End Region

    ''' <summary>
    ''' Browse mode runs before add mode because it sets the code prefix and loads the status lookup
    ''' that SetAddMode depends on.
    ''' </summary>
    Private Sub ItemMaintenanceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _cboStatus.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        _cboStatus.AutoCompleteSource = AutoCompleteSource.ListItems
        If AppSettings.OpenInAddMode Then
            SetBrowseMode()
            SetAddMode()
        Else
            SetBrowseMode()
        End If
    End Sub

    Private Sub _btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Role index 0 skips the menu permission check. The row-lock insert check applies to every
        ' role, and VB's And evaluates both operands here.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("com_insert") Then
            MsgBox("Anda Tidak Di izinkan akses tambah rute po pada menu Klien/PO", MsgBoxStyle.Information)
            Exit Sub
        Else
            If Not AppSettings.CanInsert("lock_row_po_klien") Then
                MsgBox("Anda Tidak Di izinkan akses tambah rute po pada Lock Row PO Klien", MsgBoxStyle.Information)
                Exit Sub
            Else
                SetAddMode()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same two-step permission check as Add, using the update rights, before entering edit mode.
    ''' </summary>
    Private Sub _btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("com_update") Then
            MsgBox("Anda Tidak Di izinkan akses ubah rute po pada menu Klien/PO", MsgBoxStyle.Information)
            Exit Sub
        Else
            If Not AppSettings.CanUpdate("lock_row_po_klien") Then
                MsgBox("Anda Tidak Di izinkan akses ubah rute po pada Lock Row PO Klien", MsgBoxStyle.Information)
                Exit Sub
            Else
                SetEditMode()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: code, name, status, duplicate code, then payment type. The first
    ''' failure shows a message and focuses that field. Only when all pass does it save and reset,
    ''' and any flag other than 1 takes the update path.
    ''' </summary>
    Private Sub _btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Trim(_txtCode.Text) = "" Then
            MsgBox("Kode tidak boleh kosong.", MsgBoxStyle.Information)
            _txtCode.Focus()
        ElseIf Trim(_txtName.Text) = "" Then
            MsgBox("Nama tidak boleh kosong.", MsgBoxStyle.Information)
            _txtName.Focus()
        ElseIf _cboStatus.SelectedIndex = -1 Or Trim(_cboStatus.Text) = "" Then
            MsgBox("Belum memilih Klien.", MsgBoxStyle.Information)
            _cboStatus.Focus()
        ElseIf IsDuplicateCode() Then
            MsgBox("Data sudah ada.", MsgBoxStyle.Critical)
            _txtCode.Focus()
        ElseIf Val(_txtAmount.Text) <> 0 AndAlso (_cboType.SelectedIndex = -1 Or Trim(_cboType.Text) = "") Then
            MsgBox("Belum memilih Metode Pembayaran.", MsgBoxStyle.Information)
            _cboType.Focus()
        Else
            If flag = 1 Then
                SaveNewRecord()
            Else
                SaveUpdatedRecord()
            End If
            ResetAfterSave()
        End If
    End Sub

    ''' <summary>
    ''' After permissions and a yes/no confirmation, a count query over this record's id decides the
    ''' outcome. Any count above 0 blocks the delete and shows a message.
    ''' </summary>
    Private Sub _btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("lock_row_po_klien") Then
            MsgBox("Anda Tidak Di izinkan akses tambah rute po pada menu Klien/PO", MsgBoxStyle.Information)
            Exit Sub
        Else
            If Not AppSettings.CanDelete("com_select") Then
                MsgBox("Anda Tidak Di izinkan akses tambah rute po pada Lock Row PO Klien", MsgBoxStyle.Information)
                Exit Sub
            Else
                If MsgBox("Hapus data ini ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    sqlstr = "<usage check query>" & Val(_lblRecordId.Text) & "<usage check part>" & Val(_lblRecordId.Text)
                    If sp.ExecuteScalar(sqlstr) > 0 Then
                        MsgBox("Harap rubah biaya outsource terlebih dahulu sebelum menghapus data ini", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    DeleteRecord()
                    ResetAfterDelete()
                End If
            End If
        End If
    End Sub

    Private Sub _btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CancelEdit()
    End Sub

    Private Sub _btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CloseForm()
    End Sub

    ''' <summary>
    ''' Selecting a row fills the panel and enables Edit and Delete. The panel itself stays disabled
    ''' until edit mode starts.
    ''' </summary>
    Private Sub _gridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _gridView.GetSelectedRows().Length <> 0 Then
            FillFormFromGrid()
            _btnCancel.Enabled = True
            _btnEdit.Enabled = True
            _btnDelete.Enabled = True
            _btnSave.Enabled = False
            _btnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the panel first, then checks permissions before going straight into edit mode.
    ''' </summary>
    Private Sub _gridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _gridView.GetSelectedRows().Length <> 0 Then
            FillFormFromGrid()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("lock_row_po_klien") Then
                MsgBox("Anda Tidak Di izinkan akses ubah rute po pada menu Klien/PO", MsgBoxStyle.Information)
                Exit Sub
            ElseIf Not AppSettings.CanUpdate("com_select") Then
                MsgBox("Anda Tidak Di izinkan akses ubah rute po pada Lock Row PO Klien", MsgBoxStyle.Information)
                Exit Sub
            Else
                SetEditMode()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the click handler so that keyboard navigation also refreshes the panel. Every key
    ''' release runs the two scalar queries in FillFormFromGrid.
    ''' </summary>
    Private Sub _gridView_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If _gridView.GetSelectedRows().Length <> 0 Then
            FillFormFromGrid()
            _btnCancel.Enabled = True
            _btnEdit.Enabled = True
            _btnDelete.Enabled = True
            _btnSave.Enabled = False
            _btnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the name field only when a code has been typed.
    ''' </summary>
    Private Sub _txtCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            If Trim(_txtCode.Text) <> "" Then _txtName.Focus()
        End If
    End Sub

    Private Sub _txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            If Trim(_txtName.Text) <> "" Then _cboStatus.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sender is late-bound. Enter moves to the next control only when the combo has a chosen item
    ''' with non-blank text.
    ''' </summary>
    Private Sub ComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) AndAlso Not CBool(sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Enter always moves to the next control, whatever the amount text is.
    ''' </summary>
    Private Sub _txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Opens the list on entry and preselects the first item when none is chosen, so entering a
    ''' non-empty combo is enough to pass its save check.
    ''' </summary>
    Private Sub ComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then sender.SelectedIndex = 0
    End Sub

    Private Sub RefreshData(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadGridData()
    End Sub

    ''' <summary>
    ''' Highlights the text box that has focus; TextBox_Leave restores white.
    ''' </summary>
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

    Private Sub _btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadGridData()
    End Sub

    ''' <summary>
    ''' F1 shows the focused row's COLUMN_45 value in a message box.
    ''' </summary>
    Private Sub _gridView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            MsgBox(_gridView.GetFocusedRowCellValue("COLUMN_45"), MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Opens the column chooser for this grid, passing the form name as the key.
    ''' </summary>
    Private Sub _mnuColumnChooser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppSettings.pilihkolom(_gridView, "ItemMaintenanceForm", Me)
    End Sub
End Class
