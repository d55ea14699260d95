''' <summary>
''' Shows the utl_codeTable rows whose key-plus-name starts with the search text and whose idrug is
''' 1, and lets the user add and edit them in the grid before writing them back through stored
''' procedures. The hidden iindex_rQ cell holds each row's state: "temp" for unchanged, "add" for
''' new, "update" for edited. The form's Load and every search-text change call LoadData, which
''' rebuilds the grid. AddRow appends a row tagged "add", CellEndEdit retags a row after editing,
''' and SaveRows sends each row according to its tag and then resets the tag. The ds and ee objects
''' are shared by all these steps.
''' </summary>
Public Class RecordEditorForm4
    ''' <summary>
    ''' DataSet reused by every LoadData call; it is cleared before each query so rows from an
    ''' earlier search are dropped.
    ''' </summary>
    Dim ds As DataSet = New DataSet
    ''' <summary>
    ''' Single data-access object used for all commands; each stored-procedure call must run init,
    ''' then its add calls, then update, in that order.
    ''' </summary>
    Dim ee As DataAccess3 = New DataAccess3
    Dim sSQL As String
    Dim flagEmSP As Integer = -1
    Dim irowPRO As String

    Public Sub LoadData()
        ds.Clear()
        ' The trimmed search text has its single quotes doubled and is followed by % for a prefix
        ' match, so typing "ab'c " gives LIKE 'ab''c%'. An empty box gives LIKE '%', which lists
        ' every idrug = 1 row.
        sSQL = "SELECT rowID,ikey,itenSP,ikey + ' ' + itenSP AS f_code, ido_rate,ikhuyenmai," & _
                "iorder,idrug FROM utl_codeTable WHERE (ikey + ' ' + itenSP) LIKE '" & Replace(Trim(Me._searchBox.Text), "'", "''") & "%' AND idrug = 1 ORDER BY iorder ASC"

        ee.load(sSQL, ds)
        ' The grid is emptied first so that grid row i lines up with data-table row i in the loop
        ' below.
        Me._recordsGrid.Rows.Clear()
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Me._recordsGrid.Rows.Add()
            Me._recordsGrid.Rows(i).Cells("rowID").Value = ds.Tables(0).Rows(i)("rowID")
            Me._recordsGrid.Rows(i).Cells("ikey").Value = ds.Tables(0).Rows(i)("ikey")
            Me._recordsGrid.Rows(i).Cells("itenSP").Value = ds.Tables(0).Rows(i)("itenSP")
            ' f_code is the key and name joined by a space, so key "A1" with name "Pen" shows as
            ' "A1 Pen".
            Me._recordsGrid.Rows(i).Cells("icol_amopro_rQ").Value = ds.Tables(0).Rows(i)("f_code")
            Me._recordsGrid.Rows(i).Cells("ido_rate").Value = ds.Tables(0).Rows(i)("ido_rate")
            ' The query keeps only idrug = 1, so every loaded row puts 1 in this column.
            Me._recordsGrid.Rows(i).Cells("idvt_kho_xuat").Value = ds.Tables(0).Rows(i)("idrug")
            Me._recordsGrid.Rows(i).Cells("iorder").Value = ds.Tables(0).Rows(i)("iorder")
            ' "temp" marks a freshly loaded row as unchanged, and SaveRows skips it.
            Me._recordsGrid.Rows(i).Cells("iindex_rQ").Value = "temp"
        Next
    End Sub
    ''' <summary>
    ''' Runs the given SQL and adds a blank entry followed by column index 1 of each result row.
    ''' Existing items are not removed, so calling it again appends to the list. It also overwrites
    ''' the shared sSQL field.
    ''' </summary>
    Public Sub FillComboBox(ByVal cb_rQ As System.Windows.Forms.ComboBox, ByVal sqlText As String)
        Dim dsl As DataSet = New DataSet
        dsl.Clear()
        sSQL = sqlText
        ee.load(sSQL, dsl)
        cb_rQ.Items.Add("")
        For i As Integer = 0 To dsl.Tables(0).Rows.Count - 1
            cb_rQ.Items.Add(dsl.Tables(0).Rows(i).Item(1))
        Next
        dsl.Dispose()
    End Sub
    Public Sub SaveRows()
        For i As Integer = 0 To Me._recordsGrid.Rows.Count - 1
            Dim check As Object = Me._recordsGrid.Rows(i).Cells("iindex_rQ").Value
            ' A row saved through this branch is retagged "update". Saving again without any edits
            ' therefore sends the same row through the second procedure.
            If (check = "add") Then
                ee.init("sp_TXNOTA_CCDC_RQUOTE_DEL", CommandKind.StoredProcedure)
                ee.add("@isrowid", SqlDataType.varchar, Me._recordsGrid.Rows(i).Cells("ikey").Value, ParamDirection.Input, True)
                ee.add("@ikey", SqlDataType.varchar, Me._recordsGrid.Rows(i).Cells("itenSP").Value, ParamDirection.Input, True)
                ee.add("@icol_amopro", SqlDataType.varchar, Me._recordsGrid.Rows(i).Cells("icol_amopro_rQ").Value, ParamDirection.Input, True)
                ee.add("@ido_rate", SqlDataType.varchar, Me._recordsGrid.Rows(i).Cells("ido_rate").Value, ParamDirection.Input, True)
                ee.add("@ikhuyenmai", SqlDataType.Bool, Me._recordsGrid.Rows(i).Cells("idvt_kho_xuat").Value, ParamDirection.Input, True)
                ' Val reads the leading number of the text and gives 0 if there is none, so "3a"
                ' sends 3 and "" sends 0.
                ee.add("@iorder", SqlDataType.int, Val(Me._recordsGrid.Rows(i).Cells("iorder").Value), ParamDirection.Input, True)
                ee.update()
                Me._recordsGrid.Rows(i).Cells("iindex_rQ").Value = "update"
            ElseIf (check = "update") Then
                ee.init("sp_TXNOTA_CCDC_RQUOTE_UPD", CommandKind.StoredProcedure)
                ee.add("@rowID", SqlDataType.varchar, Me._recordsGrid.Rows(i).Cells("ikey").Value, ParamDirection.Input, True)
                ee.add("@ikey", SqlDataType.varchar, Me._recordsGrid.Rows(i).Cells("itenSP").Value, ParamDirection.Input, True)
                ee.add("@itenSP", SqlDataType.varchar, Me._recordsGrid.Rows(i).Cells("icol_amopro_rQ").Value, ParamDirection.Input, True)
                ee.add("@ido_rate", SqlDataType.varchar, Me._recordsGrid.Rows(i).Cells("ido_rate").Value, ParamDirection.Input, True)
                ee.add("@idrug", SqlDataType.Bool, Me._recordsGrid.Rows(i).Cells("idvt_kho_xuat").Value, ParamDirection.Input, True)
                ee.add("@iorder", SqlDataType.int, Val(Me._recordsGrid.Rows(i).Cells("iorder").Value), ParamDirection.Input, True)
                ' The idvt_kho_xuat cell feeds two parameters here: @idrug as Bool and @ikhuyenmai
                ' as an int through Val.
                ee.add("@ikhuyenmai", SqlDataType.int, Val(Me._recordsGrid.Rows(i).Cells("idvt_kho_xuat").Value), ParamDirection.Input, True)
                ee.update()
                ' Resetting the tag to "temp" keeps the row out of later saves until it is edited
                ' again.
                Me._recordsGrid.Rows(i).Cells("iindex_rQ").Value = "temp"
            End If
        Next
        ' The message appears after the loop whether or not any row was sent.
        MsgBox("Dữ liệu đã được lưu", MsgBoxStyle.Information)
    End Sub
    Public Sub AddRow()
        Me._recordsGrid.Rows.Add()
        ' The "begin-push" sentinel in rowID marks a row that came from AddRow and not from the
        ' database, and CellEndEdit reads it to keep such a row tagged "add".
        Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("rowID").Value = "begin-push"
        Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("ikey").Value = ""
        Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("itenSP").Value = ""
        Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("icol_amopro_rQ").Value = ""
        Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("ido_rate").Value = ""
        Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("idvt_kho_xuat").Value = True
        ' iorder is the row count after adding, so a row appended to a grid of 4 rows gets 5.
        Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("iorder").Value = Me._recordsGrid.Rows.Count
        Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("iindex_rQ").Value = "add"
        Me._recordsGrid.Focus()
        If Me._recordsGrid.Rows.Count > 0 Then
            Me._recordsGrid.Rows(Me._recordsGrid.Rows.Count - 1).Cells("ikey").Selected = True
        End If
    End Sub

    Public Sub ShowHelp()

    End Sub
    Private Sub RecordEditorForm4_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub _addButton_Click(sender As System.Object, e As System.EventArgs) Handles _addButton.Click
        AddRow()
    End Sub

    Private Sub _helpButton_Click(sender As System.Object, e As System.EventArgs) Handles _helpButton.Click
        ShowHelp()
    End Sub

    Private Sub _saveButton_Click(sender As System.Object, e As System.EventArgs) Handles _saveButton.Click
        SaveRows()
    End Sub

    Private Sub _closeButton_Click(sender As System.Object, e As System.EventArgs) Handles _closeButton.Click
        Me.Close()
    End Sub

    Private Sub _recordsGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles _recordsGrid.KeyDown
        ' These keys give the grid the same actions as the buttons: F5 adds, F6 and Delete call
        ' ShowHelp, and F12 saves.
        Select Case e.KeyCode
            Case Keys.F5
                AddRow()
            Case Keys.F6, Keys.Delete
                ShowHelp()
            Case Keys.F12
                SaveRows()
        End Select
    End Sub

    Private Sub _recordsGrid_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _recordsGrid.CellEndEdit
        ' The test uses CurrentRow, not e.RowIndex, so it tags whichever row holds focus when the
        ' edit ends. Loaded rows hold a database rowID here and get "update", while AddRow rows
        ' keep "add".
        If (CStr(Me._recordsGrid.CurrentRow.Cells("rowID").Value) = "begin-push") Then
            Me._recordsGrid.CurrentRow.Cells("iindex_rQ").Value = "add"
        Else
            Me._recordsGrid.CurrentRow.Cells("iindex_rQ").Value = "update"
        End If
    End Sub

    Private Sub _searchBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles _searchBox.KeyPress
        ' Enter (character 13) is sent on as a Tab key to move focus out of the box. Searching
        ' does not wait for Enter, because TextChanged already reloads.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub RecordEditorForm4_FormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        ' The grid is queried and rebuilt again while the form is closing.
        LoadData()
    End Sub

    Private Sub _searchBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles _searchBox.TextChanged
        ' Each keystroke re-runs the query and rebuilds the grid, which drops any unsaved "add" or
        ' "update" rows.
        LoadData()
    End Sub

    Private Sub _addButton_MouseHover(sender As System.Object, e As System.EventArgs) Handles _addButton.MouseHover
    End Sub

    Private Sub _helpButton_MouseHover(sender As System.Object, e As System.EventArgs) Handles _helpButton.MouseHover
    End Sub

    Private Sub Button_MouseLeave(sender As System.Object, e As System.EventArgs) Handles _helpButton.MouseLeave, _addButton.MouseLeave
    End Sub

    Private Sub _recordsGrid_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _recordsGrid.CellEnter
        ' Reads the column name of the cell just entered and matches it against the literal names
        ' below.
        Dim iString As String = Me._recordsGrid.Columns(Me._recordsGrid.CurrentCell.ColumnIndex).Name
        Select Case (iString)
            Case "False"
            Case "True"
        End Select
    End Sub

    Private Sub _recordsGrid_CellLeave(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _recordsGrid.CellLeave

    End Sub
End Class
