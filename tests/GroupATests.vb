' Group A's screens against the SQL Server stand-in (db/A_group.sql): each screen is opened under Xvfb,
' filled in and its buttons pressed as a user would, and the result read back from the screen or the database.
<Collection("Database")>
Partial Public Class GroupATests
    Private ReadOnly _db As SqlServerFixture

    Public Sub New(db As SqlServerFixture)
        _db = db
        AppSettings.UserId = "A1"
    End Sub

    Private Function Query(sql As String) As DataTable
        Dim t As New DataTable
        Using a As New SqlClient.SqlDataAdapter(sql, _db.ConnectionString)
            a.Fill(t)
        End Using
        Return t
    End Function

    Private Sub Run(sql As String)
        Using c As New SqlClient.SqlConnection(_db.ConnectionString)
            c.Open()
            Call New SqlClient.SqlCommand(sql, c).ExecuteNonQuery()
        End Using
    End Sub

    Private Sub Grant(code As String)
        Run("DELETE FROM UserRights WHERE UserId = 'A1' AND RightCode = '" & code & "'; INSERT INTO UserRights (UserId, RightCode, CanOpen, CanAdd, CanEdit, CanDelete) VALUES ('A1', '" & code & "', 1, 1, 1, 1)")
    End Sub

    ''' <summary>Answers the next message box with the button whose text holds answer, as a user would.</summary>
    Private Shared Sub Answer(answer As String)
        Dim t As New Timer With {.Interval = 100}
        Dim left = 50
        AddHandler t.Tick, Sub()
                               left -= 1
                               If left = 0 Then t.Stop()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then
                                       For Each b In f.Controls.OfType(Of Button)()
                                           If b.Text.Replace("&", "") = answer Then t.Stop() : b.PerformClick() : Return
                                       Next
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ' ---- CodeMaintenanceForm: the units ----

    <Fact>
    Public Sub CodeMaintenanceFormAddsEditsAndDeletesAUnit()
        AppSettings.FOUND = "5"
        Grant("btnAdd") : Grant("btnEdit") : Grant("btnDel")
        Using f As New CodeMaintenanceForm
            f.Show()
            f._addButton.PerformClick()
            f._itemTextBox.Text = "Kilogram AR"
            f._shortNameTextBox.Text = "Kilogram"
            f._nameTextBox.Text = "KG"
            f._codeTextBox.Text = "2"
            f._activeCheckBox.Checked = True
            f._saveButton.PerformClick()
            Dim unit = Query("SELECT ID, NameArab, NameEng, Code, Type, Founder, Active FROM Units WHERE Code = 'KG'").Rows(0)
            Assert.Equal("Kilogram AR", unit("NameArab"))
            Assert.Equal("Kilogram", unit("NameEng"))
            Assert.Equal(2, CInt(unit("Type")))
            Assert.Equal(5, CInt(unit("Founder")))
            ' The list shows the new unit; a click loads it and Edit saves the changed name.
            Dim row = Enumerable.Range(0, f._gridView.RowCount).First(Function(h) CStr(f._gridView.GetRowCellValue(h, "Code")) = "KG")
            f._gridView.FocusedRowHandle = row
            Raise(f._gridControl.Controls(0), "OnClick", EventArgs.Empty)
            Assert.Equal("Kilogram", f._shortNameTextBox.Text)
            f._editButton.PerformClick()
            f._shortNameTextBox.Text = "Kilo"
            f._saveButton.PerformClick()
            Assert.Equal("Kilo", Query("SELECT NameEng FROM Units WHERE ID = " & unit("ID")).Rows(0)(0))
            Assert.Equal("Kilogram AR", Query("SELECT NameArab FROM Units WHERE ID = " & unit("ID")).Rows(0)(0))
            f._gridView.FocusedRowHandle = row
            Raise(f._gridControl.Controls(0), "OnClick", EventArgs.Empty)
            Answer("Yes")
            f._deleteButton.PerformClick()
            Assert.Equal(0, Query("SELECT ID FROM Units WHERE ID = " & unit("ID")).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CodeMaintenanceFormRefusesAnAddWithoutTheRight()
        AppSettings.FOUND = "5"
        Run("DELETE FROM UserRights WHERE UserId = 'A1'")
        Using f As New CodeMaintenanceForm
            f.Show()
            Answer("OK")
            f._addButton.PerformClick()
            Assert.False(f._detailsGroupBox.Enabled)
        End Using
    End Sub
End Class
