''' <summary>
''' Lets the user search records with two text boxes and hand one of them back to the ReceiptFields
''' form. Each change in either box builds a query from both texts and bfsy on ReceiptFields, fills
''' the shared DataSet through DataAccess3, and reloads the grid. Pressing Enter in a box or in the
''' grid, or clicking the save button, leads to CommitSelectedRow. When AppSettings.bvyk is
''' "GUDANG", that method copies the current row into ReceiptFields controls and closes this form.
''' Edited rows are checked so their payment terms, less the grace period, do not fall below the
''' row's angka value.
''' </summary>
Public Class ItemEntryForm
    ''' <summary>
    ''' Reused by every search; RefreshGrid clears it before each fill, so it holds only the rows of
    ''' the latest query.
    ''' </summary>
    Dim ds As New DataSet
    Dim dataAccess As New DataAccess3
    Dim StrQuery As String
    ''' <summary>
    ''' Despite its name, this is wired to FormClosed, so it runs after the form has closed and then
    ''' disposes it.
    ''' </summary>
    Private Sub ItemEntryForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub
    Private Sub ItemEntryForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The case of TextBox5 follows AppSettings.bwcn: "KET1" forces upper case, "KET2" forces
        ' lower case, and any other value leaves the casing unchanged.
        Select Case UCase(AppSettings.bwcn)
            Case "KET1"
                TextBox5.CharacterCasing = CharacterCasing.Upper
            Case "KET2"
                TextBox5.CharacterCasing = CharacterCasing.Lower
        End Select
        ' The start text is used once and then cleared, so later openings begin empty; the caret
        ' goes after it so typing continues the text.
        TextBox5.Text = AppSettings.LookupStartText
        TextBox5.Select(TextBox5.Text.Length, 0)
        AppSettings.LookupStartText = ""
        ' Refreshes explicitly, because TextChanged fires only when the start text differs from
        ' what the box already held.
        RefreshGrid()
    End Sub
    Public Sub RefreshGrid()
        _dataGrid.Rows.Clear()
        ds.Clear()
        ' Single quotes in both search texts are doubled so they can sit inside quoted literals of
        ' the query. bfsy passes through Val, so "12abc" gives 12 and blank text gives 0.
        StrQuery = "" & Replace(TextBox5.Text, "'", "''") & "" & Replace(_nameTextBox.Text, "'", "''") & "" & CStr(Val(My.Forms.ReceiptFields.bfsy.Text)) & ""
        dataAccess.FillDataSet(StrQuery, ds)
        ' Grid row baris is added and filled from data row baris, so the grid keeps the query's
        ' order. Some grid columns take a differently named source column, e.g. tanggal_rekanan is
        ' filled from Aktif.
        For baris = 0 To ds.Tables(0).Rows.Count - 1
            Me._dataGrid.Rows.Add()
            Me._dataGrid.Item("id_lokasi", baris).Value = ds.Tables(0).Rows(baris).Item("id_lokasi")
            Me._dataGrid.Item("nama_lokasi", baris).Value = ds.Tables(0).Rows(baris).Item("Kode_Rekanan")
            Me._dataGrid.Item("nama_rekanan", baris).Value = ds.Tables(0).Rows(baris).Item("nama_rekanan")
            Me._dataGrid.Item("no_telepon", baris).Value = ds.Tables(0).Rows(baris).Item("no_telepon")
            Me._dataGrid.Item("alamat", baris).Value = ds.Tables(0).Rows(baris).Item("alamat")
            Me._dataGrid.Item("id_basket", baris).Value = ds.Tables(0).Rows(baris).Item("id_basket")
            Me._dataGrid.Item("status", baris).Value = ds.Tables(0).Rows(baris).Item("status")
            Me._dataGrid.Item("id_terapi", baris).Value = ds.Tables(0).Rows(baris).Item("id_terapi")
            Me._dataGrid.Item("tanggal_rekanan", baris).Value = ds.Tables(0).Rows(baris).Item("Aktif")
            Me._dataGrid.Item("tanggal_efektif", baris).Value = ds.Tables(0).Rows(baris).Item("tanggal_efektif")
            Me._dataGrid.Item("KODE_PENYEIMBANG", baris).Value = ds.Tables(0).Rows(baris).Item("KODE_PENYEIMBANG")
            Me._dataGrid.Item("penyeimbang", baris).Value = ds.Tables(0).Rows(baris).Item("Nominal_Penyeimbang")
            Me._dataGrid.Item("nominal_penyeimbang", baris).Value = ds.Tables(0).Rows(baris).Item("Hari")
            Me._dataGrid.Item("Grace_Periode", baris).Value = ds.Tables(0).Rows(baris).Item("grace_periode")
        Next
        _dataGrid.AutoResizeColumns()
        _dataGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        _totalLabel.Text = "Jumlah Data : " + CStr(_dataGrid.Rows.Count)
    End Sub
    Public Sub CommitSelectedRow()
        ' With no rows there is no current row to copy, so nothing happens and the form stays
        ' open.
        If _dataGrid.Rows.Count = 0 Then
            Exit Sub
        End If
        ' For any other bvyk value, nothing is copied and the form stays open.
        If AppSettings.bvyk = "GUDANG" Then
            My.Forms.ReceiptFields.bfvh.Text = CStr(_dataGrid.CurrentRow.Cells("id_lokasi").Value)
            My.Forms.ReceiptFields.bfvj.Text = CStr(_dataGrid.CurrentRow.Cells("nama_lokasi").Value)
            My.Forms.ReceiptFields.bfxt.Text = CStr(_dataGrid.CurrentRow.Cells("Pajak").Value)
            My.Forms.ReceiptFields.bfvp.Text = CStr(_dataGrid.CurrentRow.Cells("Penyeimbang").Value)
            My.Forms.ReceiptFields.bfvg.Text = CStr(_dataGrid.CurrentRow.Cells("nominal_penyeimbang").Value)
            ' Val turns a blank or non-numeric Hari into "0" instead of copying the raw text.
            My.Forms.ReceiptFields.bfvn.Text = CStr(Val(_dataGrid.CurrentRow.Cells("Hari").Value))
            My.Forms.ReceiptFields.bfve.Text = CStr(_dataGrid.CurrentRow.Cells("tanggal_efektif").Value)
            My.Forms.ReceiptFields.bfwf.Text = CStr(_dataGrid.CurrentRow.Cells("tanggal_rekanan").Value)
            My.Forms.ReceiptFields.bfwe.Text = CStr(_dataGrid.CurrentRow.Cells("Kodel").Value)
            ' Focus is sent to bfvp before closing, so the user continues on ReceiptFields.
            My.Forms.ReceiptFields.bfvp.Focus()
            Me.Close()

        End If
    End Sub

    Private Sub DataGrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _dataGrid.CellDoubleClick

    End Sub

    Private Sub DataGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles _dataGrid.KeyDown
        If e.KeyCode = Keys.Enter Then
            CommitSelectedRow()
        End If
    End Sub
    Private Sub DataGrid_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _dataGrid.CellEndEdit
        ' Example: syarat_pembayaran 30 and grace_periode 5 give 25; if angka is 30, then 25 < 30,
        ' so the edit is rejected.
        If Math.Round(Val(_dataGrid.CurrentRow.Cells("syarat_pembayaran").Value) - Val(_dataGrid.CurrentRow.Cells("grace_periode").Value), 3) < Val(_dataGrid.CurrentRow.Cells("angka").Value) Then
            MsgBox("Terms Of Payment Tidak Boleh Lebih Kecil Dari Tipe Top  ", MsgBoxStyle.Information)
            ' Resetting to 0 also means this row no longer counts in the save button's
            ' positive-terms check.
            _dataGrid.CurrentRow.Cells("syarat_pembayaran").Value = 0
            Exit Sub
        End If
    End Sub
    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles _saveButton.Click
        Dim tmpcekADAATAUTIDAK As Boolean
        tmpcekADAATAUTIDAK = False
        ' Saving requires at least one row with syarat_pembayaran above 0; rows at 0 or below are
        ' not counted.
        For baris = 0 To _dataGrid.Rows.Count - 1
            If Me._dataGrid.Item("syarat_pembayaran", baris).Value > 0 Then
                tmpcekADAATAUTIDAK = True
            End If
        Next
        If tmpcekADAATAUTIDAK = False Then
            MsgBox("Tidak Ada Data Terapi Yang Disimpan", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Commits the current row, which need not be one of the rows that passed the check.
        CommitSelectedRow()
    End Sub

    Private Sub SearchText_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox5.TextChanged, _nameTextBox.TextChanged
        RefreshGrid()
    End Sub

    Private Sub SearchText_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress, _nameTextBox.KeyPress
        ' Enter in either box: one result is committed at once, several results move focus to the
        ' grid, and no results move focus to the next control.
        If Asc(e.KeyChar) = 13 Then
            Dim JumlahBaris As Integer
            JumlahBaris = _dataGrid.Rows.Count
            Select Case JumlahBaris
                Case 1
                    _dataGrid.Focus()
                    _dataGrid.Rows(0).Selected = True
                    CommitSelectedRow()
                ' Case 1 is matched first, so this case covers two or more rows.
                Case Is > 0
                    _dataGrid.Focus()
                Case 0
                    SendKeys.Send("{TAB}")
            End Select
        End If
    End Sub

    Private Sub SearchText_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown, _nameTextBox.KeyDown
        ' The Down arrow moves focus into the grid, so a row can be picked there and committed
        ' with Enter.
        If e.KeyCode = Keys.Down Then
            _dataGrid.Focus()
        End If
    End Sub

    Private Sub btnkeluar_Click(sender As System.Object, e As System.EventArgs) Handles btnkeluar.Click
        Me.Close()
    End Sub

End Class
