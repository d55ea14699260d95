' The lookup dialogs: each is opened from a box of a screen, as its callers open it, and the row
' picked must come back to that box (or to the value the caller reads).
<Collection("Database")>
Public Class LookupTests
    Private Const Items As String = "SELECT Code, Name FROM LookupItems ORDER BY Code"

    Shared Sub New()
        Call New DataAccess3().ExecuteNonQuery("CREATE TABLE LookupItems (Code nvarchar(10), Name nvarchar(40))")
    End Sub

    Public Sub New()
        ' The queries and typed keys the screens leave behind are cleared, so each dialog sees only its own.
        For Each field In {"LookupSource", "LookupFilter", "TextValue", "HelpValue", "SearchTable", "ItemSearchSource", "CustomerSearchSource", "ReferenceSearchSource", "Mode", "SearchKind", "LookupProcedure", "StTitle", "SearchField", "bvyj", "bvyi", "HelpTable", "LookupCaller",
                           "FirstKeyChar", "DummyVar", "TypedKey", "SearchKey", "SearchText", "SearchChar", "CariWord", "FirstKey", "bwal"}
            GetType(AppSettings).GetField(field).SetValue(Nothing, "")
        Next
        Dim db As New DataAccess3
        db.ExecuteNonQuery("DELETE FROM LookupItems")
        For Each item In {({"A1", "Apple"}), ({"B2", "Banana"}), ({"C3", "Cherry"})}
            db.SetCommand("INSERT INTO LookupItems (Code, Name) VALUES (@code, @name)", CType(CommandType.Text, CommandKind))
            db.AddParameter("@code", SqlDataType.NVarChar, item(0), ParamDirection.Input, False)
            db.AddParameter("@name", SqlDataType.NVarChar, item(1), ParamDirection.Input, False)
            db.ExecuteCommand()
        Next
    End Sub

    ' Opens the dialog from the focused box of a screen, lets pick choose a row of its list, and
    ' returns the screen.
    Private Shared Function OpenFrom(box As Control, dialog As Form, pick As Action(Of DataGridView), Optional shown As Action = Nothing) As Form
        Dim screen As New Form
        screen.Controls.Add(New TextBox With {.Name = "Other"})
        screen.Controls.Add(box)
        screen.Show()
        shown?.Invoke()
        box.Focus()
        Application.DoEvents()
        PickIn(dialog, pick, Sub() dialog.ShowDialog())
        Return screen
    End Function

    ' Runs open, which shows the dialog, and lets pick choose a row of the dialog's list.
    Private Shared Sub PickIn(dialog As Form, pick As Action(Of DataGridView), open As Action)
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Try
                                       pick(dialog.Controls.OfType(Of DataGridView)().Single())
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   If dialog.Visible Then dialog.Close()
                               End Sub
        timer.Start()
        open()
        If failure IsNot Nothing Then Throw failure
    End Sub

    Private Shared Sub PickRow(grid As DataGridView, index As Integer)
        grid.CurrentCell = grid.Rows(index).Cells(0)
        grid.FindForm().AcceptButton.PerformClick()
    End Sub

    <Theory>
    <InlineData("ItemLookupForm", "LookupSource")>
    <InlineData("GroupLookupForm", "LookupFilter")>
    <InlineData("HelpForm", "TextValue")>
    <InlineData("AddressLookupForm", "HelpValue")>
    <InlineData("SearchLookupForm", "SearchTable")>
    <InlineData("ItemSearchForm", "ItemSearchSource")>
    <InlineData("NhanKhachHang", "CustomerSearchSource")>
    <InlineData("ReferenceSearchForm", "ReferenceSearchSource")>
    <InlineData("CatalogSearchForm", "Mode")>
    <InlineData("PersonSearchForm", "SearchKind")>
    <InlineData("DriverLookupForm", "LookupProcedure")>
    <InlineData("List_Data_Master", "StTitle")>
    <InlineData("PickerFormB", "SearchField")>
    <InlineData("cisv", "bvyj")>
    <InlineData("citf", "bvyi")>
    Public Sub EachLookupRunsItsCallersQueryAndHandsThePickToTheBox(dialog As String, query As String)
        GetType(AppSettings).GetField(query).SetValue(Nothing, Items)
        Dim box As New TextBox
        Dim screen = OpenFrom(box, CType(Activator.CreateInstance(GetType(AppSettings).Assembly.GetType(dialog)), Form), Sub(grid) PickRow(grid, 2))
        Assert.Equal("C3", box.Text)
        Assert.Equal("", screen.Controls("Other").Text)
        screen.Close()
    End Sub

    <Fact>
    Public Sub LookupFormRunsLookupQueryAndHandsThePickToTheBox()
        AppSettings.LookupQuery = Items
        Dim box As New TextBox
        Dim dialog As New LookupForm
        OpenFrom(box, dialog, Sub(grid)
                                  grid.CurrentCell = grid.Rows(2).Cells(0)
                                  grid.Rows(2).Selected = True
                                  dialog.ApplySelection()
                              End Sub).Close()
        Assert.Equal("C3", box.Text)
    End Sub

    <Fact>
    Public Sub ALookupOpenedFromAScreenHandsItsPickBackToThatScreen()
        Call New DataAccess3().ExecuteNonQuery("DELETE FROM T_Code_Master; INSERT INTO T_Code_Master (Code_Type, Code_Name) VALUES (N'Transport_Place_A3', N'Jakarta'), (N'Transport_Place_A3', N'Surabaya'), (N'Other', N'Bandung'); " &
            "DELETE FROM UserRights WHERE UserId = N'picker'; INSERT INTO UserRights (UserId, RightCode, CanOpen, CanAdd, CanEdit, CanDelete) VALUES (N'picker', N'Master Detail_Insert', 1, 1, 1, 1), (N'picker', N'Master Detail_Update', 1, 1, 1, 1)")
        AppSettings.UserId = "picker"
        Using screen As New Transport_Information
            screen.Show()
            screen.NewButton.PerformClick()
            screen.SourceTextBox.Focus()
            Application.DoEvents()
            ' F1 in the place box lists the places of its kind; the second is picked.
            PickIn(MyServices2.Forms.citf, Sub(grid) PickRow(grid, 1),
                   Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(screen.SourceTextBox, {New KeyEventArgs(Keys.F1)}))
            Assert.Equal("Surabaya", screen.SourceTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheTypedKeyFiltersTheListAndOkTakesTheOnlyRowLeft()
        AppSettings.LookupSource = Items
        AppSettings.FirstKeyChar = "an"
        Dim shown As Integer
        Dim box As New TextBox
        OpenFrom(box, New ItemLookupForm, Sub(grid)
                                              shown = grid.Rows.Count
                                              grid.FindForm().AcceptButton.PerformClick()
                                          End Sub).Close()
        Assert.Equal(1, shown)
        Assert.Equal("B2", box.Text)
    End Sub

    <Fact>
    Public Sub AProcedureNameRunsAsTheQuery()
        Call New DataAccess3().ExecuteNonQuery("CREATE PROCEDURE SP_Lookup_Items AS " & Items)
        AppSettings.LookupProcedure = "SP_Lookup_Items"
        Dim box As New TextBox
        OpenFrom(box, New AgencyLookupForm, Sub(grid) PickRow(grid, 0)).Close()
        Assert.Equal("A1", box.Text)
    End Sub

    <Fact>
    Public Sub AGridTakesThePickIntoItsCurrentCell()
        AppSettings.SearchKind = Items
        Dim grid As New DataGridView With {.AllowUserToAddRows = False}
        grid.Columns.Add("Code", "Code")
        grid.Rows.Add(2)
        Dim screen = OpenFrom(grid, New NumberSearchForm, Sub(list) PickRow(list, 1), Sub() grid.CurrentCell = grid.Rows(1).Cells(0))
        Assert.Equal("B2", grid.Rows(1).Cells(0).Value)
        Assert.Null(grid.Rows(0).Cells(0).Value)
        screen.Close()
    End Sub

    <Fact>
    Public Sub HelpLookupKeepsThePickInLookupResultForItsScreen()
        AppSettings.HelpTable = Items
        AppSettings.LookupResult = ""
        Dim box As New TextBox
        OpenFrom(box, New HelpLookupForm, Sub(grid) PickRow(grid, 1)).Close()
        Assert.Equal("B2", AppSettings.LookupResult)
        Assert.Equal("B2", box.Text)
    End Sub

    <Fact>
    Public Sub AssetLookupKeepsThePickInSelectedAssetId()
        AppSettings.LookupCaller = Items
        AppSettings.SelectedAssetId = ""
        OpenFrom(New TextBox, New AssetLookupForm, Sub(grid) PickRow(grid, 0)).Close()
        Assert.Equal("A1", AppSettings.SelectedAssetId)
    End Sub

    <Fact>
    Public Sub ClosingWithoutAPickLeavesTheBox()
        AppSettings.HelpTable = Items
        AppSettings.LookupResult = ""
        Dim box As New TextBox With {.Text = "typed"}
        OpenFrom(box, New HelpLookupForm, Sub(grid) grid.FindForm().Close()).Close()
        Assert.Equal("typed", box.Text)
        Assert.Equal("", AppSettings.LookupResult)
    End Sub
End Class
