' The data access against the SQL Server stand-in: a command that fails leaves empty results, and
' the screens go on with them.
<Collection("Database")>
Public Class DataAccessTests

    <Fact>
    Public Sub AFailingCommandLeavesEmptyResults()
        Dim cls As New DataAccess3
        cls.NewCommand("sp_no_such_procedure", CommandKind.StoredProcedure)
        cls.AddParameter("@StoreID", SqlDataType.varchar, "ST02", ParamDirection.Input, True)
        cls.ExecuteCommand()
        cls.ExecuteNonQuery("UPDATE no_such_table SET a = 1")
        Assert.Null(cls.ExecuteScalar("SELECT a FROM no_such_table"))
        Dim ds As New DataSet
        cls.FillDataSet("SELECT a FROM no_such_table", ds)
        Assert.Equal(0, ds.Tables(0).Rows.Count)
    End Sub
End Class
