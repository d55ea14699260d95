' The group B screens that enter the build with the main window (SessionInfo), against the SQL Server
' stand-in (db/B_group.sql). Tests.vbproj leaves this file out until SessionInfo is in the build.
<Collection("Database")>
Public Class GroupBSessionTests

    Private Shared Sub Exec(sql As String)
        Dim db As New DataAccess3
        db.SetCommand(sql, CType(CommandType.Text, CommandKind))
        db.ExecuteCommand()
    End Sub

    Private Shared Function Scalar(sql As String) As Object
        Return New DataAccess3().ExecuteScalar(sql)
    End Function

    ' Answers each message box the action shows with answer.
    Private Shared Sub Answering(answer As DialogResult, action As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                       box.DialogResult = answer
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
    End Sub

    ' Clicks the grid of a grid control, as the user picks its focused row.
    Private Shared Sub ClickGrid(grid As DevExpress.XtraGrid.GridControl)
        Dim rows = grid.Controls.OfType(Of DataGridView)().First()
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(rows, {EventArgs.Empty})
    End Sub

    ' EntryEditorForm with one contact of company 3, signed in as u1 with the rights rights gives.
    Private Shared Function OpenContacts(ParamArray rights As String()) As EntryEditorForm
        For Each table In {"tbl_Company", "tbl_Person_Master"}
            Exec("DELETE FROM " & table)
        Next
        Exec("DELETE FROM UserRights WHERE UserId = 'u1'")
        For Each code In rights
            Exec("INSERT INTO UserRights (UserId, RightCode, CanOpen, CanAdd, CanEdit, CanDelete) VALUES ('u1', '" & code & "', 1, 1, 1, 1)")
        Next
        Exec("INSERT INTO tbl_Company (cmp_ID, cmp_Abbr_TH, cmp_Active) VALUES (3, N'ACME', '1')")
        Exec("INSERT INTO tbl_Person_Master (Name, Contact, Tel, Fax, Mobile, email, Product, Type) VALUES (N'Somchai', N'Manager', N'021', N'022', N'081', N's@x.th', N'Rice', 3)")
        AppSettings.UserId = "u1"
        AppSettings.cmp = "3"
        My.Forms.SessionInfo.CurrentRole.SelectedIndex = -1
        Dim screen As New EntryEditorForm
        screen.Show()
        Application.DoEvents()
        Return screen
    End Function

    <Fact>
    Public Sub EntryEditorForm_ShowsTheChosenContactAndDeletesIt()
        Dim screen = OpenContacts("Delete customer contact(customerperson)", "Add new customer contact(customerperson)")
        Assert.Equal(1, screen.GridView.RowCount)
        screen.GridView.FocusedRowHandle = 0
        ClickGrid(screen._gridMain)
        Assert.Equal("Somchai", screen._txtTitle.Text)
        Assert.Equal("ACME", screen.cmbOwner.Text)
        Answering(DialogResult.Yes, Sub() screen._btnDelete.PerformClick())
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM tbl_Person_Master")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub EntryEditorForm_KeepsTheContactWithoutTheDeleteRight()
        Dim screen = OpenContacts("Add new customer contact(customerperson)")
        screen.GridView.FocusedRowHandle = 0
        ClickGrid(screen._gridMain)
        Answering(DialogResult.OK, Sub() screen._btnDelete.PerformClick())
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM tbl_Person_Master")))
        screen.Close()
    End Sub

End Class
