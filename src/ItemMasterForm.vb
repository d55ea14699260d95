' Maintains item master records on a Windows Forms screen: a DevExpress grid lists rows read from
' v_klaim_spj, and a details group box edits one item at a time. The field statusSimpan carries
' the mode: -1 while browsing, 1 after BeginAddItem and 0 after BeginEditItem. SaveButton_Click
' checks the inputs, runs CodeExists and NameExists, then calls InsertItem or UpdateItem, and both
' end in SaveOpeningStock. Clicks and key releases on the grid copy the focused row into the
' controls through LoadFocusedRow, and the reset methods put the buttons and statusSimpan back to
' browse mode. Rows loaded into ds_detil relabel, hide and prefill some detail controls. A
' spreadsheet import turns each sheet row into an insert or an update, built from column metadata
' that the database supplies.
Imports System.IO
Imports System.Globalization
Imports System.Drawing.Imaging
Imports DevExpress.XtraPrinting

''' <summary>
''' Every handler shares the fields below; they are set by the mode methods and read by the save,
''' close and key handlers.
''' </summary>
Public Class ItemMasterForm
    ''' <summary>
    ''' Grid data: LoadItems clears it and refills it, and the grid binds to the DefaultView of its
    ''' first table.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' One data-access object serves every query, so a stored-procedure call must finish its
    ''' SetCommand, AddParameter and ExecuteCommand sequence before any other query runs on it.
    ''' </summary>
    Dim koneksi As New DataAccess3
    ''' <summary>
    ''' Each method assigns this before using it, so after a call it only holds the last statement
    ''' that method built.
    ''' </summary>
    Dim strSQL As String
    ''' <summary>
    ''' -1 browse, 1 add, 0 edit. Read by TryCloseForm, CodeExists, NameExists, SaveButton_Click and
    ''' the supplier, model and brand handlers.
    ''' </summary>
    Dim statusSimpan As Integer = -1
    ''' <summary>
    ''' Holds the last value that CodeExists read back from its lookup.
    ''' </summary>
    Dim ID As String
    ''' <summary>
    ''' Holds the last value that NameExists read back from its lookup.
    ''' </summary>
    Dim ID_Drive As String
    ''' <summary>
    ''' Set by BeginEditItem to the trimmed code as it stood when editing began.
    ''' </summary>
    Dim ID_Pack As String
    ''' <summary>
    ''' Records whether a '.' was already accepted in Numeric_KeyPress; a single field serves all
    ''' six numeric boxes.
    ''' </summary>
    Dim IZIN_pack As Boolean = False
    ''' <summary>
    ''' Filled once in ItemMasterForm_Load and read again by BeginAddItem, so adding an item depends
    ''' on the form having loaded.
    ''' </summary>
    Dim ds_detil As New DataSet

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal; the caller adds
    ''' the outer quotes. Nothing or DBNull joined with &amp; "" becomes empty text. Example: O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlSafe(ByVal value As Object) As String
        Return Replace(value & "", "'", "''")
    End Function

    Private Shared Function SqlValue(ByVal quote As Object, ByVal value As Object) As String
        If (quote & "") <> "" Then
            Return SqlSafe(value)
        End If
        ' Blank or whitespace-only cells, as well as Nothing and DBNull, become the SQL keyword
        ' NULL rather than 0.
        If value Is Nothing OrElse IsDBNull(value) OrElse Trim(value & "") = "" Then
            Return "NULL"
        End If
        Return Convert.ToDouble(value).ToString("R", CultureInfo.InvariantCulture)
    End Function

#Region ""

    ''' <summary>
    ''' Hides, captions and aligns grid columns by field name, so it must run after LoadItems has
    ''' bound the data. LoadLookups calls it right after loading. Columns hidden here, such as
    ''' "nomor spj", remain in the data and can still be read from the focused row.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _itemGridView.Columns("nomor spj").Visible = False
        _itemGridView.Columns("").Caption = ""
        _itemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _itemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _itemGridView.Columns("kapasitas").Caption = ""
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Caption = ""
        _itemGridView.Columns("").Caption = ""
        _itemGridView.Columns("NUMERIC").Caption = ""
        _itemGridView.Columns("").Caption = ""
        _itemGridView.Columns("").Caption = ""
        _itemGridView.Columns("ENABLED").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Caption = ""
        _itemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _itemGridView.Columns("").Caption = ""
        _itemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _itemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _itemGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
        _itemGridView.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' as1 is extra WHERE text placed after "where 1=1", so a filter must begin with its own
    ''' connector such as "and". The always-true condition lets any number of filter pieces be
    ''' appended, or none.
    ''' </summary>
    Public Sub LoadItems(ByVal as1 As String)
        ' DataSet.Clear removes the old rows, so the refill replaces the grid contents instead of
        ' adding to them.
        ds.Clear()
        ' AppSettings.bwjs is appended after the caller's filter, and the branch part may follow.
        ' Everything is joined as plain text.
        strSQL = "select * from v_klaim_spj where 1=1 " & as1 & "" & AppSettings.bwjs
        If AppSettings.BranchListMode = "" Then
            strSQL = strSQL & "" & AppSettings.BranchNo
        End If
        ' Sorted on id_masterspj in descending order, so the rows with the highest ids appear
        ' first.
        strSQL = strSQL & " order by id_masterspj DESC"
        koneksi.FillDataSet(strSQL, ds)
        _itemGrid.DataSource = ds.Tables(0).DefaultView

        ' Auto width is turned off first so that BestFitColumns sizes each column to its content
        ' instead of squeezing columns into the view.
        _itemGridView.OptionsView.ColumnAutoWidth = False
        _itemGridView.BestFitColumns()
        ' The kapasitas footer counts rows. Its "{0:#.00}" format shows a count of 12 as "12.00",
        ' and a count of 0 as ".00".
        _itemGridView.Columns("kapasitas").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _itemGridView.Columns("kapasitas").SummaryItem.DisplayFormat = "{0:#.00}"
        ' The saved layout is restored after the summary is set. It uses the same key that
        ' GridOptionsMenuItem_Click passes to ShowGridMenu.
        AppSettings.LoadGridLayout(_itemGridView, "Tgl_assessment1")
    End Sub
#End Region
#Region "Combo"

    ''' <summary>
    ''' Runs the query in as1 and binds the combo to the first result table. The first column
    ''' becomes ValueMember and the second DisplayMember, so every lookup query must return at least
    ''' two columns in that order.
    ''' </summary>
    Public Sub BindLookupCombo(ByVal cb As ComboBox, ByVal as1 As String)
        Dim ds1 As New DataSet

        ds1.Clear()
        strSQL = as1
        koneksi.FillDataSet(strSQL, ds1)
        cb.DataSource = ds1.Tables(0).DefaultView
        cb.ValueMember = ds1.Tables(0).Columns(0).ToString()
        cb.DisplayMember = ds1.Tables(0).Columns(1).ToString()

        ds1.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a blank first entry, then the second column of each row as plain items, with no value
    ''' binding. Existing items are not cleared, so a second call appends another full set.
    ''' </summary>
    Public Sub FillComboItems(ByVal cb As ComboBox, ByVal as1 As String)
        Dim ds1 As New DataSet

        ds1.Clear()
        strSQL = as1
        koneksi.FillDataSet(strSQL, ds1)
        cb.Items.Add("")
        For i As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            cb.Items.Add(ds1.Tables(0).Rows(i).Item(1))
        Next
        ds1.Dispose()
    End Sub
#End Region

#Region "Perintah SQL"

    ''' <summary>
    ''' Builds a procedure call as text: the bracketed name followed at once by two quoted, escaped
    ''' arguments. Example: identity "unit" and Parameter2 "Box's" give
    ''' [INSERT_UPDATE_DELETE]'unit','Box''s'. Combo_KeyDown uses it to add a new lookup entry.
    ''' </summary>
    Public Sub WriteAuditLog(ByVal identity As String, ByVal Parameter2 As String)
        strSQL = "[INSERT_UPDATE_DELETE]" & "'" & SqlSafe(identity) & "','" & SqlSafe(Parameter2) & "'"
        koneksi.ExecuteNonQuery(strSQL)
    End Sub

#End Region

    ''' <summary>
    ''' Saves a new item through a stored procedure whose parameters are sent in a fixed order, so
    ''' this list must stay in step with UpdateItem, which sends the same list with the item id
    ''' added at the end. Numeric boxes go through Val, which reads the leading number with a dot as
    ''' the decimal sign and gives 0 for blank text: Val("12.5kg") is 12.5.
    ''' </summary>
    Public Sub InsertItem()
        With koneksi
            .SetCommand("", CommandKind.StoredProcedure)
            .AddParameter("", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(_barcodeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _categoryComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _subCategoryComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _unitComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _supplierComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _brandComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_widthTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_depthTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_modelTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_batchTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _statusComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(_imagePathTextBox.Text), ParamDirection.Input, True)
            ' The bytes come from re-reading the file named in _imagePathTextBox, not from the
            ' PictureBox, so that path must still point to a readable image whenever the box shows
            ' one; New Bitmap throws if the file cannot be opened.
            If IsNothing(_itemPictureBox.Image) Then
                .AddParameter("", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
            Else
                Dim ms As MemoryStream = New MemoryStream()
                Dim picture As Bitmap = New Bitmap(Trim(_imagePathTextBox.Text))
                ' Whatever the source format, the image is stored re-encoded as JPEG.
                picture.Save(ms, ImageFormat.Jpeg)
                picture.Dispose()
                Dim data As Byte() = ms.ToArray()
                ms.Close()
                .AddParameter("", SqlDataType.img, data, ParamDirection.Input, True)
            End If
            .AddParameter("", SqlDataType.int, Val(_costTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.Bit, _activeCheckBox.Checked, ParamDirection.Input, True)
            ' Minimum stock is sent as trimmed text with the varchar type, while maximum stock
            ' goes through Val and is sent as a float.
            .AddParameter("", SqlDataType.varchar, Trim(_minStockTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_maxStockTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            ' The branch number tags the row, and the id lookup that follows filters on the same
            ' AppSettings.BranchNo.
            .AddParameter("", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)

            ' The procedure has to run before the id lookup below, because that lookup finds the
            ' new row by its code.
            .ExecuteCommand()
        End With
        ' The new item's id is looked up by its code, so codes must be unique within
        ' AppSettings.BranchNo; CodeExists enforces this before saving. CInt fails if the lookup
        ' returns no value.
        strSQL = "" & SqlSafe(Trim(_codeTextBox.Text)) & "" & AppSettings.BranchNo
        ' The id returned by the lookup is passed on, so the stock and price statements are
        ' written under the item just created.
        SaveOpeningStock(CInt(koneksi.byob(strSQL)))
    End Sub

    ''' <summary>
    ''' Sends the same ordered parameter list as InsertItem, with the id from _itemIdLabel appended
    ''' last. Any parameter added to one method must be added to the other at the same position.
    ''' </summary>
    Public Sub UpdateItem()
        With koneksi
            .SetCommand("", CommandKind.StoredProcedure)
            .AddParameter("", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(_barcodeTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _categoryComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _subCategoryComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _unitComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _supplierComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _brandComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_widthTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_depthTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_modelTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, Val(_batchTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, _statusComboBox.Text, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(_imagePathTextBox.Text), ParamDirection.Input, True)
            If IsNothing(_itemPictureBox.Image) Then
                .AddParameter("", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
            Else
                Dim ms As MemoryStream = New MemoryStream()
                Dim picture As Bitmap = New Bitmap(Trim(_imagePathTextBox.Text))
                picture.Save(ms, ImageFormat.Jpeg)
                picture.Dispose()
                Dim data As Byte() = ms.ToArray()
                ms.Close()
                .AddParameter("", SqlDataType.img, data, ParamDirection.Input, True)
            End If
            .AddParameter("", SqlDataType.int, Val(_costTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.Bit, _activeCheckBox.Checked, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, Trim(_minStockTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.Doubl, Val(_maxStockTextBox.Text), ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            .AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            .AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' _itemIdLabel is filled by LoadFocusedRow. Val of blank text gives 0.
            .AddParameter("", SqlDataType.int, Val(_itemIdLabel.Text), ParamDirection.Input, True)

            .ExecuteCommand()
        End With
        ' The same id sent to the procedure goes to SaveOpeningStock. CInt turns Val's Double into
        ' an Integer, so "57" becomes 57.
        SaveOpeningStock(CInt(Val(_itemIdLabel.Text)))
    End Sub

    ''' <summary>
    ''' Runs two statements one after the other. Both are keyed on the item id, the branch number
    ''' and the value of the role combo on SessionInfo, and the second also carries Val of the price
    ''' box. Example: a blank price is sent as 0, and "2500" as 2500.
    ''' </summary>
    Public Sub SaveOpeningStock(ByVal itemId As Integer)
        strSQL = "" & AppSettings.BranchNo & "" & itemId & "" & My.Forms.SessionInfo.CurrentRole.SelectedValue
        koneksi.ExecuteNonQuery(strSQL)
        strSQL = "" & itemId & "" & My.Forms.SessionInfo.CurrentRole.SelectedValue & "" & Val(_priceTextBox.Text) & "" & AppSettings.BranchNo & ""
        koneksi.ExecuteNonQuery(strSQL)
    End Sub

    ''' <summary>
    ''' Issues two statements. The first is keyed only on the item id. The second uses branch, id
    ''' and role in the same order as the price lookup in LoadFocusedRow.
    ''' </summary>
    Public Sub DeleteItem()
        strSQL = "" & Val(_itemIdLabel.Text)
        koneksi.ExecuteNonQuery(strSQL)
        strSQL = "" & AppSettings.BranchNo & "" & Val(_itemIdLabel.Text) & "" & My.Forms.SessionInfo.CurrentRole.SelectedValue
        koneksi.ExecuteNonQuery(strSQL)
    End Sub

    ''' <summary>
    ''' Brings the form into browse state. It binds the six lookup combos, loads the grid with
    ''' AppSettings.DefaultFilter and then configures its columns; that order is needed because the
    ''' column setup needs the bound columns. Edit, Save and Copy stay disabled until a grid row is
    ''' chosen, and the details group box is locked.
    ''' </summary>
    Public Sub LoadLookups()
        BindLookupCombo(_categoryComboBox, "")
        BindLookupCombo(_subCategoryComboBox, "")
        BindLookupCombo(_unitComboBox, "")
        BindLookupCombo(_supplierComboBox, "")
        BindLookupCombo(_brandComboBox, "")
        BindLookupCombo(_statusComboBox, "")
        LoadItems(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _copyButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _itemGrid.Enabled = True
        _detailsGroupBox.Enabled = False
        ' UCase lets the setting match whatever its casing. When no case matches, the name box
        ' keeps the casing set in the designer.
        Select Case UCase(AppSettings.bwcn)
            Case ""
                _nameTextBox.CharacterCasing = CharacterCasing.Upper
            Case ""
                _nameTextBox.CharacterCasing = CharacterCasing.Lower
        End Select
    End Sub

    ''' <summary>
    ''' Enters add mode. Depending on AppSettings.bwcb, it fetches a code for the branch and
    ''' left-pads it so that code plus padding reaches five characters: a fetched "42" gets three
    ''' padding characters. A code longer than five characters makes the count negative, and StrDup
    ''' throws.
    ''' </summary>
    Public Sub BeginAddItem()
        If AppSettings.bwcb <> "" Then
            _codeTextBox.Text = CStr(koneksi.byob("" & AppSettings.BranchNo))
            _codeTextBox.Text = "" & StrDup(5 - Trim(_codeTextBox.Text).Length, "") & Trim(_codeTextBox.Text)
        End If
        _detailsGroupBox.Enabled = True
        _itemGrid.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _copyButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        ' In add mode SaveButton_Click calls InsertItem, and the supplier, model and brand
        ' handlers only act in this mode.
        statusSimpan = 1
        ' Each ds_detil row names a field. A matching row can give the code, barcode or category
        ' control a starting value. ds_detil.Tables(0) exists only after ItemMasterForm_Load has
        ' filled it.
        For i As Integer = 0 To ds_detil.Tables(0).Rows.Count - 1
            Dim fieldName As Object = ds_detil.Tables(0).Rows(i)("")
            If fieldName = "" Then
                If ds_detil.Tables(0).Rows(i)("") <> "" Then
                    _codeTextBox.Text = CStr(ds_detil.Tables(0).Rows(i)(""))
                End If
            ElseIf fieldName = "" Then
                If ds_detil.Tables(0).Rows(i)("") <> "" Then
                    _barcodeTextBox.Text = CStr(ds_detil.Tables(0).Rows(i)(""))
                End If
            ElseIf fieldName = "" Then
                If ds_detil.Tables(0).Rows(i)("") <> "" Then
                    _categoryComboBox.Text = CStr(ds_detil.Tables(0).Rows(i)(""))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enters edit mode on the values LoadFocusedRow already put into the controls and
    ''' _itemIdLabel. statusSimpan 0 makes SaveButton_Click call UpdateItem and makes CodeExists and
    ''' NameExists use their edit-mode queries.
    ''' </summary>
    Public Sub BeginEditItem()
        _detailsGroupBox.Enabled = True
        _itemGrid.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _copyButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        statusSimpan = 0
        ID_Pack = Trim(_codeTextBox.Text)
    End Sub

    ''' <summary>
    ''' Full return to browse mode. It clears every text input and the picture but leaves the
    ''' combos, the checkbox and _itemIdLabel as they were. statusSimpan -1 lets TryCloseForm close
    ''' without asking.
    ''' </summary>
    Public Sub ResetToBrowse()
        _detailsGroupBox.Enabled = False
        _itemGrid.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _copyButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _codeTextBox.Clear()
        _barcodeTextBox.Clear()
        _nameTextBox.Clear()
        _widthTextBox.Clear()
        _depthTextBox.Clear()
        _modelTextBox.Clear()
        _batchTextBox.Clear()
        _imagePathTextBox.Clear()
        _costTextBox.Clear()
        _priceTextBox.Clear()
        _minStockTextBox.Clear()
        _maxStockTextBox.Clear()
        _itemPictureBox.Image = Nothing
        statusSimpan = -1
    End Sub

    ''' <summary>
    ''' Sets the same buttons as ResetToBrowse but clears only the code and the picture, so the
    ''' other fields keep the last values for the next entry. RefreshAfterSave picks between the two
    ''' resets using AppSettings.bwcb.
    ''' </summary>
    Public Sub ResetToBrowseAfterCancel()
        _detailsGroupBox.Enabled = False
        _itemGrid.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _copyButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _codeTextBox.Clear()
        _itemPictureBox.Image = Nothing
        statusSimpan = -1
    End Sub

    ''' <summary>
    ''' Reloads the grid first, so the saved row is listed, then chooses the partial or full reset.
    ''' </summary>
    Public Sub RefreshAfterSave()
        LoadItems(AppSettings.DefaultFilter)
        If AppSettings.bwcb = "" Then
            ResetToBrowseAfterCancel()
        Else
            ResetToBrowse()
        End If
    End Sub

    ''' <summary>
    ''' After a delete the form always does the full reset, so none of the removed item's values
    ''' stay in the fields.
    ''' </summary>
    Public Sub RefreshAfterDelete()
        LoadItems(AppSettings.DefaultFilter)
        ResetToBrowse()
    End Sub

    ''' <summary>
    ''' No database call: nothing is written before Save, so cancelling only clears the fields and
    ''' returns to browse mode.
    ''' </summary>
    Public Sub CancelEditing()
        ResetToBrowse()
    End Sub

    ''' <summary>
    ''' In browse mode it closes at once. In add or edit mode it asks first. AppSettings.bwaq is set
    ''' to False in every case, even when the user answers No and the form stays open.
    ''' </summary>
    Public Sub TryCloseForm()
        If statusSimpan = -1 Then
            Me.Close()
        Else
            If MsgBox("anda ingin membatalkan proses ini?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
        AppSettings.bwaq = False
    End Sub

    Public Sub LoadFocusedRow()
        ' With no selected row nothing changes, and the controls keep whatever they held before.
        If _itemGridView.SelectedRowsCount > 0 Then
            _itemIdLabel.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _codeTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _barcodeTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _nameTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _categoryComboBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _subCategoryComboBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _unitComboBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _supplierComboBox.Text = CStr(_itemGridView.GetFocusedRowCellValue("ENABLED"))
            _brandComboBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _widthTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _depthTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _modelTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _batchTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _statusComboBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            ' The path text and the stored image bytes are read from separate cells, so after
            ' loading a row the picture shows the stored image while the path names a file.
            _imagePathTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            If Not IsDBNull(_itemGridView.GetFocusedRowCellValue("")) Then
                Dim ms As MemoryStream = New MemoryStream(CType(_itemGridView.GetFocusedRowCellValue(""), Byte()))
                Dim picture As Bitmap = New Bitmap(ms)
                ms.Close()
                _itemPictureBox.Image = picture
            Else
                _itemPictureBox.Image = Nothing
            End If
            ' The active flag is converted with CBool straight from the cell.
            _activeCheckBox.Checked = CBool(_itemGridView.GetFocusedRowCellValue(""))
            _costTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _minStockTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            _maxStockTextBox.Text = CStr(_itemGridView.GetFocusedRowCellValue(""))
            ' The price is not read from the grid. It is looked up for each row with branch, id
            ' and role, the same three values SaveOpeningStock writes.
            strSQL = "" & AppSettings.BranchNo & "" & Val(_itemIdLabel.Text) & "" & My.Forms.SessionInfo.CurrentRole.SelectedValue
            _priceTextBox.Text = CStr(koneksi.byob(strSQL))
        End If
    End Sub

    ''' <summary>
    ''' Returns True when another item already uses the typed code. A setting in AppSettings.bwbn
    ''' can turn the check off. In add mode the lookup gets the code and branch; in edit mode it
    ''' also gets the current item id. Example: typing "A001" when the lookup returns "A001" gives
    ''' True. When the lookup returns Nothing, CStr yields empty text and the result is False.
    ''' </summary>
    Public Function CodeExists() As Boolean
        If AppSettings.bwbn = "" Then
            Return False
        End If
        If statusSimpan = 1 Then
            ID = CStr(koneksi.byob("" & SqlSafe(Trim(_codeTextBox.Text)) & "" & AppSettings.BranchNo))
            If Trim(_codeTextBox.Text) = ID Then
                Return True
            End If
            Return False
        End If
        ' Edit-mode lookup: the item id comes first, then the escaped code, then the branch
        ' number.
        ID = CStr(koneksi.byob("" & Val(_itemIdLabel.Text) & "" & SqlSafe(Trim(_codeTextBox.Text)) & "" & AppSettings.BranchNo))
        If Trim(_codeTextBox.Text) = ID Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Checks the barcode box, not the name box, and works like CodeExists except that its queries
    ''' carry no branch number. In edit mode the item id is passed as well. Result True means the
    ''' lookup returned the same trimmed barcode.
    ''' </summary>
    Public Function NameExists() As Boolean
        If statusSimpan = 1 Then
            ID_Drive = CStr(koneksi.byob("" & SqlSafe(Trim(_barcodeTextBox.Text)) & ""))
            If Trim(_barcodeTextBox.Text) = ID_Drive Then
                Return True
            End If
            Return False
        End If
        ID_Drive = CStr(koneksi.byob("" & Val(_itemIdLabel.Text) & "" & SqlSafe(Trim(_barcodeTextBox.Text)) & ""))
        If Trim(_barcodeTextBox.Text) = ID_Drive Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Runs when the form loads. Depending on bwcb it relabels three labels, then calls
    ''' LoadLookups, then fills ds_detil. Each ds_detil row naming the code, barcode or
    ''' "STATUS_OPERASIONAL2" field may replace the label caption, and its flag column sets TabStop
    ''' and Visible on both the label and its control.
    ''' </summary>
    Private Sub ItemMasterForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If AppSettings.bwcb = "" Then
            _codeLabel.Text = ""
            _nameLabel.Text = ""
            _unitLabel.Text = ""
        End If
        LoadLookups()
        strSQL = ""
        koneksi.FillDataSet(strSQL, ds_detil)
        For i As Integer = 0 To ds_detil.Tables(0).Rows.Count - 1
            Dim fieldName As Object = ds_detil.Tables(0).Rows(i)("")
            If fieldName = "" Then
                If ds_detil.Tables(0).Rows(i)("") <> "" Then
                    _codeLabel.Text = CStr(ds_detil.Tables(0).Rows(i)(""))
                End If
                ' The same flag column drives TabStop and both Visible settings, so a hidden
                ' control is also skipped by Tab.
                _codeTextBox.TabStop = CBool(ds_detil.Tables(0).Rows(i)(""))
                _codeLabel.Visible = CBool(ds_detil.Tables(0).Rows(i)(""))
                _codeTextBox.Visible = CBool(ds_detil.Tables(0).Rows(i)(""))
            ElseIf fieldName = "" Then
                If ds_detil.Tables(0).Rows(i)("") <> "" Then
                    _barcodeLabel.Text = CStr(ds_detil.Tables(0).Rows(i)(""))
                End If
                _barcodeTextBox.TabStop = CBool(ds_detil.Tables(0).Rows(i)(""))
                _barcodeLabel.Visible = CBool(ds_detil.Tables(0).Rows(i)(""))
                _barcodeTextBox.Visible = CBool(ds_detil.Tables(0).Rows(i)(""))
            ElseIf fieldName = "STATUS_OPERASIONAL2" Then
                If ds_detil.Tables(0).Rows(i)("") <> "" Then
                    _categoryLabel.Text = CStr(ds_detil.Tables(0).Rows(i)(""))
                End If
                _categoryComboBox.TabStop = CBool(ds_detil.Tables(0).Rows(i)(""))
                _categoryLabel.Visible = CBool(ds_detil.Tables(0).Rows(i)(""))
                _categoryComboBox.Visible = CBool(ds_detil.Tables(0).Rows(i)(""))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Two guards each show a message and stop: the role check, then AppSettings.CanAdd. Because
    ''' the role check uses And rather than AndAlso, HasAccess is evaluated even when the role index
    ''' is 0.
    ''' </summary>
    Private Sub AddButton_Click(sender As Object, e As EventArgs) Handles _addButton.Click
        ' Only role index 0 passes this check unless HasAccess allows it.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("POSISI DEMO") Then
            MsgBox("Maaf, anda tidak dapat melakukan penambahan data", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("komposisi") Then
            MsgBox("Maaf, anda tidak dapat melakukan penambahan data, cek id kendaraan di settiingan", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginAddItem()
    End Sub

    ''' <summary>
    ''' Same two-step guard as the Add button, with CanEdit as the second check, before entering
    ''' edit mode.
    ''' </summary>
    Private Sub EditButton_Click(sender As Object, e As EventArgs) Handles _editButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("POSISI DEMO") Then
            MsgBox("Maaf, anda tidak dapat melakukan Perubahan data", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("Maaf, anda tidak dapat melakukan Perubahan data, 'pelajari job desc anda'", MsgBoxStyle.Information)
            Exit Sub
        End If
        BeginEditItem()
    End Sub

    ''' <summary>
    ''' Validation stops at the first failure, shows a message and focuses the control. The order
    ''' is: code, name, the six combos, duplicate code, then duplicate barcode. Save is only enabled
    ''' by BeginAddItem and BeginEditItem, so statusSimpan is 1 or 0 here.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles _saveButton.Click
        If Trim(_codeTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _codeTextBox.Focus()
            Exit Sub
        End If
        If Trim(_nameTextBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _nameTextBox.Focus()
            Exit Sub
        End If
        ' SelectedIndex -1 means no list entry is chosen, for example when the typed text matches
        ' no entry, so free text in any of the six combos is rejected.
        If _categoryComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            _categoryComboBox.Focus()
            Exit Sub
        End If
        If _subCategoryComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            _subCategoryComboBox.Focus()
            Exit Sub
        End If
        If _unitComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            _unitComboBox.Focus()
            Exit Sub
        End If
        If _supplierComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            _supplierComboBox.Focus()
            Exit Sub
        End If
        If _brandComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            _brandComboBox.Focus()
            Exit Sub
        End If
        If _statusComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            _statusComboBox.Focus()
            Exit Sub
        End If
        If CodeExists() Then
            MsgBox("", MsgBoxStyle.Critical)
            _codeTextBox.Focus()
            Exit Sub
        End If
        ' The barcode is optional; its duplicate check runs only when a barcode was typed.
        If Trim(_barcodeTextBox.Text) <> "" Then
            If NameExists() Then
                MsgBox("", MsgBoxStyle.Critical)
                _barcodeTextBox.Focus()
                Exit Sub
            End If
        End If

        If statusSimpan = 1 Then
            InsertItem()
            ' When AppSettings.bwaq is set, the new item's id, name, barcode and _maxStockTextBox
            ' value are copied to the form chosen by AppSettings.NewItemTarget. This form then closes
            ' without reloading the grid.
            If AppSettings.bwaq Then
                ' The id is looked up again by code and branch, the same way InsertItem finds it,
                ' and written into the other form's fields.
                Select Case AppSettings.NewItemTarget
                    Case ""
                        strSQL = "" & SqlSafe(_codeTextBox.Text) & "" & AppSettings.BranchNo
                        My.Forms.LabelSetE.atwp.Text = CStr(koneksi.byob(strSQL))
                        My.Forms.LabelSetE.atwr.Text = _nameTextBox.Text
                        My.Forms.LabelSetE.atwo.Text = _barcodeTextBox.Text
                        My.Forms.LabelSetE.atwl.Text = _maxStockTextBox.Text
                    Case ""
                        strSQL = "" & SqlSafe(_codeTextBox.Text) & "" & AppSettings.BranchNo
                        My.Forms.ReceiptFields.bfvh.Text = CStr(koneksi.byob(strSQL))
                        My.Forms.ReceiptFields.bfvj.Text = _nameTextBox.Text
                        My.Forms.ReceiptFields.bfvg.Text = _barcodeTextBox.Text
                        My.Forms.ReceiptFields.bfxt.Text = _maxStockTextBox.Text
                End Select
                ' statusSimpan is reset before TryCloseForm so the form closes without the
                ' confirmation prompt, and TryCloseForm then clears bwaq.
                statusSimpan = -1
                TryCloseForm()
                Exit Sub
            End If
        Else
            UpdateItem()
        End If
        ' Updates and inserts without bwaq reload the grid and reset the form here.
        RefreshAfterSave()
        ' When NewItemTarget matches this literal, it is reassigned and the form closes after the
        ' refresh.
        If AppSettings.NewItemTarget = "" Then
            AppSettings.NewItemTarget = ""
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Despite the button's name, this deletes the loaded item. It requires the role check, CanDelete,
    ''' and two usage lookups on the item id, either of which blocks deletion when above zero, and
    ''' then asks for confirmation.
    ''' </summary>
    Private Sub CopyButton_Click(sender As Object, e As EventArgs) Handles _copyButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("POSISI DEMO") Then
            MsgBox("Maaf, anda tidak dapat melakukan Penghapusan data", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("POSISI DEMO") Then
            MsgBox("Maaf, anda tidak dapat melakukan Penghapusan data, 'pelajari job desc anda'", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' First usage lookup keyed on the item id. Its result is compared with 0 through late
        ' binding, and any value above 0 blocks the delete.
        strSQL = "" & Val(_itemIdLabel.Text)
        If koneksi.byob(strSQL) > 0 Then
            MsgBox("Maaf, anda tidak dapat melakukan Penghapusan data, karna sudah groupID online/fix/Up", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Second usage lookup, also keyed only on the item id, which blocks the delete the same
        ' way.
        strSQL = "" & Val(_itemIdLabel.Text)
        If koneksi.byob(strSQL) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only a Yes answer reaches DeleteItem, and the grid is reloaded right after.
        If MsgBox("Hapus data ini?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteItem()
            RefreshAfterDelete()
        End If
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles _cancelButton.Click
        CancelEditing()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles _closeButton.Click
        TryCloseForm()
    End Sub

    ''' <summary>
    ''' Reloads the grid with a literal filter instead of AppSettings.DefaultFilter, which the other
    ''' reloads use.
    ''' </summary>
    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles _refreshButton.Click
        LoadItems("")
    End Sub

#Region "open Picture"
    ''' <summary>
    ''' Setting ImageLocation makes the PictureBox load the file, which gives it an Image.
    ''' InsertItem and UpdateItem then re-read the file at this path.
    ''' </summary>
    Private Sub ImagePathTextBox_DoubleClick(sender As Object, e As EventArgs) Handles _imagePathTextBox.DoubleClick
        _imagePathTextBox.Text = AppSettings.BrowseImage(Me)
        _itemPictureBox.ImageLocation = _imagePathTextBox.Text
    End Sub

    ''' <summary>
    ''' Delete clears both the picture and the path, so the next save sends DBNull as the image. F1
    ''' browses exactly like a double-click.
    ''' </summary>
    Private Sub ImagePathTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles _imagePathTextBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                _itemPictureBox.Image = Nothing
                _imagePathTextBox.Clear()
            Case Keys.F1
                _imagePathTextBox.Text = AppSettings.BrowseImage(Me)
                _itemPictureBox.ImageLocation = _imagePathTextBox.Text
        End Select
    End Sub
#End Region

#Region "combo popup"
    ''' <summary>
    ''' F2 adds the typed text as a new list entry when LookupEntryExists returns False, then rebinds and opens
    ''' the list. F5 only rebinds. The combo's designer Tag and Name are passed through, so renaming
    ''' or retagging a combo changes what is sent.
    ''' </summary>
    Private Sub Combo_KeyDown(sender As Object, e As KeyEventArgs) Handles _unitComboBox.KeyDown, _subCategoryComboBox.KeyDown, _categoryComboBox.KeyDown, _brandComboBox.KeyDown, _supplierComboBox.KeyDown, _statusComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                ' sender is an Object, so Text, Tag, Name and DroppedDown are reached through late
                ' binding at run time.
                If Trim(sender.Text) = "" Then
                    MsgBox("Maaf,cek dulu dalam daftar, jika belum ada tambahkan" & sender.Name, MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' LookupEntryExists receives the combo's Tag and trimmed text. A new entry is
                ' written through WriteAuditLog with the same two values, then the combo is
                ' rebound and opened to show it.
                If Not AppSettings.LookupEntryExists(sender.Tag, Trim(sender.Text)) Then
                    WriteAuditLog(sender.Tag, Trim(sender.Text))
                    MsgBox(sender.Text & "berhasil dimasukkan.", MsgBoxStyle.Information)
                    BindLookupCombo(CType(sender, ComboBox), "" & sender.Name & "")
                    sender.DroppedDown = True
                    Exit Sub
                End If
                ' When the entry already exists, nothing is written and the user only gets a
                ' message.
                MsgBox(sender.Name & "", MsgBoxStyle.Information)
            Case Keys.F5
                BindLookupCombo(CType(sender, ComboBox), "" & sender.Name & "")
                sender.DroppedDown = True
        End Select
    End Sub
#End Region

    Private Sub Control_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _nameTextBox.KeyPress, _codeTextBox.KeyPress, _unitComboBox.KeyPress, _subCategoryComboBox.KeyPress, _categoryComboBox.KeyPress, _brandComboBox.KeyPress, _supplierComboBox.KeyPress, _statusComboBox.KeyPress, _activeCheckBox.KeyPress, _imagePathTextBox.KeyPress, _barcodeTextBox.KeyPress
        ' Enter moves focus forward by sending a Tab keystroke, which gives form-style navigation
        ' through the fields.
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' On Enter a blank box is set to "0" before focus moves on. Because IZIN_pack is one field for
    ''' all six boxes, the '.' allowance follows whichever box is being typed in, and only the check
    ''' on the current box's text resets it.
    ''' </summary>
    Private Sub Numeric_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _modelTextBox.KeyPress, _depthTextBox.KeyPress, _widthTextBox.KeyPress, _costTextBox.KeyPress, _batchTextBox.KeyPress, _maxStockTextBox.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If Trim(sender.Text) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{tab}")
        End If
        ' Backspace always passes unchanged, so a user can still delete characters.
        If e.KeyChar <> ChrW(Keys.Back) Then
            If Not sender.Text.Contains("") Then
                IZIN_pack = False
            End If
            ' Only one '.' is accepted. Every other character must pass IsNumericKey, and a rejected key
            ' is replaced by a null character, so nothing is inserted.
            If e.KeyChar = "."c And Not IZIN_pack Then
                IZIN_pack = True
            ElseIf Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
                ' A null KeyChar cancels the keystroke, and nothing is inserted.
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' There is no '.' branch here, so only characters that IsNumericKey accepts reach the box.
    ''' </summary>
    Private Sub DigitsOnly_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _minStockTextBox.KeyPress
        ' Enter moves to the next field, but unlike the decimal boxes a blank value is not
        ' replaced with 0.
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{tab}")
        End If
        If e.KeyChar <> ChrW(Keys.Back) Then
            If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focusing a combo opens its list and selects the first item when none is chosen, so the combo
    ''' passes the SelectedIndex check in SaveButton_Click unless the user changes it. An empty list
    ''' is left as it is and later fails that check.
    ''' </summary>
    Private Sub Combo_Enter(sender As Object, e As EventArgs) Handles _unitComboBox.Enter, _subCategoryComboBox.Enter, _categoryComboBox.Enter, _brandComboBox.Enter, _supplierComboBox.Enter, _statusComboBox.Enter
        If sender.Items.Count > 0 Then
            sender.DroppedDown = True
            If sender.SelectedIndex = -1 Then
                sender.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only in add mode, choosing a supplier copies its text into the brand and status combos.
    ''' </summary>
    Private Sub SupplierComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _supplierComboBox.SelectedIndexChanged
        If statusSimpan = 1 Then
            _brandComboBox.Text = _supplierComboBox.Text
            _statusComboBox.Text = _supplierComboBox.Text
        End If
    End Sub

    ''' <summary>
    ''' In add mode, while supplier and brand show the same text, every change to the model box is
    ''' copied into the batch box.
    ''' </summary>
    Private Sub ModelTextBox_TextChanged(sender As Object, e As EventArgs) Handles _modelTextBox.TextChanged
        If statusSimpan = 1 Then
            If _supplierComboBox.Text = _brandComboBox.Text Then
                _batchTextBox.Text = _modelTextBox.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' On leaving the brand combo in add mode, matching supplier and brand texts clear the width
    ''' and depth boxes. The Validating event is never cancelled, so focus still moves on.
    ''' </summary>
    Private Sub BrandComboBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _brandComboBox.Validating
        If statusSimpan = 1 Then
            If _supplierComboBox.Text = _brandComboBox.Text Then
                _widthTextBox.Text = ""
                _depthTextBox.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows an information message, then asks Yes/No. Only Yes opens the file dialog, and the
    ''' import itself runs in ImportFileDialog_FileOk.
    ''' </summary>
    Private Sub ImportMenuItem_Click(sender As Object, e As EventArgs) Handles _importMenuItem.Click
        MsgBox("Impor data dengan format yang sudah ada.", MsgBoxStyle.Information)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _importFileDialog.Filter = "Excel|*.xlsx;*.xlsx;*.xls;*.xlsm"
            _importFileDialog.FileName = ""
            _importFileDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads the chosen file into ds1 and loads two metadata sets. dsColumns has one row per sheet
    ''' column, giving the column name, quote marker and surrounding text. dsFixed lists extra
    ''' columns with fixed values. Column 0 of each sheet row is the key: 0 inserts, above 0
    ''' updates, and rows with negative keys are skipped and counted nowhere.
    ''' </summary>
    Private Sub ImportFileDialog_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _importFileDialog.FileOk
        Dim ds1 As New DataSet
        ds1.Clear()
        koneksi.FillFromConnection("", ds1, "" & _importFileDialog.FileName & "")
        Dim inserted As Integer = 0
        Dim updated As Integer = 0
        Dim dsColumns As New DataSet
        strSQL = ""
        koneksi.FillDataSet(strSQL, dsColumns)
        Dim dsFixed As New DataSet
        strSQL = ""
        koneksi.FillDataSet(strSQL, dsFixed)
        Dim columns As String = ""
        ' Starts at row 1 because dsColumns row 0 describes the key column, which only the update
        ' statement uses.
        For i As Integer = 1 To dsColumns.Tables(0).Rows.Count - 1
            columns = columns & dsColumns.Tables(0).Rows(i)("") & ""
        Next
        For i As Integer = 0 To dsFixed.Tables(0).Rows.Count - 1
            columns = columns & dsFixed.Tables(0).Rows(i)("") & ""
        Next
        columns = columns & ""
        Dim setList As String = ""
        Dim separator As String = ""
        For r As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            Dim key As Object = ds1.Tables(0).Rows(r)(0)
            If key = 0 Then
                Dim values As String = ""
                ' Insert values follow the sheet's column count, so dsColumns needs at least as
                ' many rows as the sheet has columns.
                For c As Integer = 1 To ds1.Tables(0).Columns.Count - 1
                    ' Each cell is wrapped by its metadata row's text around SqlValue. Example: a
                    ' text column cell O'Neil becomes O''Neil, a blank numeric cell becomes NULL,
                    ' and 12.50 becomes 12.5.
                    values = values & dsColumns.Tables(0).Rows(c)("") & SqlValue(dsColumns.Tables(0).Rows(c)(""), ds1.Tables(0).Rows(r)(c)) & dsColumns.Tables(0).Rows(c)("") & ""
                Next
                For f As Integer = 0 To dsFixed.Tables(0).Rows.Count - 1
                    values = values & dsFixed.Tables(0).Rows(f)("") & ""
                Next
                ' After the fixed values, the branch number is added last, so every imported row
                ' belongs to AppSettings.BranchNo.
                values = values & "" & AppSettings.BranchNo
                strSQL = "" & columns & "" & values & ""
                koneksi.ExecuteNonQuery(strSQL)
                inserted = inserted + 1
            ElseIf key > 0 Then
                setList = ""
                separator = ""
                For c As Integer = 1 To dsColumns.Tables(0).Rows.Count - 1
                    ' Every column except the last gets trailing text after its value, which keeps
                    ' the final column from ending with an extra piece.
                    If c <> dsColumns.Tables(0).Rows.Count - 1 Then
                        setList = setList & separator & dsColumns.Tables(0).Rows(c)("") & "" & dsColumns.Tables(0).Rows(c)("") & SqlValue(dsColumns.Tables(0).Rows(c)(""), ds1.Tables(0).Rows(r)(c)) & dsColumns.Tables(0).Rows(c)("") & ""
                    Else
                        setList = setList & separator & dsColumns.Tables(0).Rows(c)("") & "" & dsColumns.Tables(0).Rows(c)("") & SqlValue(dsColumns.Tables(0).Rows(c)(""), ds1.Tables(0).Rows(r)(c)) & dsColumns.Tables(0).Rows(c)("")
                    End If
                Next
                ' The closing part pairs dsColumns row 0 with the key cell in column 0, so each
                ' update is aimed at the item whose key the sheet gives.
                strSQL = "" & setList & "" & dsColumns.Tables(0).Rows(0)("") & "" & dsColumns.Tables(0).Rows(0)("") & SqlValue(dsColumns.Tables(0).Rows(0)(""), ds1.Tables(0).Rows(r)(0)) & dsColumns.Tables(0).Rows(0)("")
                koneksi.ExecuteNonQuery(strSQL)
                updated = updated + 1
            End If
        Next
        ' Shows how many rows were inserted and how many were updated, then reloads the grid with
        ' the default filter.
        MsgBox("" & inserted & "" & updated, MsgBoxStyle.Information)
        LoadItems(AppSettings.DefaultFilter)
    End Sub

#Region "Txt_enter"
    ''' <summary>
    ''' Restores white when a field loses focus, undoing the highlight from Field_Enter. Both
    ''' handlers list the same ten controls.
    ''' </summary>
    Private Sub Field_Leave(sender As Object, e As EventArgs) Handles _nameTextBox.Leave, _modelTextBox.Leave, _depthTextBox.Leave, _widthTextBox.Leave, _costTextBox.Leave, _priceTextBox.Leave, _barcodeTextBox.Leave, _batchTextBox.Leave, _minStockTextBox.Leave, _maxStockTextBox.Leave
        sender.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub Field_Enter(sender As Object, e As EventArgs) Handles _nameTextBox.Enter, _modelTextBox.Enter, _depthTextBox.Enter, _widthTextBox.Enter, _costTextBox.Enter, _priceTextBox.Enter, _barcodeTextBox.Enter, _batchTextBox.Enter, _minStockTextBox.Enter, _maxStockTextBox.Enter
        sender.BackColor = System.Drawing.Color.Aquamarine
    End Sub
#End Region

    ''' <summary>
    ''' Loads the clicked row and switches to row-selected state: Edit and Copy are enabled, while
    ''' Add and Save are disabled until a reset.
    ''' </summary>
    Private Sub ItemGridView_Click(sender As Object, e As EventArgs) Handles _itemGridView.Click
        If _itemGridView.GetSelectedRows().Length <> 0 Then
            LoadFocusedRow()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _copyButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the row and enters edit mode after the CanEdit check.
    ''' </summary>
    Private Sub ItemGridView_DoubleClick(sender As Object, e As EventArgs) Handles _itemGridView.DoubleClick
        If _itemGridView.GetSelectedRows().Length <> 0 Then
            LoadFocusedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("POSISI DEMO") Then
                MsgBox("Maaf, anda tidak dapat melakukan Perubahan data", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' CanEdit is checked after the row is loaded, so a refused edit still leaves the row's
            ' values shown in the details area.
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            BeginEditItem()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as a click, so keyboard navigation also loads rows. Each key release runs
    ''' LoadFocusedRow, including its price query.
    ''' </summary>
    Private Sub ItemGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles _itemGridView.KeyUp
        If _itemGridView.GetSelectedRows().Length <> 0 Then
            LoadFocusedRow()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _copyButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' F1 shows the "nomor spj" value of the focused row even though ConfigureGridColumns hides
    ''' that column.
    ''' </summary>
    Private Sub ItemGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles _itemGridView.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                MsgBox(_itemGridView.GetFocusedRowCellValue("nomor spj"), MsgBoxStyle.OkOnly)

        End Select

    End Sub

    ''' <summary>
    ''' Opens the grid options with the same layout key that LoadItems restores, so saved changes
    ''' come back on the next load.
    ''' </summary>
    Private Sub GridOptionsMenuItem_Click(sender As Object, e As EventArgs) Handles _gridOptionsMenuItem.Click
        AppSettings.ShowGridMenu(_itemGridView, "Tgl_assessment1", Me)
    End Sub

    ''' <summary>
    ''' If the save dialog is cancelled, nothing is written. SingleFilePageByPage writes the whole
    ''' grid to one workbook file.
    ''' </summary>
    Private Sub ExportMenuItem_Click(sender As Object, e As EventArgs) Handles _exportMenuItem.Click
        Dim dialog As New SaveFileDialog
        dialog.Filter = ""
        If dialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        Dim options As New XlsxExportOptions()
        options.ExportMode = XlsxExportMode.SingleFilePageByPage
        _itemGridView.ExportToXlsx(dialog.FileName, options)
    End Sub
End Class
