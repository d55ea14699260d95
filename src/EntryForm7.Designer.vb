' The view of EntryForm7, which the repository does not hold: the controls its code uses, laid out
' plainly (the entry fields in GroupBox1, the buttons, the document lines and the document list), and
' the handlers its code names wired to them. Button6 is also _editButton and Button9 also BtnSave:
' each pair is enabled and disabled together.
Partial Public Class EntryForm7

    Friend TextBox15 As TextBox

    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        Dim fields As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        GroupBox1 = New GroupBox With {.Dock = DockStyle.Top, .Height = 260}
        GroupBox1.Controls.Add(fields)

        ' The entry fields, each under its label.
        Label1 = New Label : DateTimePicker1 = New DateTimePicker
        Label2 = New Label : FilePathBox = New TextBox
        Label3 = New Label : QuantityBox = New TextBox
        Label4 = New Label : ItemCodeBox = New TextBox
        Label5 = New Label : TextBox2 = New TextBox
        Label6 = New Label : DateTimePicker3 = New DateTimePicker
        Label7 = New Label : _toDatePicker = New DateTimePicker
        Label8 = New Label : TextBox4 = New TextBox
        Label9 = New Label : TextBox5 = New TextBox
        Label10 = New Label : TextBox6 = New TextBox
        Label11 = New Label : TextBox7 = New TextBox
        Label12 = New Label : DescriptionBox = New TextBox
        Label13 = New Label : NameBox = New TextBox
        Label14 = New Label : TextBox9 = New TextBox
        Label15 = New Label : TextBox10 = New TextBox
        Label16 = New Label : AmountBox = New TextBox
        Label17 = New Label : StatusBox = New TextBox
        Label18 = New Label : TextBox12 = New TextBox
        Label19 = New Label : TextBox13 = New TextBox
        Label20 = New Label : TextBox14 = New TextBox
        Label21 = New Label : TextBox15 = New TextBox
        Label22 = New Label : ReferenceBox = New TextBox
        Label23 = New Label : ComboBox1 = New ComboBox
        Label24 = New Label : ComboBox2 = New ComboBox
        Label25 = New Label : ComboBox3 = New ComboBox
        Label26 = New Label : TextBox16 = New TextBox
        Label27 = New Label : TextBox17 = New TextBox
        Label28 = New Label : TextBox18 = New TextBox
        Label29 = New Label : TextBox19 = New TextBox
        Label30 = New Label : TextBox20 = New TextBox
        Label31 = New Label : TextBox21 = New TextBox
        Label32 = New Label : TextBox22 = New TextBox
        Label33 = New Label : TextBox23 = New TextBox
        Label34 = New Label : TextBox24 = New TextBox
        Label35 = New Label : TextBox25 = New TextBox
        Label36 = New Label : TextBox26 = New TextBox
        Label38 = New Label : Label39 = New Label : Label40 = New Label : Label41 = New Label : Label42 = New Label
        Label43 = New Label : LookUpCustomer = New DevExpress.XtraEditors.LookUpEdit
        Label44 = New Label : DateTimePicker4 = New DateTimePicker With {.ShowCheckBox = True}
        Label45 = New Label : Label46 = New Label : Label47 = New Label : CurrentIdLabel = New Label
        fields.Controls.AddRange({Label1, DateTimePicker1, Label2, FilePathBox, Label3, QuantityBox, Label4, ItemCodeBox, Label5, TextBox2,
            Label6, DateTimePicker3, Label7, _toDatePicker, Label8, TextBox4, Label9, TextBox5, Label10, TextBox6, Label11, TextBox7,
            Label12, DescriptionBox, Label13, NameBox, Label14, TextBox9, Label15, TextBox10, Label16, AmountBox, Label17, StatusBox,
            Label18, TextBox12, Label19, TextBox13, Label20, TextBox14, Label21, TextBox15, Label22, ReferenceBox, Label23, ComboBox1,
            Label24, ComboBox2, Label25, ComboBox3, Label26, TextBox16, Label27, TextBox17, Label28, TextBox18, Label29, TextBox19,
            Label30, TextBox20, Label31, TextBox21, Label32, TextBox22, Label33, TextBox23, Label34, TextBox24, Label35, TextBox25,
            Label36, TextBox26, Label38, Label39, Label40, Label41, Label42, Label43, LookUpCustomer, Label44, DateTimePicker4,
            Label45, Label46, Label47, CurrentIdLabel})
        For Each label In fields.Controls.OfType(Of Label)()
            label.AutoSize = True
        Next

        ' The buttons.
        BtnDelete = New Button : Button6 = New Button : _editButton = Button6 : BtnEdit = New Button : Button9 = New Button : BtnSave = Button9
        BtnNew = New Button : _deleteButton = New Button : Button2 = New Button : Button4 = New Button : Button7 = New Button : Button5 = New Button
        For Each button In {BtnDelete, Button6, BtnEdit, Button9, BtnNew, _deleteButton, Button2, Button4, Button7, Button5}
            buttons.Controls.Add(button)
        Next
        BtnDelete.Text = "New" : Button6.Text = "Edit" : BtnEdit.Text = "Open" : Button9.Text = "Save" : BtnNew.Text = "Cancel"
        _deleteButton.Text = "Delete" : Button2.Text = "Period" : Button4.Text = "All" : Button7.Text = "Print" : Button5.Text = "Close"

        ' The document lines, with the columns the code reads and writes by name.
        DataGridView1 = New DataGridView With {.Dock = DockStyle.Bottom, .Height = 200, .AllowUserToAddRows = False}
        For Each column In {"id", "belowitem", "belowseq", "name_kode", "namekod", "name", "umumiy_raqam", "asllaqam", "narxi", "sotish_narxi",
                "qbosh", "summa", "sotishsumma", "uom01", "Clm02", "clm03", "clm04", "clm05", "clm06", "Clm07", "Clm08", "Clm09", "Clm10",
                "clm11", "clm12", "clm13", "c10", "c11", "c12", "dt01", "dt02", "h01", "h02", "h03", "FMaMatHang", "FTenMatHang", "FMaDonVi",
                "FTenDonVi", "Fgia", "FSoLuong", "FTienhang", "FThueGTGT", "FTienThueGTGT", "Fgiasauthue", "FTienthanhtoan", "Fsoluonggiao",
                "FTiengiaodot1", "FDiadiemgiao1", "FTiengiaodot2", "FDiadiemgiao2", "FDiadiemgiao3"}
            DataGridView1.Columns.Add(column, column)
        Next

        ' The document list and its menu.
        _gridControl = New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
        _gridView = New DevExpress.XtraGrid.Views.Grid.GridView
        _gridControl.MainView = _gridView
        ToolStripMenuItem1 = New ToolStripMenuItem("Export") : ToolStripMenuItem2 = New ToolStripMenuItem("Clear")
        ToolStripMenuItem3 = New ToolStripMenuItem("Delete") : ToolStripMenuItem4 = New ToolStripMenuItem("Grid")
        ToolStripMenuItem5 = New ToolStripMenuItem("Print invoice") : ToolStripMenuItem6 = New ToolStripMenuItem("View invoice")
        ToolStripMenuItem7 = New ToolStripMenuItem("Browse") : ToolStripMenuItem8 = New ToolStripMenuItem("Print document")
        ContextMenuStrip1 = New ContextMenuStrip(_components)
        ContextMenuStrip1.Items.AddRange({ToolStripMenuItem1, ToolStripMenuItem2, ToolStripMenuItem3, ToolStripMenuItem4, ToolStripMenuItem5, ToolStripMenuItem6, ToolStripMenuItem7, ToolStripMenuItem8})
        _gridControl.ContextMenuStrip = ContextMenuStrip1

        Controls.AddRange({_gridControl, DataGridView1, buttons, GroupBox1})
        ClientSize = New Size(1000, 700)
        Name = "EntryForm7"
        Text = "EntryForm7"

        ' The handlers, by what each one does.
        AddHandler Load, AddressOf ValidateAndSave
        AddHandler Load, AddressOf ImportRows
        AddHandler BtnDelete.Click, AddressOf RunIfPermitted
        AddHandler Button6.Click, AddressOf RunIfLicensed
        AddHandler BtnEdit.Click, AddressOf OnResetClick
        AddHandler Button9.Click, AddressOf ValidateRequiredFields
        AddHandler BtnNew.Click, AddressOf HandleCancel
        AddHandler _deleteButton.Click, AddressOf ConfirmDelete
        AddHandler Button2.Click, AddressOf ApplyFilter
        AddHandler Button4.Click, AddressOf ResetFilter
        AddHandler Button7.Click, AddressOf PrintSelected
        AddHandler Button5.Click, AddressOf HandleRefresh
        AddHandler ToolStripMenuItem1.Click, AddressOf OnRefreshClick
        AddHandler ToolStripMenuItem2.Click, AddressOf OnClearClick
        AddHandler ToolStripMenuItem3.Click, AddressOf OnDeleteClick
        AddHandler ToolStripMenuItem4.Click, AddressOf OnOpenGridMenu
        AddHandler ToolStripMenuItem5.Click, AddressOf printExportedInvoice
        AddHandler ToolStripMenuItem6.Click, AddressOf viewExportedInvoice
        AddHandler ToolStripMenuItem7.Click, AddressOf OnBackClick
        AddHandler ToolStripMenuItem8.Click, AddressOf PrintSelected
        AddHandler _gridView.Click, AddressOf OnGridChanged
        AddHandler _gridView.KeyUp, AddressOf OnGridKeyUp
        AddHandler _gridView.DoubleClick, AddressOf OnResetClick
        AddHandler DataGridView1.CellClick, AddressOf OnCellClick
        AddHandler DataGridView1.KeyPress, AddressOf OnKeyPressFilter
        AddHandler DataGridView1.KeyDown, AddressOf OnGridKeyDown
        AddHandler DataGridView1.CellValueChanged, AddressOf OnCellValueChanged
        AddHandler DataGridView1.Validating, AddressOf RecalcTotals
        AddHandler LookUpCustomer.Enter, AddressOf OnLookUpLoad
        AddHandler LookUpCustomer.KeyDown, AddressOf OnLookUpKeyDown
        AddHandler LookUpCustomer.KeyDown, AddressOf OnRefreshKey
        For Each box In {ItemCodeBox, NameBox, DescriptionBox, AmountBox, TextBox10, ReferenceBox}
            AddHandler box.KeyDown, AddressOf txtbox_keyDown
            AddHandler box.Enter, AddressOf txtbox_keyEnter
            AddHandler box.Leave, AddressOf txtbox_keyLeave
            AddHandler box.KeyPress, AddressOf txtboxKeyPress
        Next
        AddHandler QuantityBox.KeyDown, AddressOf txtcardBoxKeyDown
        AddHandler QuantityBox.Enter, AddressOf txtcardBoxKeyEnter
        AddHandler QuantityBox.Leave, AddressOf txtcardBoxKeyLeave
        AddHandler QuantityBox.KeyPress, AddressOf txtboxKeyPressIncrementing
        For Each box In {TextBox21, TextBox22, TextBox23}
            AddHandler box.KeyPress, AddressOf txtcardBoxKeyPressCode
        Next
        For Each box In {FilePathBox, TextBox9, TextBox16, TextBox18, TextBox19, TextBox24, TextBox25}
            AddHandler box.KeyPress, AddressOf txtboxKeyPressNoForceInc
        Next
        AddHandler ComboBox1.Validating, AddressOf cmbValidation
        AddHandler ComboBox1.Validating, AddressOf cmbValidationStatus
        For Each combo In {ComboBox1, ComboBox2, ComboBox3}
            AddHandler combo.KeyPress, AddressOf cmbkeyPress
            AddHandler combo.Enter, AddressOf cmbKeyEnter
        Next
        AddHandler _toDatePicker.Validating, AddressOf HandleFormClosing
        AddHandler TextBox10.Validating, AddressOf ValidateStock
        AddHandler TextBox10.Validating, AddressOf ValidateRows
        AddHandler DescriptionBox.Validating, AddressOf OnLoadDefaults
        AddHandler TextBox13.Validating, AddressOf OnEmptyValidating
        AddHandler TextBox14.Validating, AddressOf ValidateEmpty
    End Sub

    ' The report of a document under the other name its print menus call.
    Private Sub CallReportWithTrnkey(recordId As Integer, printDirect As Boolean, skipPrompt As Boolean, reportFile As String, documentName As String, exportPdf As Boolean)
        ViewReport(recordId, printDirect, skipPrompt, reportFile, documentName, exportPdf)
    End Sub

    ' Sets one status column of the saved purchase request to the given status.
    Private Sub UpdateStatusData(id As Integer, posted As Boolean, paid As Boolean, status As String, column As String, notify As Boolean)
        _dataGateway.SetCommand("UPDATE TPhieuDeNghiMuaHang SET [" & column & "] = @status WHERE FMaMuaHang = @id", CType(CommandType.Text, CommandKind))
        _dataGateway.AddParameter("@status", SqlDataType.VarChar, status, ParamDirection.Input, True)
        _dataGateway.AddParameter("@id", SqlDataType.Int, id, ParamDirection.Input, True)
        _dataGateway.ExecuteCommand()
    End Sub
End Class
