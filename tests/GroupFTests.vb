' The group F screens against the SQL Server stand-in (db/F_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupFTests

    ' Runs a SQL text with its values as parameters @p0, @p1, ...
    Private Shared Sub Exec(sql As String, ParamArray values As Object())
        Dim db As New DataAccess3
        db.SetCommand(sql, CType(CommandType.Text, CommandKind))
        For i As Integer = 0 To values.Length - 1
            db.AddParameter("@p" & i, SqlDataType.NVarChar, values(i), ParamDirection.Input, True)
        Next
        db.ExecuteCommand()
    End Sub

    Private Shared Function Query(sql As String) As DataTable
        Dim ds As New DataSet
        Call New DataAccess3().FillDataSet(sql, ds)
        Return ds.Tables(0)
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

    <Fact>
    Public Sub RecordsForm2_SavesNewAndChangedLevelsAndReadsThemBack()
        Exec("DELETE FROM tblPosLevel")
        Exec("INSERT INTO tblPosLevel (PosLevelName, PosLevelNameLocal, LimitFrom, LimitTo) VALUES (N'B', N'BETA', 10, 20)")
        Dim screen = Open(New RecordsForm2)
        Dim grid = screen.dgvPositionLevels
        Assert.Equal(2, grid.Rows.Count)
        Assert.Equal("RecordCount:2", screen.StatusLabel.Text)

        grid.Rows(0).Cells("LimitTo").Value = "25"
        Dim added = grid.Rows.Add()
        grid.Rows(added).Cells("PosLevelNameLocal").Value = "Alpha's"
        grid.Rows(added).Cells("LimitFrom").Value = "1"
        grid.Rows(added).Cells("LimitTo").Value = "9"
        Answering(DialogResult.OK, Sub() screen.btnDelete.PerformClick())

        Dim saved = Query("SELECT PosLevelNameLocal, LimitFrom, LimitTo FROM tblPosLevel ORDER BY PosLevelNameLocal")
        Assert.Equal({"Alpha's", "BETA"}, saved.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(9D, CDec(saved.Rows(0)("LimitTo")))
        Assert.Equal(25D, CDec(saved.Rows(1)("LimitTo")))
        ' The grid is read back from the database, in name order, with the new level's key.
        Assert.Equal(3, grid.Rows.Count)
        Assert.Equal("Alpha's", grid.Rows(0).Cells("PosLevelNameLocal").Value)
        Assert.NotEqual(0, CInt(grid.Rows(0).Cells("PosLevelID").Value))
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordGridForm_SavesTheChangedRowsAndDeletesTheInactiveOnes()
        Exec("DELETE FROM tbl_Account_Project_Sub_Header")
        Exec("INSERT INTO tbl_Account_Project_Sub_Header (Account_Project_Sub_Name, Account_Project_Sub_NameCode, OrderBy, IsActive) VALUES (N'Cash', N'CS', 1, 1)")
        Exec("INSERT INTO tbl_Account_Project_Sub_Header (Account_Project_Sub_Name, Account_Project_Sub_NameCode, OrderBy, IsActive) VALUES (N'Bank', N'BK', 2, 1)")
        AppSettings.MasterTable = "Account_Project"
        Dim screen = Open(New RecordGridForm)
        Assert.Equal(2, screen._gridView.DataRowCount)

        screen._gridView.SetRowCellValue(0, "Name", "Petty Cash")
        screen._gridView.SetRowCellValue(1, "IsActive", 0)
        Answering(DialogResult.Yes, Sub() screen._saveButton.PerformClick())

        Dim saved = Query("SELECT Account_Project_Sub_Name, Account_Project_Sub_NameCode FROM tbl_Account_Project_Sub_Header")
        Assert.Equal(1, saved.Rows.Count)
        Assert.Equal("Petty Cash", saved.Rows(0)(0))
        Assert.Equal("CS", saved.Rows(0)(1))
        ' The save closes the screen and forgets the master it was opened for.
        Assert.True(screen.IsDisposed)
        Assert.Equal("", AppSettings.MasterTable)
    End Sub
End Class
