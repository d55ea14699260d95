' Lists rows from the expense, income or contract tables (picked by AppSettings.FuncName and
' filtered by the key in Label11), lets the user pick a row, attach a file and store it through a
' stored procedure plus a file copy, or delete an expense row. Load fills label texts from shared
' label-set forms, then SetIdleState fills the supplier lookup and the grid. Clicking a grid row
' copies its values into the editors and unlocks the edit, delete and clear buttons; the add and
' edit buttons check permissions and unlock the panels. The state field (-1 idle, 1 add, 0 edit)
' decides what the save button and the close button do. Most finishing actions reset
' AppSettings.FuncName to an empty string.
Imports System.IO
Imports DevExpress.XtraEditors

Public Class RecordEntryForm5
    Dim dsDept As New DataSet
    ''' <summary>
    ''' Holds the rows shown in GridControl1; LoadRecords clears and refills it on every call.
    ''' </summary>
    Dim dsCar As New DataSet
    ''' <summary>
    ''' Single data-access object that every query, command and stored-procedure call in this form
    ''' goes through.
    ''' </summary>
    Dim ba As New DataAccess3
    ''' <summary>
    ''' Shared scratch text for SQL; each method overwrites it before use, so its value between
    ''' calls means nothing.
    ''' </summary>
    Dim SQLStr As String
    ''' <summary>
    ''' -1 idle, 1 add, 0 edit. EnterAddMode and EnterEditMode set it; CompleteSave, CompleteDelete
    ''' and ClearEditor reset it; BtnSearch_Click and TryClose read it.
    ''' </summary>
    Dim state As Integer = -1

    '=========================================================================
    '   程序说明：  查询函数
    '=========================================================================
    Public Sub LoadRecords()
        ' Empties the rows from the previous load before FillDataSet runs again.
        dsCar.Clear()
        ' FuncName picks the table and the filter column. Label11 supplies the key, and Val reads
        ' only its leading number, so "12abc" gives 12 and an empty label gives 0.
        Select Case AppSettings.FuncName
            Case "支出登记", "付款登记"
                SQLStr = "select * from 支出表 where 部门id=" & Val(Label11.Text) & " order by id"
            Case "收入登记"
                ' Income rows are listed newest first by id; the other branches sort ascending.
                SQLStr = "select * from 收入表 where 部门id=" & Val(Label11.Text) & " order by id desc"
            Case "项目支出", "项目付款"
                SQLStr = "select * from 支出表 where 项目id=" & Val(Label11.Text) & " order by id"
            Case "合同登记"
                SQLStr = "select * from 合同表 where 部门id=" & Val(Label11.Text) & " order by 合同id"
            Case Else
                ' Any other FuncName, including the empty string left after closing, lists expense
                ' rows with an empty 发票号 joined to their supplier and department. The two id
                ' columns are aliased as 支出表id and 供应商表id, which LoadSelectedRecord reads.
                SQLStr = "select 支出表.id as 支出表id,供应商名,发票日期,收到日期,发票附件名,发票号,上传人,发票格式,供应商id,供应商表.id as 供应商表id from 支出表,供应商表,部门表 where 发票号='' and 供应商表.id=供应商id and 部门表.id=支出表.部门id"
        End Select
        ba.FillDataSet(SQLStr, dsCar)
        ' Binds the first table that FillDataSet produced through its default view.
        GridControl1.DataSource = dsCar.Tables(0).DefaultView
        With GridView1
            ' Per-function column tweaks run after binding, then the hides below run for every
            ' function.
            Select Case AppSettings.FuncName
                Case "报销登记", "借款登记"
                    .Columns("供应商id").Visible = False
                    .Columns("部门id").Visible = False
                    .Columns("dptId").Visible = False
                    .Columns("上传人id").Visible = False
                Case "收款登记"
                    .Columns("单位id").Visible = False
                    .Columns("供应商名").Caption = "单位名称"
                Case "采购登记"
                    .Columns("名称").Caption = "项目名称"
                Case "采购付款"
                    .Columns("供应商简称").Caption = "简称"
                Case "客户登记"
                    .Columns("客户id").Visible = False
                    .Columns("供应商名").Caption = "客户名称"
            End Select
            .Columns("附件id").Visible = False
            .Columns("上传时间").Visible = False
            .Columns("收到日期").Visible = False
            .Columns("状态").Visible = False
            .Columns("备注").Visible = False
            .Columns("创建人").Visible = False
            ' The id column's footer summary counts rows, and the 收到日期 column carries the "合计:"
            ' label text.
            .Columns("id").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
            .Columns("收到日期").SummaryItem.DisplayFormat = "合计:"
            ' With auto width off, BestFitColumns sizes each column to its content and the grid
            ' scrolls sideways instead of squeezing columns.
            .OptionsView.ColumnAutoWidth = False

            .BestFitColumns()
        End With
    End Sub

    '=========================================================================
    '   程序说明：  单击行，获得该行的数据
    '=========================================================================
    Public Sub LoadSelectedRecord()
        ' A negative handle means no data row has focus, for example in an empty grid, so nothing
        ' is copied.
        If GridView1.FocusedRowHandle >= 0 Then
            ' Label16 receives the row id, which DeleteRecord and OpenAttachment later use.
            ' Label11 receives 发票附件名, which SaveRecordWithFile and the save guard then read as a
            ' number.
            Label16.Text = GridView1.GetFocusedRowCellValue("id")
            Label11.Text = GridView1.GetFocusedRowCellValue("发票附件名")
            ' Only these functions fill TextEdit9 and _titleEdit; any other function leaves their
            ' current text in place.
            Select Case AppSettings.FuncName
                Case "报销登记", "借款登记"
                    TextEdit9.Text = GridView1.GetFocusedRowCellValue("部门名")
                    _titleEdit.Text = GridView1.GetFocusedRowCellValue("上传人")
                Case "单位登记"
                    TextEdit9.Text = GridView1.GetFocusedRowCellValue("单位名")
                    _titleEdit.Text = GridView1.GetFocusedRowCellValue("供应商名")
                Case "采购登记", "采购付款"
                    TextEdit9.Text = GridView1.GetFocusedRowCellValue("项目名")
                    _titleEdit.Text = GridView1.GetFocusedRowCellValue("供应商名")
                Case "供应商登记"
                    TextEdit9.Text = GridView1.GetFocusedRowCellValue("客户名")
                    _titleEdit.Text = GridView1.GetFocusedRowCellValue("供应商简称")
            End Select

            TextEdit8.Text = GridView1.GetFocusedRowCellValue("发票日期")
            ' TextEdit7 is later read by SaveRecordWithFile as the path of the file to upload.
            TextEdit7.Text = GridView1.GetFocusedRowCellValue("收到日期")
            _fileExtEdit.Text = GridView1.GetFocusedRowCellValue("发票格式")
            TextEdit1.Text = GridView1.GetFocusedRowCellValue("支出表id")
            LookUpEdit2.Text = GridView1.GetFocusedRowCellValue("供应商表id")
        End If
    End Sub

    ''' <summary>
    ''' Reads the chosen file into memory, calls the stored procedure with the form values, and only
    ''' then copies the file. If the copy throws, the procedure has already run.
    ''' </summary>
    Public Sub SaveRecordWithFile()
        Dim bytImage As Byte() = File.ReadAllBytes(TextEdit7.Text)
        ' Destination is FileFolder\发票引入\ + trimmed Label11 + "_" + a 14-digit timestamp + "_" +
        ' TextEdit8. For example, Label11 "15" and TextEdit8 "a.jpg" give
        ' "...\发票引入\15_<yyyyMMddHHmmss>_a.jpg", so repeat saves differ unless they fall in the
        ' same second.
        Dim strFileName As String = AppSettings.FileFolder + "\发票引入\" + Trim(Label11.Text).ToString() + "_" + Date.Now.ToString("yyyyMMddHHmmss") + "_" + TextEdit8.Text
        With ba
            .ProduceCmd("PIProc_InputInvoiceNO", CommandKind.StoredProcedure)
            ' Parameters come straight from the editors: LookUpEdit2 text, _fileExtEdit (filled
            ' with the extension by the file dialog), TextEdit8 (the file name) and the raw bytes
            ' from TextEdit7's path.
            .AddParameterWithTypeValue("@id", SqlDataType.int, Val(Label11.Text), ParamDirection.Input, True)
            .AddParameterWithTypeValue("@税控发票号", SqlDataType.varchar, LookUpEdit2.Text, ParamDirection.Input, True)
            .AddParameterWithTypeValue("@发票附件名", SqlDataType.varchar, strFileName, ParamDirection.Input, True)
            .AddParameterWithTypeValue("@上传人", SqlDataType.varchar, _fileExtEdit.Text, ParamDirection.Input, True)
            .AddParameterWithTypeValue("@支付凭证发票号", SqlDataType.varchar, TextEdit8.Text, ParamDirection.Input, True)
            .AddParameterWithTypeValue("@发票附件", SqlDataType.varbinary, bytImage, ParamDirection.Input, True)
            .AddParameterWithTypeValue("@备注", SqlDataType.varchar, Trim(TextEdit1.Text), ParamDirection.Input, True)
            .ExecProc()
        End With
        ' File.Copy without an overwrite flag throws if the destination name already exists.
        File.Copy(TextEdit7.Text, strFileName)
    End Sub

    Public Sub OpenAttachment()
        Dim strfile As String
        ' Looks up the stored attachment path for the row id in Label16 and passes it to
        ' Process.Start to open.
        strfile = CStr(ba.GetScale("select 发票附件名 from 支出表 where ID=" & Val(Label16.Text)))
        Process.Start(New ProcessStartInfo(strfile))
    End Sub

    Public Sub DoNothing()

    End Sub

    ''' <summary>
    ''' Removes the expense row whose id is Val(Label16); an empty Label16 yields id 0.
    ''' </summary>
    Public Sub DeleteRecord()
        SQLStr = "delete from 支出表 where id=" & Val(Label16.Text)
        ba.ExecuteSql(SQLStr)
    End Sub

    ''' <summary>
    ''' Reloads the supplier lookup and the grid, then sets the idle button pattern. By what the
    ''' handlers do, _addButton adds, BtnCancel starts editing, BtnSearch saves, BtnFirst deletes,
    ''' BtnPrevious clears and BtnNext closes.
    ''' </summary>
    Public Sub SetIdleState()
        Call LoadCategoryLookUp(LookUpEdit2, "select id,供应商名 from 供应商表", "id", "供应商名", "供应商", 140)
        LoadRecords()
        _addButton.Enabled = True
        BtnCancel.Enabled = False
        BtnSearch.Enabled = False
        BtnFirst.Enabled = False
        BtnPrevious.Enabled = True
        BtnNext.Enabled = True
        GridControl1.Enabled = True
        _addButton.Focus()

        ' Editors stay locked until EnterAddMode or EnterEditMode unlocks them.
        PanelControl1.Enabled = False
        _detailsPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies the id, name and title texts from another form's labels. VB's My.Forms creates that
    ''' form's default instance if it is not already open. Load calls this before SetIdleState so
    ''' that Label11 holds the key LoadRecords filters on.
    ''' </summary>
    Public Sub ApplyLocalizedLabels()
        Select Case AppSettings.FuncName
            Case "付款登记"
                Label11.Text = My.Forms.AltLabelSet.IdLabel.Text
                TextEdit9.Text = My.Forms.AltLabelSet.NameLabel.Text
                _titleEdit.Text = My.Forms.AltLabelSet.TitleLabel.Text
            Case "报销登记"
                Label11.Text = My.Forms.BaseLabelSet.IdLabel.Text
                TextEdit9.Text = My.Forms.BaseLabelSet.NameLabel.Text
                _titleEdit.Text = My.Forms.BaseLabelSet.TitleLabel.Text
            Case "资产登记"
                Label11.Text = My.Forms.LabelSetB.IdLabel.Text
                TextEdit9.Text = My.Forms.LabelSetB.NameLabel.Text
                _titleEdit.Text = My.Forms.LabelSetB.TitleLabel.Text
            Case "维修登记"
                Label11.Text = My.Forms.LabelSetC.IdLabel.Text
                TextEdit9.Text = My.Forms.LabelSetC.NameLabel.Text
                _titleEdit.Text = My.Forms.LabelSetC.TitleLabel.Text
            Case "保险登记"
                Label11.Text = My.Forms.LabelSetD.IdLabel.Text
                TextEdit9.Text = My.Forms.LabelSetD.NameLabel.Text
                _titleEdit.Text = My.Forms.LabelSetD.TitleLabel.Text
            Case "年检登记"
                Label11.Text = My.Forms.LabelSetE.IdLabel.Text
                TextEdit9.Text = My.Forms.LabelSetE.NameLabel.Text
                _titleEdit.Text = My.Forms.LabelSetE.TitleLabel.Text
        End Select
    End Sub

    ''' <summary>
    ''' Unlocks the editors, locks the grid, enables save and moves focus to LinkLabel8, whose click
    ''' opens the file dialog. It differs from EnterEditMode only in the state value it sets.
    ''' </summary>
    Public Sub EnterAddMode()
        PanelControl1.Enabled = True
        _detailsPanel.Enabled = True
        GridControl1.Enabled = False
        _addButton.Enabled = False
        BtnCancel.Enabled = False
        BtnSearch.Enabled = True
        BtnFirst.Enabled = False
        BtnPrevious.Enabled = True
        BtnNext.Enabled = True
        LinkLabel8.Focus()
        state = 1
    End Sub

    Public Sub EnterEditMode()
        PanelControl1.Enabled = True
        _detailsPanel.Enabled = True
        GridControl1.Enabled = False
        _addButton.Enabled = False
        BtnCancel.Enabled = False
        BtnSearch.Enabled = True
        BtnFirst.Enabled = False
        BtnPrevious.Enabled = True
        BtnNext.Enabled = True
        state = 0
        LinkLabel8.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the grid, relocks the editors, clears the entry fields and returns to idle;
    ''' CompleteDelete repeats these same steps.
    ''' </summary>
    Public Sub CompleteSave()
        LoadRecords()
        PanelControl1.Enabled = False
        _detailsPanel.Enabled = False
        GridControl1.Enabled = True
        _addButton.Enabled = True
        BtnCancel.Enabled = False
        BtnSearch.Enabled = False
        BtnFirst.Enabled = False
        BtnPrevious.Enabled = True
        BtnNext.Enabled = True
        _addButton.Focus()
        _titleEdit.Text = String.Empty
        TextEdit7.Text = String.Empty
        _fileExtEdit.Text = String.Empty
        TextEdit1.Text = String.Empty
        state = -1
    End Sub

    Public Sub CompleteDelete()
        LoadRecords()
        PanelControl1.Enabled = False
        _detailsPanel.Enabled = False
        GridControl1.Enabled = True
        _addButton.Enabled = True
        BtnCancel.Enabled = False
        BtnSearch.Enabled = False
        BtnFirst.Enabled = False
        BtnPrevious.Enabled = True
        BtnNext.Enabled = True
        _addButton.Focus()
        _titleEdit.Text = String.Empty
        TextEdit7.Text = String.Empty
        _fileExtEdit.Text = String.Empty
        TextEdit1.Text = String.Empty
        state = -1
    End Sub

    ''' <summary>
    ''' Same reset as CompleteSave but without reloading the grid. It also clears Label16, so a
    ''' later delete or attachment open uses id 0.
    ''' </summary>
    Public Sub ClearEditor()
        PanelControl1.Enabled = False
        _detailsPanel.Enabled = False
        GridControl1.Enabled = True
        _addButton.Enabled = True
        BtnCancel.Enabled = False
        BtnSearch.Enabled = False
        BtnFirst.Enabled = False
        BtnPrevious.Enabled = True
        BtnNext.Enabled = True
        _addButton.Focus()
        _titleEdit.Text = String.Empty
        Label16.Text = String.Empty
        TextEdit7.Text = String.Empty
        _fileExtEdit.Text = String.Empty
        TextEdit1.Text = String.Empty
        state = -1
    End Sub

    '=========================================================================
    '   程序说明：  根据状态来运行函数
    '=========================================================================
    Public Sub TryClose()
        ' In idle state the form closes at once. Otherwise a Yes answer closes it with no further
        ' calls, and No leaves it open in its current state.
        If state = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("确定保存吗", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    '=========================================================================
    '   加载数据
    '=========================================================================
    Private Sub sblb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Labels first so Label11 has its key before SetIdleState loads the grid. The saved layout
        ' under the key "发票引入" is restored last, once the columns exist.
        Call ApplyLocalizedLabels()
        Call SetIdleState()
        AppSettings.RestoreGridLayout(GridView1, "发票引入")
    End Sub

    Private Sub sblb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clears the shared function name so the next form that reads it starts from empty.
        AppSettings.FuncName = ""
    End Sub

    Private Sub _addButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _addButton.Click
        ' Role index 0 skips the module check, while CanAdd is checked for everyone. Because And
        ' does not short-circuit, HasModuleAccess is still evaluated for role 0.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("发票引入") Then
            MsgBox("您没有此部门的操作权限", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("发票管理") Then
            MsgBox("您没有新增权限", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
        ' Opens the file dialog straight after entering add mode; the handler ignores its
        ' arguments, so Nothing is passed.
        LinkLabel1_LinkClicked(Nothing, Nothing)
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("发票引入-修改") Then
            MsgBox("您没有此部门的修改权限", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("发票管理") Then
            MsgBox("您没有修改权限", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        ' Save needs a non-zero key in Label11 and a non-blank TextEdit7, because
        ' SaveRecordWithFile reads that text as the file path.
        If Val(Label11.Text) = 0 Then
            MsgBox("请先选择记录", MsgBoxStyle.Information)
            _titleEdit.Focus()
            Exit Sub
        End If
        If Trim(TextEdit7.Text) = "" Then
            MsgBox("请选择附件", MsgBoxStyle.Information)
            TextEdit7.Focus()
            Exit Sub
        End If
        ' In add state the file is saved and the form closes. Any other state falls through to
        ' CompleteSave, which reloads the grid and returns to idle.
        If state = 1 Then
            SaveRecordWithFile()
            AppSettings.FuncName = ""
            MsgBox("保存成功", MsgBoxStyle.Information)
            Me.Close()
            Exit Sub
        End If
        DoNothing()
        CompleteSave()
        AppSettings.FuncName = ""
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("发票引入-删除") Then
            MsgBox("您没有此部门的删除权限", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("发票管理") Then
            MsgBox("您没有删除权限", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' After confirmation the row is deleted and the form closes, so CompleteDelete is not
        ' reached from here.
        If MsgBox("确定删除吗", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            AppSettings.FuncName = ""
            MsgBox("删除成功", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        ' Clears the editors but keeps the form open with FuncName emptied, so a later reload
        ' through BtnLast uses LoadRecords' default query.
        ClearEditor()
        AppSettings.FuncName = ""
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        TryClose()
    End Sub

    Private Sub Sblb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _titleEdit.KeyPress, TextEdit8.KeyPress, _fileExtEdit.KeyPress, TextEdit7.KeyPress, TextEdit1.KeyPress, LookUpEdit2.KeyPress
        ' Enter (character 13) is turned into a Tab key press, moving focus to the next control.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    '==========================================================================================
    '       程  序  说  明:   根据值请求引出的方法
    '==========================================================================================
    Public Sub LoadCategoryLookUp(ByVal ComboBox As LookUpEdit, ByVal fromTable As String, ByVal hideColumnName As String, ByVal showColumnName As String, ByVal showColumnNameCH As String, ByVal comboBoxWidth As Integer)
        ' Runs the given query and binds its first table. An empty result binds a one-item string
        ' array instead; otherwise the value and display members are set, the value column is
        ' hidden and the display column is captioned. Either way the first value is selected.
        Dim ds As New DataSet
        ds.Clear()
        SQLStr = fromTable
        ba.FillDataSet(SQLStr, ds)
        ComboBox.Properties.DataSource = ds.Tables(0)
        If ds.Tables(0).Rows.Count = 0 Then
            Dim columns1 As String() = New String() {"供应商名"}
            ComboBox.Properties.DataSource = columns1
            ComboBox.EditValue = ComboBox.Properties.GetDataSourceValue(ComboBox.Properties.ValueMember, 0)
        Else
            ComboBox.Properties.PopulateColumns()

            ComboBox.Properties.DisplayMember = showColumnName
            ComboBox.Properties.PopupFormWidth = comboBoxWidth
            ComboBox.Properties.ValueMember = hideColumnName
            ComboBox.Properties.PopulateColumns()
            If hideColumnName <> "" Then
                ComboBox.Properties.Columns(hideColumnName).Visible = False
            End If

            ' From SetIdleState's call: id is hidden, 供应商名 is captioned "供应商", the popup is 140
            ' wide, and EditValue becomes the first supplier's id.
            ComboBox.Properties.Columns(showColumnName).Caption = showColumnNameCH
            ComboBox.EditValue = ComboBox.Properties.GetDataSourceValue(ComboBox.Properties.ValueMember, 0)
        End If

        ' The bound DataTable stays referenced by the lookup's DataSource after the DataSet is
        ' disposed.
        ds.Dispose()

    End Sub

    Private Sub jk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LookUpEdit2.KeyDown
        ' Only F2 acts: it records the supplier currently in the lookup text in 第三方公司协议 unless it
        ' is already there.
        If e.KeyCode <> Keys.F2 Then
            Exit Sub
        End If
        If Trim(LookUpEdit2.Text) = "" Then
            MsgBox("请先选择供应商，再操作", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Doubling each apostrophe keeps the text a single SQL literal, so O'Neil becomes
        ' 'O''Neil'.
        SQLStr = "select count(*) from 第三方公司协议 where 供应商id='" & Replace(Trim(LookUpEdit2.Text), "'", "''") & "'"

        If CInt(ba.GetScale(SQLStr)) >= 1 Then
            MsgBox("该供应商已存在协议", MsgBoxStyle.Information)
            Exit Sub
        End If
        SQLStr = "insert into 第三方公司协议(供应商id) values('" & Replace(Trim(LookUpEdit2.Text), "'", "''") & "')"
        ba.ExecuteSql(SQLStr)
        MsgBox("保存成功", MsgBoxStyle.Information)
        ' Reloads the lookup without suppliers that already have an agreement uploaded by the
        ' current employee. Setting EditValue to -1 then matches no row unless a supplier has id
        ' -1.
        LoadCategoryLookUp(LookUpEdit2, "select id,供应商名 from 供应商表 where id not in(select 供应商id from 第三方公司协议 where 上传人=" & AppSettings.EmployeeId & ")", "id", "供应商名", "供应商简称", 140)
        LookUpEdit2.EditValue = -1
    End Sub

    Private Sub Gridcontrol1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        ' SelectedRowsCount is used as a Boolean, so any non-zero count loads the row and switches
        ' the buttons to the row-selected pattern. KeyUp repeats this so arrow-key moves also
        ' reload the editors.
        If GridView1.SelectedRowsCount Then
            LoadSelectedRecord()
            BtnPrevious.Enabled = True
            BtnCancel.Enabled = True
            BtnFirst.Enabled = True
            BtnSearch.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    Private Sub Gridcontrol1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.SelectedRowsCount Then
            LoadSelectedRecord()
            BtnPrevious.Enabled = True
            BtnCancel.Enabled = True
            BtnFirst.Enabled = True
            BtnSearch.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    Private Sub Gridcontrol1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' Checks edit permission on "发票引入", a different key from the "发票管理" checked by the
        ' buttons, before opening the attachment.
        If Not AppSettings.CanEdit("发票引入") Then
            MsgBox("您没有修改权限", MsgBoxStyle.Information)
            Exit Sub
        End If
        If GridView1.SelectedRowsCount Then
            OpenAttachment()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        Dim myname As OpenFileDialog
        myname = New OpenFileDialog()
        ' Offers three filters. On OK, "C:\scan\a.jpg" puts the full path in TextEdit7, ".jpg" in
        ' _fileExtEdit and "a.jpg" in TextEdit8. Cancel leaves all three unchanged.
        myname.Filter = "jpg文件|*.jpg|gif文件|*.gif|所有文件|*.*"
        If myname.ShowDialog(Me) = DialogResult.OK Then
            TextEdit7.Text = myname.FileName
            _fileExtEdit.Text = Path.GetExtension(TextEdit7.Text)
            TextEdit8.Text = Path.GetFileName(TextEdit7.Text)
        End If
        ' Focus moves to the supplier lookup even after Cancel, and its Enter handler opens the
        ' popup.
        LookUpEdit2.Focus()
    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myname As OpenFileDialog
        myname = New OpenFileDialog()
        myname.Filter = "jpg文件|*.jpg|gif文件|*.gif|所有文件|*.*"
        If myname.ShowDialog(Me) = DialogResult.OK Then
            TextEdit7.Text = myname.FileName
            _fileExtEdit.Text = Path.GetExtension(TextEdit7.Text)
            TextEdit8.Text = Path.GetFileName(TextEdit7.Text)
        End If

    End Sub

    Private Sub LookUpEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookUpEdit2.Enter
        ' BeginInvoke delays ShowPopup until the Enter event has finished, so the popup opens
        ' after focus has settled.
        BeginInvoke(New MethodInvoker(Sub() DirectCast(sender, LookUpEdit).ShowPopup()))
    End Sub

    Private Sub 新建保单ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新建保单ToolStripMenuItem.Click
        ' Exports the grid's current contents under the "发票引入" key.
        AppSettings.ExportGrid(GridView1, "发票引入", Me)
    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        ' Reloads the grid using the current FuncName and Label11.
        LoadRecords()
    End Sub
End Class
