' Builds and edits one group of entry rows inside the StoresTable of the LabelSetE form, where the
' group key is a Storesid equal to that form's current StoresGrid row count. On load, LoadData
' rebuilds the group from LineCountBox, fills in blank Empid values from other rows, and binds the
' grid filtered to that group. Edits write straight into the shared table, and a fill-down handler
' copies the focused cell to the rows below it.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Public Class GridForm
    Dim DS As New DataSet
    Dim trans As New DataAccess3
    Dim Sql As String
    ''' <summary>
    ''' Once the form has closed, it is disposed, so the next use of My.Forms creates a fresh
    ''' instance and Load runs again.
    ''' </summary>
    Private Sub AddEvt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
    Private Sub STOCK_MANAGEMENT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadData()
        ' LoadData closes the window when there is no line count; the closed window is disposed.
        If Me.IsDisposed Then Exit Sub
        _gridView.Focus()
        _gridView.FocusedRowHandle = 0
        _gridView.FocusedColumn = _gridView.Columns("Empid")
    End Sub

    Public Sub LoadData()

        ' Rows left from an earlier opening under the same Storesid are removed first, so the
        ' group is rebuilt from scratch.
        If My.Forms.LabelSetE.StoresTable.Select("Storesid=" & My.Forms.LabelSetE.StoresGrid.Rows.Count).Count > 0 Then
            For Each dltstkdr As DataRow In (My.Forms.LabelSetE.StoresTable.Select("Storesid=" & My.Forms.LabelSetE.StoresGrid.Rows.Count))
                dltstkdr.Delete()
            Next
        End If

        Dim filter As String

        ' DataTable.Select skips deleted rows by default, so after the loop above this test finds
        ' none and the rebuild runs.
        If My.Forms.LabelSetE.StoresTable.Select("Storesid=" & My.Forms.LabelSetE.StoresGrid.Rows.Count).Count <= 0 Then

            If AppSettings.LineInsert = "True" Then
                Dim cntainer As Integer
                cntainer = Val(My.Forms.LabelSetE.LineCountBox.Text)

                If cntainer = 0 Then
                    Me.Close()
                    Exit Sub
                End If

                ' The text minus one is coerced to a number, so a count of 3 runs i from 0 to 2
                ' and appends three blank rows, each tagged with the current Storesid and voucher
                ' type.
                For i As Integer = 0 To Val(My.Forms.LabelSetE.LineCountBox.Text - 1)
                    My.Forms.LabelSetE.StoresTable.Rows.Add()
                    My.Forms.LabelSetE.StoresTable.Rows(My.Forms.LabelSetE.StoresTable.Rows.Count - 1)("Storesid") = My.Forms.LabelSetE.StoresGrid.Rows.Count
                    My.Forms.LabelSetE.StoresTable.Rows(My.Forms.LabelSetE.StoresTable.Rows.Count - 1)("Vouchertype") = My.Forms.LabelSetE.VoucherTypeBox.Text
                    My.Forms.LabelSetE.StoresTable.Rows(My.Forms.LabelSetE.StoresTable.Rows.Count - 1)("Empid") = ""
                    My.Forms.LabelSetE.StoresTable.Rows(My.Forms.LabelSetE.StoresTable.Rows.Count - 1)("Empname") = ""
                    My.Forms.LabelSetE.StoresTable.Rows(My.Forms.LabelSetE.StoresTable.Rows.Count - 1)("Address") = ""
                    My.Forms.LabelSetE.StoresTable.Rows(My.Forms.LabelSetE.StoresTable.Rows.Count - 1)("Mobileno") = ""
                    ' Today's date is stored as text in the same dd-MMM-yyyy pattern the grid
                    ' column displays.
                    My.Forms.LabelSetE.StoresTable.Rows(My.Forms.LabelSetE.StoresTable.Rows.Count - 1)("Dateofown") = Date.Now.ToString("dd-MMM-yyyy")
                    My.Forms.LabelSetE.StoresTable.Rows(My.Forms.LabelSetE.StoresTable.Rows.Count - 1)("Escno") = ""
                Next

            End If

            _grid.DataSource = My.Forms.LabelSetE.StoresTable

        End If

        ' Each group row with a blank Empid is matched against the whole table, walking from the
        ' last row upward. It takes the Empid of the first row with the same trimmed Empname and a
        ' non-blank Empid. For example, if rows 4 and 9 share a name with ids A and B, B wins.
        For Each stcklrow As DataRow In My.Forms.LabelSetE.StoresTable.Select("Storesid=" & My.Forms.LabelSetE.StoresGrid.Rows.Count)
            If Trim((stcklrow("empid"))) = "" Then
                For qz = My.Forms.LabelSetE.StoresTable.Rows.Count - 1 To 0 Step -1
                    If Trim(stcklrow("Empname")) = Trim(My.Forms.LabelSetE.StoresTable.Rows(qz)("Empname")) Then
                        If Trim(My.Forms.LabelSetE.StoresTable.Rows(qz)("empid")) <> "" Then
                            stcklrow("empid") = My.Forms.LabelSetE.StoresTable.Rows(qz)("empid")
                            Exit For
                        End If
                    End If
                Next
            End If
        Next

        _grid.DataSource = My.Forms.LabelSetE.StoresTable

        filter = "Storesid=" & My.Forms.LabelSetE.StoresGrid.Rows.Count

        With _gridView

            ' Filtering on Storesid shows only this group, even though the grid is bound to the
            ' entire shared table.
            .Columns("Storesid").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(filter)
            .Columns("Empid").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            .Columns("Dateofown").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            .Columns("Dateofown").DisplayFormat.FormatString = "dd-MMM-yyyy"
            .Columns("Vouchertype").Visible = False
            .Focus()

            .FocusedRowHandle = 0
        End With
    End Sub


    ''' <summary>
    ''' Escape disposes the form at once. Enter sends a Tab keystroke and then puts focus on the OK
    ''' button.
    ''' </summary>
    Private Sub btnAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Escape : Me.Dispose()
            Case Keys.Enter
                SendKeys.Send("{TAB}")
                _okButton.Focus()
        End Select
    End Sub
    Private Sub CLOSE_BUTTON_CLICK(ByVal sender1 As Object, ByVal e1 As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closing is enough here, because edits already sit in the shared table.
    ''' </summary>
    Private Sub SHOW_BUTTON_CLICK(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fill-down works only for Empid, Empname, Address and Dateofown. It copies the focused cell's
    ''' value to each row from the focused row through the last view row. With focus on row 2 of 5,
    ''' rows 2, 3 and 4 receive the value.
    ''' </summary>
    Private Sub SHOW_EDIT_FORM_CLICK(ByVal sender As Object, ByVal e As EventArgs)


        Dim p As String = _gridView.FocusedColumn.FieldName
        If p = "Empid" Then

            Dim m As Integer = _gridView.FocusedRowHandle
            For i = m To _gridView.RowCount - 1
                _gridView.SetRowCellValue(i, "Empid", _gridView.GetFocusedRowCellValue("Empid"))
            Next

        ElseIf p = "Empname" Then
            Dim m As Integer = _gridView.FocusedRowHandle
            For i = m To _gridView.RowCount - 1
                _gridView.SetRowCellValue(i, "Empname", _gridView.GetFocusedRowCellValue("Empname"))
            Next
        ElseIf p = "Address" Then
            Dim m As Integer = _gridView.FocusedRowHandle
            For i = m To _gridView.RowCount - 1
                _gridView.SetRowCellValue(i, "Address", _gridView.GetFocusedRowCellValue("Address"))
            Next
        ElseIf p = "Dateofown" Then
            Dim m As Integer = _gridView.FocusedRowHandle
            For i = m To _gridView.RowCount - 1
                _gridView.SetRowCellValue(i, "Dateofown", _gridView.GetFocusedRowCellValue("Dateofown"))
            Next
        End If
    End Sub

End Class
