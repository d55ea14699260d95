Public Class AppSettingsTests

    <Fact>
    Public Sub PadTextLeftAlignsByDefault()
        Assert.Equal("ab   ", AppSettings.PadText("ab", 5, False))
    End Sub

    <Fact>
    Public Sub PadTextRightAlignsNumbers()
        Assert.Equal("  1.5", AppSettings.bwlk("1.5", 5, True))
    End Sub

    <Fact>
    Public Sub PadTextCutsTextLongerThanTheColumn()
        Assert.Equal("abc", AppSettings.FixLen("abcdef", 3, True))
    End Sub

    <Fact>
    Public Sub KeyFiltersLetDigitsAndBackspaceThrough()
        Assert.True(AppSettings.IsNumericKey(Asc("7"c)))
        Assert.True(AppSettings.IsDigitChar(ChrW(8)))
        Assert.False(AppSettings.IsNumberKey(Asc("a"c)))
    End Sub

    <Fact>
    Public Sub AmountToWordsSpellsWholePartAndCents()
        Assert.Equal("One Thousand Two Hundred Fifty-Four and 50/100", AppSettings.AmountToWords(1254.5D))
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
    End Sub

End Class

<Collection("Database")>
Public Class AppSettingsRightsTests
    Private ReadOnly _db As SqlServerFixture

    Public Sub New(db As SqlServerFixture)
        _db = db
        Using connection As New SqlClient.SqlConnection(db.ConnectionString)
            connection.Open()
            Call New SqlClient.SqlCommand("DELETE FROM UserRights; INSERT INTO UserRights (UserId, RightCode, CanOpen, CanAdd, CanEdit, CanDelete) VALUES ('7', 'CustomerForm', 1, 1, 0, 0)", connection).ExecuteNonQuery()
        End Using
        AppSettings.UserId = "7"
    End Sub

    <Fact>
    Public Sub ARightTheUserHasIsGranted()
        Assert.True(AppSettings.bwls("CustomerForm"))
        Assert.True(AppSettings.get_Cursor("CustomerForm"))
    End Sub

    <Fact>
    Public Sub ARightTheUserLacksIsRefused()
        Assert.False(AppSettings.CanDelete("CustomerForm"))
        Assert.False(AppSettings.CanAdd("OtherForm"))
    End Sub

    ' The store screen's New asks for the menu right, which user 7 lacks, from every role but the
    ' first (the unrestricted one), and then for the add right, which user 7 holds.
    <Fact>
    Public Sub TheFirstRoleSkipsTheMenuRightThatTheOthersNeed()
        Using connection As New SqlClient.SqlConnection(_db.ConnectionString)
            connection.Open()
            Call New SqlClient.SqlCommand("INSERT INTO UserRights (UserId, RightCode, CanOpen, CanAdd, CanEdit, CanDelete) VALUES ('7', 'MsStore', 0, 1, 0, 0); INSERT INTO MsCity (Name, ModuleID) VALUES ('Bogor', 1)", connection).ExecuteNonQuery()
        End Using
        AppSettings.ModuleID = "1"
        Dim role = MyServices2.Forms.SessionInfo.CurrentRole
        role.Items.Clear()
        role.Items.AddRange({"HO", "Branch"})
        Dim addModes As New List(Of Boolean)
        For Each index In {0, 1}
            role.SelectedIndex = index
            Using f As New CodeMaintenanceForm2
                f.Show()
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                           box.DialogResult = DialogResult.OK
                                       Next
                                   End Sub
                t.Start()
                f._newButton.PerformClick()
                t.Stop()
                addModes.Add(f._saveButton.Enabled)
            End Using
        Next
        role.Items.Clear()
        Assert.Equal({True, False}, addModes)
    End Sub
End Class
