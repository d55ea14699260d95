' The program's start: the sign-in (StartupForm) against the Users table of db/Start.sql, and the
' main window (SessionInfo, which is MainForm3) opening the screens of its menus as tabs.
<Collection("Database")>
Public Class StartTests

    Private Shared Function SignIn(user As String, password As String) As StartupForm
        Dim form As New StartupForm
        form.Show()
        form.Controls.Find("UserNameTextBox", True)(0).Text = user
        form.Controls.Find("PasswordTextBox", True)(0).Text = password
        CType(form.Controls.Find("SignInButton", True)(0), Button).PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub SigningInFillsTheSessionAndStartsIt()
        AppSettings.Limit1 = 0
        Using form = SignIn("admin", "admin")
            Assert.Equal("1", AppSettings.UserId)
            Assert.Equal("Administrator", AppSettings.UserRole)
            Assert.Equal("Head Office", AppSettings.CompanyName)
            Assert.Equal("B01", AppSettings.BranchCode)
            ' StartSession ran: it sets the limits first, then stops where the first commit blanks
            ' its SQL, and the sign-in shows why.
            Assert.Equal(1000, AppSettings.Limit1)
            Assert.NotEqual("", form.Controls.Find("MessageLabel", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedAndSetsNothing()
        AppSettings.UserId = Nothing
        AppSettings.Limit1 = 0
        Using form = SignIn("admin", "wrong")
            Assert.Equal("Wrong user name or password.", form.Controls.Find("MessageLabel", True)(0).Text)
        End Using
        Assert.Null(AppSettings.UserId)
        Assert.Equal(0, AppSettings.Limit1)
    End Sub

    <Fact>
    Public Sub AMenuOpensItsScreenAsATabOfTheMainWindow()
        AppSettings.UserId = "5"
        Grant("JEDA-010")
        AppSettings.UserRole = "Clerk"
        Using main As New SessionInfo
            ' Shown, as after the sign-in, so that its children open as tabs; its Load shows the sign-in too.
            main.Show()
            GetType(MainForm3).GetMethod("SearchItem07_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
            Dim child = Assert.Single(main.MdiChildren)
            Assert.IsType(Of SearchForm07)(child)
            Dim tab = Assert.Single(main.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)())
            Assert.Same(child, tab.Tag)
        End Using
    End Sub

    <Fact>
    Public Sub AMenuOpensNothingWithoutItsRight()
        AppSettings.UserId = "6"
        AppSettings.UserRole = "Clerk"
        Using main As New SessionInfo
            main.Show()
            GetType(MainForm3).GetMethod("SearchItem12_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
            Assert.Empty(main.MdiChildren)
        End Using
    End Sub
End Class
