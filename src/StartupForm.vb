''' <summary>
''' The sign-in that the main window shows when it loads. It checks the user name and password
''' against the Users table (db/Start.sql), sets the session values of AppSettings from the user's
''' row, starts the main window's session and shows the main window. Cancel ends the program.
''' </summary>
Public Class StartupForm
    Inherits Form

    Friend WithEvents UserNameTextBox As New TextBox With {.Name = "UserNameTextBox", .Width = 200}
    Friend WithEvents PasswordTextBox As New TextBox With {.Name = "PasswordTextBox", .Width = 200, .UseSystemPasswordChar = True}
    Friend WithEvents SignInButton As New Button With {.Name = "SignInButton", .Text = "Sign in"}
    Friend WithEvents ExitButton As New Button With {.Name = "ExitButton", .Text = "Cancel"}
    Friend MessageLabel As New Label With {.Name = "MessageLabel", .AutoSize = True, .ForeColor = Color.Red}

    Public Sub New()
        Text = "Sign in"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        Dim layout As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .Padding = New Padding(10)}
        layout.Controls.Add(New Label With {.Text = "User name", .AutoSize = True})
        layout.Controls.Add(UserNameTextBox)
        layout.Controls.Add(New Label With {.Text = "Password", .AutoSize = True})
        layout.Controls.Add(PasswordTextBox)
        layout.Controls.Add(SignInButton)
        layout.Controls.Add(ExitButton)
        layout.Controls.Add(MessageLabel)
        layout.SetColumnSpan(MessageLabel, 2)
        Controls.Add(layout)
        AcceptButton = SignInButton
        CancelButton = ExitButton
    End Sub

    ''' <summary>
    ''' Reads the user's row through output parameters. A wrong user name or password leaves the
    ''' session as it was; an error while the session starts is shown here, and the main window
    ''' stays hidden.
    ''' </summary>
    Private Sub SignInButton_Click(sender As Object, e As EventArgs) Handles SignInButton.Click
        Dim db As New DataAccess3
        db.SetCommand("SELECT @UserId = UserId, @UserRole = UserRole, @CompanyId = CompanyId, @CompanyCode = CompanyCode, @CompanyName = CompanyName, @CompanyAddress = CompanyAddress, @CompanyPhone = CompanyPhone, @BranchId = BranchId, @BranchCode = BranchCode, @FiscalYear = FiscalYear FROM Users WHERE UserName = @UserName AND Password = @Password", CType(CommandType.Text, CommandKind))
        db.AddParameter("@UserName", SqlDataType.nvarchar, UserNameTextBox.Text, ParamDirection.Input, True)
        db.AddParameter("@Password", SqlDataType.nvarchar, PasswordTextBox.Text, ParamDirection.Input, True)
        For Each name As String In {"@UserId", "@UserRole", "@CompanyId", "@CompanyCode", "@CompanyName", "@CompanyAddress", "@CompanyPhone", "@BranchId", "@BranchCode", "@FiscalYear"}
            ' The empty text gives the output parameter its type; a user found replaces it.
            db.AddParameter(name, SqlDataType.nvarchar, "", CType(ParameterDirection.Output, ParamDirection), True)
        Next
        db.ExecuteCommand()
        If Convert.ToString(db.GetParameterValue("@UserId")) = "" Then
            MessageLabel.Text = "Wrong user name or password."
            Return
        End If
        AppSettings.UserId = Convert.ToString(db.GetParameterValue("@UserId"))
        AppSettings.UserName = UserNameTextBox.Text
        AppSettings.Password = PasswordTextBox.Text
        AppSettings.UserRole = Convert.ToString(db.GetParameterValue("@UserRole"))
        AppSettings.CompanyId = Convert.ToString(db.GetParameterValue("@CompanyId"))
        AppSettings.CompanyCode = Convert.ToString(db.GetParameterValue("@CompanyCode"))
        AppSettings.CompanyName = Convert.ToString(db.GetParameterValue("@CompanyName"))
        AppSettings.CompanyAddress = Convert.ToString(db.GetParameterValue("@CompanyAddress"))
        AppSettings.CompanyPhone = Convert.ToString(db.GetParameterValue("@CompanyPhone"))
        AppSettings.BranchId = Convert.ToString(db.GetParameterValue("@BranchId"))
        AppSettings.BranchCode = Convert.ToString(db.GetParameterValue("@BranchCode"))
        AppSettings.FiscalYear = Convert.ToString(db.GetParameterValue("@FiscalYear"))
        Try
            My.Forms.SessionInfo.StartSession()
        Catch ex As Exception
            MessageLabel.Text = ex.Message
            Return
        End Try
        My.Forms.SessionInfo.Show()
        Close()
    End Sub

    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles ExitButton.Click
        End
    End Sub
End Class
