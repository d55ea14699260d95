' Maintains currency-rate records through a master grid (_pagesView) and a detail grid
' (_filesView) on one form. LoadPages fills the master grid. Choosing a master row runs LoadFiles
' for the rows sharing its NgayCapID, and choosing a detail row copies it into the input controls
' through FillDetailFields. The shared mode field drives the edit cycle: it is -1 while browsing,
' 1 after ShowEditMode and 0 after StartNewPage. The save handler then picks SavePage or
' UpdatePage from mode, and a Finish method reloads the detail grid and returns mode to -1. Every
' database call goes through the one DataAccess3 instance held in SQL.
Imports DevExpress.XtraGrid.Columns

Public Class PageEditorForm2

    '************************************************************************
    Dim DataSOurce As DataSet
    ''' <summary>
    ''' Detail rows for the focused master row; LoadFiles clears it before each refill so rows from
    ''' the previous selection don't linger.
    ''' </summary>
    Dim data_detail As DataSet
    ''' <summary>
    ''' One command object shared by every query below; SavePage and UpdatePage set up a
    ''' stored-procedure call on it and add parameters before ExecNonQuery.
    ''' </summary>
    Dim SQL As DataAccess3
    Dim strSQL As String
    ''' <summary>
    ''' Edit state: -1 while browsing (set by the constructors and each Finish method), 1 after
    ''' ShowEditMode, 0 after StartNewPage. CloseForm and PageCodeExists read it, and
    ''' btnInactive_Click picks SavePage when it is 1 and UpdatePage otherwise.
    ''' </summary>
    Dim mode As Integer
    ''' <summary>
    ''' Last scalar returned in PageCodeExists, compared there with the trimmed code text.
    ''' </summary>
    Dim sqlContent As String
    Dim CapiNgay As String
    ''' <summary>
    ''' Set from the second constructor's first argument. When not blank, F010_Load filters the
    ''' master grid by it and btnInactive_Click closes the form after a save.
    ''' </summary>
    Dim defaultTab As String
    ''' <summary>
    ''' Second constructor argument; F010_Load puts it, trimmed, into txtMC, and FormClosing resets
    ''' it to an empty string.
    ''' </summary>
    Dim DefautTab As String
#Region "Functions problem"
    ''' <summary>
    ''' Returns True when the scalar from spd_Core_CurrencyRate equals the trimmed code in txtMC.
    ''' The command text varies on two conditions. With NumberTycSelected = "Tyc" the company ID is
    ''' placed first, and when mode is not 1 the value of _selectedIdLabel (through Val, so blank
    ''' gives 0) comes before the code. Single quotes in the code and the focused master ID are
    ''' doubled, so O'K is sent as O''K. Example: txtMC " USD " is trimmed to USD, and a scalar of
    ''' USD gives True.
    ''' </summary>
    Public Function PageCodeExists() As Boolean
        If AppSettings.NumberTycSelected = "Tyc" Then
            If mode = 1 Then
                sqlContent = CStr(SQL.sqlExecScalar(CStr("spd_Core_CurrencyRate" & "'" & CStr(AppSettings.ComID) & "',N'" & Replace(Trim(txtMC.Text), "'", "''") & "','" & Replace(CStr(Me._pagesView.GetFocusedRowCellValue("ID")), "'", "''") & "'")))
                If Trim(txtMC.Text) = sqlContent Then
                    Return True
                End If
                Return False
            Else
                ' Same call as the mode-1 branch, with Val(_selectedIdLabel.Text) inserted as an
                ' extra argument before the code.
                sqlContent = CStr(SQL.sqlExecScalar(CStr("spd_Core_CurrencyRate" & "'" & CStr(AppSettings.ComID) & "',N'" & CStr(Val(_selectedIdLabel.Text)) & "',N'" & Replace(Trim(txtMC.Text), "'", "''") & "','" & Replace(CStr(Me._pagesView.GetFocusedRowCellValue("ID")), "'", "''") & "'")))
                If Trim(txtMC.Text) = sqlContent Then
                    Return True
                End If
                Return False
            End If
        Else
            If mode = 1 Then
                ' Without the "Tyc" setting the company ID is left out and the code becomes the
                ' first argument.
                sqlContent = CStr(SQL.sqlExecScalar(CStr("spd_Core_CurrencyRate" & " N'" & Replace(Trim(txtMC.Text), "'", "''") & "','" & Replace(CStr(Me._pagesView.GetFocusedRowCellValue("ID")), "'", "''") & "'")))
                If Trim(txtMC.Text) = sqlContent Then
                    Return True
                End If
                Return False
            Else
                sqlContent = CStr(SQL.sqlExecScalar(CStr("spd_Core_CurrencyRate" & " N'" & CStr(Val(_selectedIdLabel.Text)) & "',N'" & Replace(Trim(txtMC.Text), "'", "''") & "','" & Replace(CStr(Me._pagesView.GetFocusedRowCellValue("ID")), "'", "''") & "'")))
                If Trim(txtMC.Text) = sqlContent Then
                    Return True
                End If
                Return False

            End If

        End If
    End Function
#End Region
#Region "Creater Form"
    ''' <summary>
    ''' The datasets, the command object and mode = -1 are set before InitializeComponent, so they
    ''' are ready before the designer code runs.
    ''' </summary>
    Public Sub New()
        DataSOurce = New DataSet
        data_detail = New DataSet
        SQL = New DataAccess3
        mode = -1
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Same setup, then keeps the two arguments for F010_Load and the save handler; the
    ''' parameterless constructor leaves both Nothing, which Trim treats as an empty string.
    ''' </summary>
    Public Sub New(ByVal param1 As String, ByVal params2 As String)
        DataSOurce = New DataSet
        data_detail = New DataSet
        SQL = New DataAccess3
        mode = -1
        InitializeComponent()
        defaultTab = param1
        DefautTab = params2
    End Sub
    ''' <summary>
    ''' Reloads the master grid. When ConstTyGiaType is "***", a CorporationID condition for the
    ''' current company is appended to the command text; otherwise the procedure name is sent alone.
    ''' Tables(0) must exist and hold ID and NgayCapID columns, since the caption and count summary
    ''' are set on them by name.
    ''' </summary>
    Public Sub LoadPages()
        DataSOurce.Clear()
        Dim strWhere As String = ""
        If AppSettings.ConstTyGiaType = "***" Then
            strWhere = strWhere + "  and CorporationID=" + CStr(AppSettings.ComID)
        End If
        strSQL = "spd_Core_CurrencyRate " + strWhere
        SQL.sqlDataAdapter(strSQL, DataSOurce)
        _pagesGrid.DataSource = DataSOurce.Tables(0).DefaultView
        _pagesView.Columns("ID").Caption = "ID"
        _pagesView.OptionsView.ColumnAutoWidth = True
        _pagesView.BestFitColumns()
        _pagesView.Columns("NgayCapID").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _pagesView.Columns("ID").SummaryItem.DisplayFormat = "{0}"
        AppSettings.ApplyGridStyle(_pagesView, "RoadToll")
    End Sub
    ''' <summary>
    ''' Reloads the detail grid with the rows whose NgayCapID matches the focused master row, adding
    ''' the same company condition as LoadPages, with quotes in the key doubled. ID, TyGiaMua and
    ''' CorporationID are hidden from view but still read by FillDetailFields; NgayUpdate is hidden
    ''' too.
    ''' </summary>
    Public Sub LoadFiles()
        data_detail.Clear()
        Dim where_str As String = ""
        If AppSettings.ConstTyGiaType = "***" Then
            where_str = where_str + " and CorporationID =" + CStr(AppSettings.ComID)
        End If
        strSQL = CStr("select * from spd_Core_CurrencyRate where NgayCapID = '" & Replace(CStr(_pagesView.GetFocusedRowCellValue("NgayCapID")), "'", "''") & "'" & where_str & "")
        SQL.sqlDataAdapter(strSQL, data_detail)
        _filesGrid.DataSource = data_detail.Tables(0).DefaultView
        _filesView.Columns("ID").Visible = False
        _filesView.Columns("ID").Caption = "Active"
        _filesView.Columns("NgayUpdate").Visible = False
        _filesView.Columns("NgayUpdate").Caption = "NgayUpdate"
        _filesView.Columns("MaNgoaiTe").Caption = "MaNgoaiTe"
        _filesView.Columns("TyGiaBan").Caption = "Tỉ giá bán"
        _filesView.Columns("TyGiaMua").Visible = False
        _filesView.Columns("CorporationID").Visible = False
        _filesView.OptionsView.ColumnAutoWidth = False
        _filesView.BestFitColumns()
        _filesView.Columns("NgayCapID").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _filesView.Columns("ID").SummaryItem.DisplayFormat = "{0}"

    End Sub
    ''' <summary>
    ''' Copies the focused detail row into the inputs; _selectedIdLabel keeps the row ID that
    ''' UpdatePage, DeletePage and PageCodeExists later read through Val.
    ''' </summary>
    Public Sub FillDetailFields()

        _selectedIdLabel.Text = CStr(_filesView.GetFocusedRowCellValue("ID"))
        txtMC.Text = CStr(_filesView.GetFocusedRowCellValue("MaNgoaiTe"))
        _titleTextBox.Text = CStr(_filesView.GetFocusedRowCellValue("TyGiaBan"))
        txtTP.Text = CStr(_filesView.GetFocusedRowCellValue("TyGiaMua"))
        _codeTextBox.Text = CStr(_filesView.GetFocusedRowCellValue("CorporationID"))
        _publishedCheckBox.Checked = CBool(_filesView.GetFocusedRowCellValue("Active"))

    End Sub
    ''' <summary>
    ''' Inserts a row from the inputs. Rates go as trimmed text, CorporationID through Val so
    ''' non-numeric text becomes 0, UserID takes AppSettings.ComID, and NgayUpdate takes lblNgay,
    ''' which PagesView_Click fills from the master row's NgayCapID.
    ''' </summary>
    Public Sub SavePage()
        SQL.sqlStoreProcedure("spd_Core_Insert_CurrencyRate", CommandKind.StoredProcedure)
        SQL.Add("NgayUpdate", SqlDataType.nvarchar, Trim(lblNgay.Text), ParamDirection.Input, True)
        SQL.Add("MaNgoaiTe", SqlDataType.nvarchar, Trim(txtMC.Text), ParamDirection.Input, True)
        SQL.Add("TyGiaBan", SqlDataType.nvarchar, Trim(_titleTextBox.Text), ParamDirection.Input, True)
        SQL.Add("TyGiaMua", SqlDataType.nvarchar, Trim(txtTP.Text), ParamDirection.Input, True)
        SQL.Add("CorporationID", SqlDataType.int, Val(_codeTextBox.Text), ParamDirection.Input, True)
        SQL.Add("UserID", SqlDataType.int, AppSettings.ComID, ParamDirection.Input, True)
        SQL.Add("Active", SqlDataType.Bit, _publishedCheckBox.Checked, ParamDirection.Input, True)
        SQL.ExecNonQuery()
    End Sub
    ''' <summary>
    ''' Same parameters as SavePage plus ID from _selectedIdLabel, so it targets the detail row last
    ''' copied in by FillDetailFields.
    ''' </summary>
    Public Sub UpdatePage()
        SQL.sqlStoreProcedure("spd_Core_Update_CurrencyRate", CommandKind.StoredProcedure)
        SQL.Add("NgayUpdate", SqlDataType.nvarchar, Trim(lblNgay.Text), ParamDirection.Input, True)
        SQL.Add("MaNgoaiTe", SqlDataType.nvarchar, Trim(txtMC.Text), ParamDirection.Input, True)
        SQL.Add("TyGiaBan", SqlDataType.nvarchar, Trim(_titleTextBox.Text), ParamDirection.Input, True)
        SQL.Add("TyGiaMua", SqlDataType.nvarchar, Trim(txtTP.Text), ParamDirection.Input, True)

        SQL.Add("CorporationID", SqlDataType.int, Val(_codeTextBox.Text), ParamDirection.Input, True)
        SQL.Add("UserID", SqlDataType.int, AppSettings.ComID, ParamDirection.Input, True)
        SQL.Add("Active", SqlDataType.Bit, _publishedCheckBox.Checked, ParamDirection.Input, True)
        SQL.Add("ID", SqlDataType.int, Val(_selectedIdLabel.Text), ParamDirection.Input, True)

        SQL.ExecNonQuery()

    End Sub
    ''' <summary>
    ''' Marks the row inactive by setting Active = 0 rather than deleting it; a blank label gives ID
    ''' = 0.
    ''' </summary>
    Public Sub DeletePage()
        strSQL = "Update spd_Core_CurrencyRate set Active = 0 where ID =" & CStr(Val(_selectedIdLabel.Text))
        SQL.sqlExecNonQuery(strSQL)
    End Sub
    ''' <summary>
    ''' Reloads the master grid and returns the controls to browsing; unlike the Finish methods, it
    ''' leaves mode and the inputs untouched.
    ''' </summary>
    Public Sub ShowBrowseMode()
        LoadPages()
        btnExit.Enabled = True
        btnActive.Enabled = False
        btnInactive.Enabled = False
        _editButton.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = True
        _filesGrid.Enabled = True
        _pagesGrid.Enabled = True
        btnExit.Focus()
        _detailsGroupBox.Enabled = False

    End Sub
    ''' <summary>
    ''' Unlocks the inputs, disables both grids so the focused rows can't change during the edit,
    ''' and sets mode 1. Of btnExit, btnActive, btnInactive and _editButton, only btnInactive, whose
    ''' handler saves, stays enabled.
    ''' </summary>
    Public Sub ShowEditMode()
        _detailsGroupBox.Enabled = True
        _filesGrid.Enabled = False
        _pagesGrid.Enabled = False
        btnExit.Enabled = False
        btnActive.Enabled = False
        btnInactive.Enabled = True
        _editButton.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = True
        mode = 1
    End Sub
    ''' <summary>
    ''' Empties the four text boxes; _selectedIdLabel, lblNgay and the checkbox keep their values.
    ''' </summary>
    Public Sub ClearInputs()
        txtMC.Clear()
        _titleTextBox.Clear()
        txtTP.Clear()
        _codeTextBox.Clear()
    End Sub
    ''' <summary>
    ''' Same layout as ShowEditMode, but sets mode 0, which sends the next save to UpdatePage, and
    ''' records the current code in CapiNgay before focusing txtMC.
    ''' </summary>
    Public Sub StartNewPage()
        _detailsGroupBox.Enabled = True
        _filesGrid.Enabled = False
        _pagesGrid.Enabled = False
        btnExit.Enabled = False
        btnActive.Enabled = False
        btnInactive.Enabled = True
        _editButton.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = True
        mode = 0
        CapiNgay = Trim(txtMC.Text)
        txtMC.Focus()
    End Sub
    ''' <summary>
    ''' Reloads only the detail grid, restores the browsing layout, clears the inputs and puts mode
    ''' back to -1; FinishDelete and FinishCancel run the same steps.
    ''' </summary>
    Public Sub FinishSave()
        LoadFiles()
        _detailsGroupBox.Enabled = False
        _filesGrid.Enabled = True
        _pagesGrid.Enabled = True
        btnExit.Enabled = True
        btnActive.Enabled = False
        btnInactive.Enabled = False
        _editButton.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = True
        btnExit.Focus()
        ClearInputs()
        mode = -1
    End Sub
    Public Sub FinishDelete()
        LoadFiles()
        _detailsGroupBox.Enabled = False
        _filesGrid.Enabled = True
        _pagesGrid.Enabled = True
        btnExit.Enabled = True
        btnActive.Enabled = False
        btnInactive.Enabled = False
        _editButton.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = True
        btnExit.Focus()
        ClearInputs()
        mode = -1
    End Sub
    Public Sub FinishCancel()
        LoadFiles()
        _detailsGroupBox.Enabled = False
        _filesGrid.Enabled = True
        _pagesGrid.Enabled = True
        btnExit.Enabled = True
        btnActive.Enabled = False
        btnInactive.Enabled = False
        _editButton.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = True
        btnExit.Focus()
        ClearInputs()
        mode = -1
    End Sub
    ''' <summary>
    ''' With mode -1 nothing is being edited, so the form closes without asking; otherwise the user
    ''' must answer Yes.
    ''' </summary>
    Public Sub CloseForm()
        If mode = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("Bạn có muốn thoát không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
#End Region
#Region "Form Events"
    ''' <summary>
    ''' When opened with defaultTab, sets a filter on the ID column with the expression NgayUpdate
    ''' equal to it. If rows remain, it focuses the first one and runs PagesView_Click to load its
    ''' details before ShowEditMode disables the grids, then fills txtMC from DefautTab.
    ''' </summary>
    Private Sub F010_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadPages()
        If Trim(defaultTab) <> "" Then
            _pagesView.Columns("ID").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo("NgayUpdate = '" + defaultTab + "'")
            If _pagesView.DataRowCount > 0 Then
                _pagesView.FocusedRowHandle = 0
                PagesView_Click(Nothing, Nothing)
                ShowEditMode()
                txtMC.Text = Trim(DefautTab)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Needs a selected master row. Loads its details, titles the group box with the ID plus four
    ''' spaces, and stores NgayCapID in lblNgay for the save methods. lblCapid and rtCalc show only
    ''' when the ID text contains "Thứ Hai".
    ''' </summary>
    Private Sub PagesView_Click(sender As Object, e As EventArgs)
        If _pagesView.GetSelectedRows.Length <> 0 Then
            LoadFiles()
            _detailsGroupBox.Text = CStr(_pagesView.GetFocusedRowCellValue("ID") & "    ")
            lblNgay.Text = CStr(_pagesView.GetFocusedRowCellValue("NgayCapID"))
            If CBool(_pagesView.GetFocusedRowCellValue("ID").Contains("Thứ Hai")) Then
                lblCapid.Visible = True
                rtCalc.Visible = True

            Else
                lblCapid.Visible = False
                rtCalc.Visible = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Keyboard counterpart of PagesView_Click, but titles the group box with NgayCapID and leaves
    ''' lblCapid and rtCalc as they are.
    ''' </summary>
    Private Sub PagesView_KeyUp(sender As Object, e As KeyEventArgs)
        If _pagesView.GetSelectedRows.Length <> 0 Then
            LoadFiles()
            _detailsGroupBox.Text = CStr(_pagesView.GetFocusedRowCellValue("NgayCapID") & "    ")
            lblNgay.Text = CStr(_pagesView.GetFocusedRowCellValue("NgayCapID"))
        End If
    End Sub
    ''' <summary>
    ''' Enters edit mode after an add-permission check and a check that a master row has focus; a
    ''' negative FocusedRowHandle means no data row is focused.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not AppSettings.CheckAddPermission("RoadToll") Then
            MsgBox("Bạn chưa đăng nhập vào chương trình, vui lòng đăng nhập vào trước khi sử dụng.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If _pagesView.FocusedRowHandle < 0 Then
            MessageBox.Show("Bạn chưa chọn dòng dữ liệu.", "Thông báo", MessageBoxButtons.OK)
            Exit Sub
        End If
        Call ShowEditMode()
    End Sub
    ''' <summary>
    ''' Edit permission is required before StartNewPage sets mode 0.
    ''' </summary>
    Private Sub btnActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not AppSettings.CheckEditPermission("RoadToll") Then
            MsgBox("Bạn không có quyền sửa dữ liệu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call StartNewPage()
    End Sub
    ''' <summary>
    ''' Saves after two checks: the code must not be blank, and PageCodeExists must return False.
    ''' When the form was opened with defaultTab, it closes right after FinishSave.
    ''' </summary>
    Private Sub btnInactive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Trim(txtMC.Text) = "" Then
            MsgBox("Vui lòng nhập mã.", MsgBoxStyle.Information)
            txtMC.Focus()
            Exit Sub

        End If
        If PageCodeExists() Then
            MsgBox("Mã Này đã tồn tại, vui lòng nhập mã khác", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' mode 1 from ShowEditMode goes to SavePage; mode 0 from StartNewPage goes to UpdatePage.
        If mode = 1 Then
            Call SavePage()
        Else
            Call UpdatePage()
        End If
        Call FinishSave()
        If Trim(defaultTab) <> "" Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Needs delete permission and a Yes answer before DeletePage runs; FinishDelete then reloads
    ''' the detail grid.
    ''' </summary>
    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not AppSettings.CheckDeletePermission("RoadToll") Then
            MsgBox("Bạn không có quyền xóa dữ liệu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Bạn có chắc chắn muốn xóa?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call DeletePage()
            Call FinishDelete()
        End If
    End Sub
    ''' <summary>
    ''' Discards the inputs through FinishCancel without writing anything.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call FinishCancel()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CloseForm()
    End Sub
    ''' <summary>
    ''' Tests the master view's selection, then loads the focused detail row and swaps buttons. The
    ''' new/update and delete buttons turn on, and the save and edit buttons turn off.
    ''' </summary>
    Private Sub FilesView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _pagesView.GetSelectedRows.Length <> 0 Then
            Call FillDetailFields()
            btnSave.Enabled = True
            btnActive.Enabled = True
            _editButton.Enabled = True
            btnInactive.Enabled = False
            btnExit.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Fills the inputs before the permission check, so they show the row even when editing is
    ''' refused; with permission it goes straight to StartNewPage.
    ''' </summary>
    Private Sub FilesView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _pagesView.GetSelectedRows.Length <> 0 Then
            Call FillDetailFields()
            If Not AppSettings.CheckEditPermission("RoadToll") Then
                MsgBox("Bạn không có quyền sửa dữ liệu.", MsgBoxStyle.Information)
                Exit Sub
            End If
            Call StartNewPage()
        End If
    End Sub
    ''' <summary>
    ''' Keyboard counterpart of FilesView_Click, with the same button changes.
    ''' </summary>
    Private Sub FilesView_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If _pagesView.GetSelectedRows.Length <> 0 Then
            Call FillDetailFields()
            btnSave.Enabled = True
            btnActive.Enabled = True
            _editButton.Enabled = True
            btnInactive.Enabled = False
            btnExit.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter (character 13) is turned into a Tab keystroke, moving focus to the next control.
    ''' </summary>
    Private Sub Control_EnterPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' LoadFiles runs first, against the master row that had focus before LoadPages rebinds the
    ''' grid.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs)
        LoadFiles()
        LoadPages()
    End Sub
    ''' <summary>
    ''' Resets the shared ConstMenPermission setting and DefautTab when the form closes.
    ''' </summary>
    Private Sub NgoaiTe_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        AppSettings.ConstMenPermission = ""
        DefautTab = ""
    End Sub
    Private Sub ExportMenuItem_Click(sender As Object, e As EventArgs)
        Dim sv As New SaveFileDialog

        If (sv.ShowDialog() = DialogResult.OK) Then
            ' ".xls" is appended unless the name ends with it, so a chosen name "list" is written as
            ' list.xls.
            _pagesView.ExportToXls(If(sv.FileName.EndsWith(".xls", StringComparison.OrdinalIgnoreCase), sv.FileName, sv.FileName + ".xls"))
        End If
    End Sub
    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Hands the master view, a caption and this form to AppSettings.SearchMultipleBand.
        AppSettings.SearchMultipleBand(_pagesView, "Tìm kiếm nhiều ngày", Me)
    End Sub


#End Region

End Class
