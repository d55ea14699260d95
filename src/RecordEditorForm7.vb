''' <summary>
''' Shows the master_forms records of the AppSettings.tvdoctype category whose name contains the
''' txtautoname text, and writes every grid row back through a stored procedure. RefreshGrid clears
''' the grid and the shared DataSet dt before each query. SaveRows calls proc_forms_delete once per
''' grid row, then reloads AppSettings master forms and shows a message.
''' </summary>
Public Class RecordEditorForm7
    Dim dt As DataSet = New DataSet
    Dim db As New DataAccess3
    Dim sql As String
    Sub RefreshGrid()
        datagrid.Rows.Clear()
        dt.Clear()
        ' Single quotes in the search text are doubled so they stay inside the LIKE literal; an
        ' empty box gives '%%', which matches every name in the category.
        sql = "SELECT mcode,name,spec from master_forms where category=" + CStr(AppSettings.tvdoctype) + " and name like '%" + Trim(txtautoname.Text).Replace("'", "''") + "%'"
        db.execute_query(sql, dt)
        ' Grid rows are added in read order, so grid row i always holds table row i.
        For i As Integer = 0 To dt.Tables.Item(0).Rows.Count - 1 Step 1
            datagrid.Rows.Add()
            datagrid.Rows(i).Cells("dctitle").Value = dt.Tables.Item(0).Rows(i).Item("mcode")
            datagrid.Rows(i).Cells("name").Value = dt.Tables.Item(0).Rows(i).Item("name")
            datagrid.Rows(i).Cells("spec").Value = dt.Tables.Item(0).Rows(i).Item("spec")
        Next
    End Sub

    Sub SaveRows()
        For i As Integer = 0 To datagrid.Rows.Count - 1 Step 1
            db.initialize_stored_procedure("proc_forms_delete", CommandKind.StoredProcedure)
            ' Columns map crosswise: name goes to @code, spec to @name, and dctitle (which holds
            ' mcode) to @remark.
            db.add_parameters("@code", SqlDataType.varchar, datagrid.Rows(i).Cells("name").Value, ParamDirection.Input, True)
            db.add_parameters("@name", SqlDataType.varchar, Trim(CStr(datagrid.Rows(i).Cells("spec").Value)), ParamDirection.Input, True)
            db.add_parameters("@category", SqlDataType.varchar, AppSettings.tvdoctype, ParamDirection.Input, True)
            db.add_parameters("@remark", SqlDataType.varchar, datagrid.Rows(i).Cells("dctitle").Value, ParamDirection.Input, True)
            db.execute()
        Next
        ' The reload runs once, after all rows are written.
        AppSettings.ReloadMasterForms()
        MsgBox("กำหนดเลขที่เอกสารเรียบร้อย...", MsgBoxStyle.Information)
    End Sub


    Private Sub RecordEditorForm7_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        RefreshGrid()
    End Sub

    Private Sub txtautoname_TextChanged(sender As System.Object, e As System.EventArgs)
        RefreshGrid()
    End Sub

    Private Sub cmdaddDesign_Click(sender As System.Object, e As System.EventArgs)
        SaveRows()
    End Sub

    Private Sub cmdimport_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
End Class
