' The rules of AppSettings that the printed lists and the main window's period and site rest on.
' In the "Database" collection so that no other test changes the session's shared values meanwhile.
<Collection("Database")>
Public Class AppSettingsTests

    <Fact>
    Public Sub PadTextLeftAlignsByDefault()
        Assert.Equal("ab   ", AppSettings.PadText("ab", 5, False))
    End Sub

    <Fact>
    Public Sub PadTextRightAlignsNumbers()
        Assert.Equal("  1.5", AppSettings.PadText("1.5", 5, True))
    End Sub

    <Fact>
    Public Sub PadTextCutsTextLongerThanTheColumn()
        Assert.Equal("abc", AppSettings.FixLen("abcdef", 3, True))
    End Sub

    <Fact>
    Public Sub ApplyPeriodHandsThePeriodToTheScreensNames()
        AppSettings.PeriodStart = #1/1/2024#
        AppSettings.PeriodEnd = #1/31/2024#
        AppSettings.ApplyPeriod()
        Assert.Equal(#1/1/2024#, AppSettings.FromDate)
        Assert.Equal(#1/31/2024#, AppSettings.ToDate)
    End Sub

    <Fact>
    Public Sub ApplySelectionMakesTheSelectedRowTheWorkingUnit()
        Dim units As New DataTable
        units.Columns.Add("Id")
        units.Columns.Add("Name")
        units.Rows.Add("10", "North")
        units.Rows.Add("20", "South")
        AppSettings.RoleData.Tables.Clear()
        AppSettings.RoleData.Tables.Add(units)
        AppSettings.ApplySelection(1)
        Assert.Equal("20", AppSettings.CurrentUnitId)
        Assert.Equal("South", AppSettings.UnitName)
        AppSettings.RoleData.Tables.Clear()
    End Sub

End Class
