''' <summary>
''' A lookup dialog that loads rows into a grid and passes the chosen row back to another form. On
''' load it records the control returned by LookupScreen.FocusedBox, then LoadData picks a query by
''' AppSettings.Mode, fills dsList through _DAO and relabels the columns for two modes. The key,
''' cell and button handlers all lead to ApplySelection. For known modes it copies fields of the
''' current row into RecordFields; for any other mode it hands the first cell to the recorded
''' control. It then closes the form, and closing disposes it.
''' </summary>
Public Class LookupForm

    Dim dsList As New DataSet
    Dim _DAO As New DataAccess3
    Dim _Statement As String
    Dim _caller As Control

    Sub LoadData()
        Select Case AppSettings.Mode
            Case "R1_F_H_TR_PT", "R1_F_H_TR_PT_JP"
                dsList.Clear()
                ' Single quotes in the search text are doubled so they stay inside the SQL
                ' literals. Empty boxes give '%%', which matches any non-null value.
                Me._Statement = "SELECT * FROM SC_R1_H WHERE  PASSP_NO LIKE '%" & Replace(Trim(_txtName.Text), "'", "''") & "%' AND PASS_NUM LIKE '%" & Replace(Trim(_txtSearch.Text), "'", "''") & "%'"
            Case "R1_F_H_TR_PT_JP_WRK"
                dsList.Clear()
                Me._Statement = ""
            Case Else
                dsList.Clear()
                Me._Statement = AppSettings.LookupQuery
        End Select

        ' Each branch clears dsList first, so a new search replaces the rows instead of adding to
        ' them. Tables(0) requires GetDS to leave at least one table.
        _DAO.GetDS(Me._Statement, dsList)
        dgStock.DataSource = dsList.Tables(0).DefaultView
        Select Case AppSettings.Mode
            Case "R1_F_H_TR_PT", "R1_F_H_TR_PT_JP"
                ' These column names must be in the query result, or Columns(name) gives Nothing
                ' and setting a property on it throws.
                dgStock.Columns("PASS_NUM").Visible = False
                dgStock.Columns("SER_DATE").HeaderText = "Kodu :"
                dgStock.Columns("SER_NUM").HeaderText = "Seriya"
                dgStock.Columns("ID").Visible = False
                dgStock.Columns("PASSP_NO").HeaderText = "Ad, Soyad"
                dgStock.Columns("CUST_TIN").HeaderText = "VÖEN"
        End Select

        dgStock.AutoResizeColumns()
        dgStock.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        ' The count is refreshed on every load; three matches show "Tapıldı : 3".
        _lblStatus.Text = "Tapıldı : " + CStr(dgStock.Rows.Count)
    End Sub

    Sub ApplySelection()
        ' With no row or several rows selected, nothing happens and the form stays open. The
        ' values come from CurrentRow, so it is expected to be the selected row.
        If dgStock.SelectedRows.Count = 1 Then

            Select Case AppSettings.Mode

                Case "R1_F_H_TR_PT"

                    ' CStr throws if a column holds DBNull.
                    My.Forms.RecordFields.txtPassNum.Text = CStr(dgStock.Item("PASS_NUM", dgStock.CurrentRow.Index).Value)
                    My.Forms.RecordFields.txtPassId.Text = CStr(dgStock.Item("ID", dgStock.CurrentRow.Index).Value)
                    My.Forms.RecordFields.txtSerDate.Text = CStr(dgStock.Item("SER_DATE", dgStock.CurrentRow.Index).Value)
                    My.Forms.RecordFields.txtSerNum.Text = CStr(dgStock.Item("SER_NUM", dgStock.CurrentRow.Index).Value)

                    Me.Close()
                Case "R1_F_H_TR_PT_JP_WRK"

                    My.Forms.RecordFields.txtWrkId.Text = CStr(dgStock.Item("ID", dgStock.CurrentRow.Index).Value)
                    My.Forms.RecordFields.txtWrkSerNum.Text = CStr(dgStock.Item("SER_NUM", dgStock.CurrentRow.Index).Value)
                    My.Forms.RecordFields.txtWrkSerDate.Text = CStr(dgStock.Item("SER_DATE", dgStock.CurrentRow.Index).Value)

                    Me.Close()
                Case "STDRC"

                    My.Forms.RecordFields.txtStdrcId.Text = CStr(dgStock.Item("ID", dgStock.CurrentRow.Index).Value)
                    My.Forms.RecordFields.txtStdrcSerNum.Text = CStr(dgStock.Item("SER_NUM", dgStock.CurrentRow.Index).Value)
                    My.Forms.RecordFields.txtStdrcTin.Text = CStr(dgStock.Item("CUST_TIN", dgStock.CurrentRow.Index).Value)

                    Me.Close()
                Case Else

                    ' In other modes only the first column's value goes back, to the control
                    ' captured at load.
                    LookupScreen.HandBackTo(_caller, dgStock.CurrentRow.Cells(0).Value)

                    Me.Close()

            End Select

        End If

    End Sub

    Private Sub LookupForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This is captured once, before the first query, and used by ApplySelection's default
        ' branch.
        _caller = LookupScreen.FocusedBox(Me)
        Call LoadData()

    End Sub

    Private Sub btn_UpDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If dgStock.Rows.Count > 0 Then
            ' Selecting row 0 lets ApplySelection pass its one-row check.
            dgStock.Rows(0).Selected = True
            ApplySelection()
        End If
    End Sub

    Private Sub DoAction2(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ApplySelection()
    End Sub

    Private Sub dgStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ApplySelection()
        End If
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            ' Case 1 is tested first, so Is > 0 only covers two or more rows. One match is chosen
            ' at once, several move focus to the grid, and zero does nothing.
            Select Case dgStock.Rows.Count
                Case 1
                    dgStock.Focus()
                    dgStock.Rows(0).Selected = True
                    ApplySelection()
                Case Is > 0
                    dgStock.Focus()
            End Select
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Down Then
            dgStock.Focus()
        End If
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The database is queried again on every text change.
        LoadData()
    End Sub

    Private Sub CustomerFind_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing on close frees the form, so the next My.Forms access builds a new instance.
        Dispose()
    End Sub


End Class
