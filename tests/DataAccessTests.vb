' The data access against the SQL Server stand-in. No screen that uses DataAccess3 is in the build
' yet, so the tests make the calls CodeMaintenanceForm2.InsertRecord makes (db/MsStore.sql).
<Collection("Database")>
Public Class DataAccessTests

    <Fact>
    Public Sub SavesThroughAProcedureAndReadsBack()
        Dim cls As New DataAccess3
        cls.NewCommand("sp_MsStore_save", CommandKind.StoredProcedure)
        cls.AddParameter("@StoreID", SqlDataType.varchar, "ST01", ParamDirection.Input, True)
        cls.AddParameter("@Password", SqlDataType.varchar, "secret", ParamDirection.Input, True)
        cls.AddParameter("@ZipcodeID", SqlDataType.int, Val("12"), ParamDirection.Input, True)
        cls.AddParameter("@Address", SqlDataType.varchar, "1 Harbour Road", ParamDirection.Input, True)
        cls.AddParameter("@CityID", SqlDataType.int, Val("3"), ParamDirection.Input, True)
        ' An unset value (Nothing) is saved as NULL.
        cls.AddParameter("@ModuleID", SqlDataType.int, Nothing, ParamDirection.Input, True)
        cls.ExecuteCommand()

        Dim recordId As Object = cls.ExecuteScalar("SELECT RecordID FROM MsStore WHERE StoreID = 'ST01'")
        Assert.True(Val(recordId) > 0)
        Dim ds As New DataSet
        cls.FillDataSet("SELECT Address, ZipcodeID, CityID, ModuleID FROM MsStore WHERE RecordID = " & Val(recordId), ds)
        Dim row As DataRow = ds.Tables(0).Rows(0)
        Assert.Equal("1 Harbour Road", row("Address"))
        Assert.Equal(12, CInt(row("ZipcodeID")))
        Assert.Equal(3, CInt(row("CityID")))
        Assert.True(IsDBNull(row("ModuleID")))
    End Sub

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
        Assert.Null(cls.ExecuteScalar("SELECT RecordID FROM MsStore WHERE StoreID = 'ST02'"))
    End Sub
End Class
