' The group E screens against the SQL Server stand-in (db/E_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupETests

    ' Runs a SQL text with its values as parameters @p0, @p1, ...
    Private Shared Sub Exec(sql As String, ParamArray values As Object())
        Dim db As New DataAccess3
        db.SetCommand(sql, CType(CommandType.Text, CommandKind))
        For i As Integer = 0 To values.Length - 1
            db.AddParameter("@p" & i, SqlDataType.NVarChar, values(i), ParamDirection.Input, True)
        Next
        db.ExecuteCommand()
    End Sub

    Private Shared Function Rows(sql As String) As DataRowCollection
        Dim ds As New DataSet
        Call New DataAccess3().FillDataSet(sql, ds)
        Return ds.Tables(0).Rows
    End Function

    Private Shared Function Open(Of T As Form)(screen As T) As T
        screen.Show()
        Application.DoEvents()
        Return screen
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

    ' Raises a control's own event as a user's action would (OnDoubleClick, OnKeyDown, ...).
    Private Shared Sub Raise(target As Control, handler As String, e As EventArgs)
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ' The plain grid inside a grid control.
    Private Shared Function Inner(grid As Control) As DataGridView
        Return grid.Controls.OfType(Of DataGridView)().Single()
    End Function

    ' Gives the signed-in user every right on code.
    Private Shared Sub Allow(code As String)
        AppSettings.UserId = "tester"
        Exec("DELETE FROM UserRights WHERE UserId = N'tester' AND RightCode = @p0", code)
        Exec("INSERT INTO UserRights (UserId, RightCode, CanOpen, CanAdd, CanEdit, CanDelete) VALUES (N'tester', @p0, 1, 1, 1, 1)", code)
    End Sub

    <Fact>
    Public Sub RecordEditorForm4_ListsTheCodesAndSavesAddedAndEditedRows()
        Exec("DELETE FROM utl_codeTable")
        Exec("INSERT INTO utl_codeTable (ikey, itenSP, ido_rate, ikhuyenmai, iorder, idrug) VALUES (N'K1', N'Paracetamol', N'5', 0, 1, 1)")
        Exec("INSERT INTO utl_codeTable (ikey, itenSP, ido_rate, ikhuyenmai, iorder, idrug) VALUES (N'K2', N'Hidden', N'5', 0, 2, 0)")
        Dim screen = Open(New RecordEditorForm4)
        Assert.Equal(1, screen._recordsGrid.Rows.Count)
        Assert.Equal("K1 Paracetamol", screen._recordsGrid.Rows(0).Cells("icol_amopro_rQ").Value)

        ' A row added and saved is inserted; the loaded row, once edited, is updated.
        screen._addButton.PerformClick()
        Dim added = screen._recordsGrid.Rows(1)
        added.Cells("ikey").Value = "K3"
        added.Cells("itenSP").Value = "Aspirin"
        added.Cells("ido_rate").Value = "10"
        screen._recordsGrid.Rows(0).Cells("itenSP").Value = "Paracetamol 500"
        screen._recordsGrid.Rows(0).Cells("iindex_rQ").Value = "update"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())

        Assert.Equal("Paracetamol 500", Rows("SELECT itenSP FROM utl_codeTable WHERE ikey = 'K1'")(0)(0))
        Dim row = Rows("SELECT itenSP, ido_rate, iorder, idrug FROM utl_codeTable WHERE ikey = 'K3'")(0)
        Assert.Equal("Aspirin", row("itenSP"))
        Assert.Equal(2, CInt(row("iorder")))
        Assert.Equal(1, CInt(row("idrug")))
        screen._searchBox.Text = "K3"
        Assert.Equal(1, screen._recordsGrid.Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm5_AddsEditsAndDeletesTheCitiesOfTheClient()
        Exec("DELETE FROM CityMaster")
        Exec("INSERT INTO CityMaster (Label1, [ఇంగ్లీష్ పేరు], [స్థితి], Description, [ఈ రోజు], UserId) VALUES (N'', N'Other client', 1, N'', 1, 9)")
        AppSettings.ActiveClient = "4"
        Allow("Permission")
        Dim screen = Open(New RecordEditorForm5)
        Assert.Equal(0, screen._gridView.RowCount)

        screen._newButton.PerformClick()
        screen._nameTextBox.Text = "Hyderabad"
        screen._descriptionTextBox.Text = "Capital"
        screen._codeTextBox.Text = "500"
        screen._saveButton.PerformClick()
        Assert.Equal(1, screen._gridView.RowCount)
        Assert.Equal("Hyderabad", screen._gridView.GetRowCellValue(0, "ఇంగ్లీష్ పేరు"))
        Assert.Equal(500, CInt(screen._gridView.GetRowCellValue(0, "ఈ రోజు")))

        ' Double-clicking the row opens it for editing; the save updates it.
        screen._gridView.FocusedRowHandle = 0
        Raise(Inner(screen._dataGrid), "OnDoubleClick", EventArgs.Empty)
        screen._nameTextBox.Text = "Secunderabad"
        screen._saveButton.PerformClick()
        Assert.Equal("Secunderabad", screen._gridView.GetRowCellValue(0, "ఇంగ్లీష్ పేరు"))
        Assert.Equal(2, Rows("SELECT Id FROM CityMaster").Count)

        screen._gridView.FocusedRowHandle = 0
        Raise(Inner(screen._dataGrid), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen._deleteButton.PerformClick())
        Assert.Equal(0, screen._gridView.RowCount)
        Assert.Equal(1, Rows("SELECT Id FROM CityMaster").Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm5_RefusesAnAddWithoutTheRight()
        AppSettings.UserId = "nobody"
        Dim screen = Open(New RecordEditorForm5)
        Answering(DialogResult.OK, Sub() screen._newButton.PerformClick())
        Assert.False(screen._saveButton.Enabled)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm7_SearchesTheCategorysFormsAndSavesTheirDescriptions()
        Exec("DELETE FROM master_forms")
        Exec("INSERT INTO master_forms (mcode, name, spec, category) VALUES (N'F01', N'Invoice', N'', N'3')")
        Exec("INSERT INTO master_forms (mcode, name, spec, category) VALUES (N'F02', N'Receipt', N'', N'3')")
        Exec("INSERT INTO master_forms (mcode, name, spec, category) VALUES (N'F03', N'Invoice', N'', N'4')")
        AppSettings.tvdoctype = "3"
        Dim screen = Open(New RecordEditorForm7)
        Assert.Equal(2, screen.datagrid.Rows.Count)
        screen.txtautoname.Text = "Inv"
        Assert.Equal(1, screen.datagrid.Rows.Count)

        screen.datagrid.Rows(0).Cells("spec").Value = "Sales invoice"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())
        Assert.Equal("Sales invoice", Rows("SELECT spec FROM master_forms WHERE mcode = 'F01'")(0)(0))
        Assert.Equal("", Rows("SELECT spec FROM master_forms WHERE mcode = 'F03'")(0)(0))
        screen.Close()
    End Sub
End Class
