' What the screen tests share: reaching the database the way the program does, the user's rights
' and role, showing a screen, answering its message boxes and dialogs and raising its controls' events.
Friend Module ScreenTestSupport

    ' Runs a SQL text with its values as parameters @p0, @p1, ...
    Friend Sub Exec(sql As String, ParamArray values As Object())
        Dim db As New DataAccess3
        db.SetCommand(sql, CType(CommandType.Text, CommandKind))
        For i As Integer = 0 To values.Length - 1
            db.AddParameter("@p" & i, SqlDataType.NVarChar, values(i), ParamDirection.Input, True)
        Next
        db.ExecuteCommand()
    End Sub

    ' The first table a SQL text returns.
    Friend Function Query(sql As String) As DataTable
        Dim data As New DataSet
        Call New DataAccess3().FillDataSet(sql, data)
        Return data.Tables(0)
    End Function

    ' Gives the signed-in user (AppSettings.UserId) every right on a code.
    Friend Sub Grant(code As String)
        Exec("DELETE FROM UserRights WHERE UserId = @p0 AND RightCode = @p1; INSERT INTO UserRights (UserId, RightCode, CanOpen, CanAdd, CanEdit, CanDelete) VALUES (@p0, @p1, 1, 1, 1, 1)", AppSettings.UserId, code)
    End Sub

    ' The main window's role combo with one role, the first (unrestricted) one, chosen.
    Friend Sub FirstRole()
        Dim role = My.Forms.SessionInfo.CurrentRole
        role.Items.Clear()
        role.Items.Add("HO")
        role.SelectedIndex = 0
    End Sub

    ' The handle of the first row of a grid view whose column holds value.
    Friend Function RowOf(view As DevExpress.XtraGrid.Views.Grid.GridView, column As String, value As String) As Integer
        Return Enumerable.Range(0, view.RowCount).First(Function(h) CStr(view.GetRowCellValue(h, column)) = value)
    End Function

    ' Shows a screen and lets it finish loading.
    Friend Function Open(Of T As Form)(screen As T) As T
        screen.Show()
        Application.DoEvents()
        Return screen
    End Function

    ' Answers each message box the action shows with answer, and returns their messages.
    Friend Function Answering(answer As DialogResult, action As Action) As List(Of String)
        Dim messages As New List(Of String)
        WhileRunning(Sub(timer)
                         For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.DialogResult = DialogResult.None).ToList()
                             messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                             box.DialogResult = answer
                         Next
                     End Sub, action)
        Return messages
    End Function

    ' Calls a control's protected event method (OnClick, OnKeyDown, ...) as the control would.
    Friend Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ' Hands the first modal window the action opens (a preview, an input box, a dialog) to handle.
    Friend Sub OnDialog(handle As Action(Of Form), action As Action)
        WhileRunning(Sub(timer)
                         Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                         If dialog Is Nothing Then Return
                         timer.Stop()
                         handle(dialog)
                     End Sub, action)
    End Sub

    ' Runs tick every tenth of a second while the action runs (and waits in its modal windows).
    Private Sub WhileRunning(tick As Action(Of Timer), action As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub() tick(timer)
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
    End Sub

    ' A file name in the temporary folder that no other test uses.
    Friend Function NewFile(name As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), name & Guid.NewGuid().ToString("N"))
    End Function

    ' Runs an action that opens a save or open dialog, types file into it and presses Save or Open.
    Friend Sub ChoosingFile(file As String, action As Action)
        OnDialog(Sub(dialog)
                     dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                     dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                 End Sub, action)
    End Sub

    ' The texts of the cells of a workbook's first sheet.
    Friend Function SheetCells(file As String) As List(Of String)
        Using stream = IO.File.OpenRead(file)
            Dim sheet = NPOI.SS.UserModel.WorkbookFactory.Create(stream).GetSheetAt(0)
            Return Enumerable.Range(0, sheet.LastRowNum + 1).Select(Function(r) sheet.GetRow(r)).Where(Function(r) r IsNot Nothing).SelectMany(Function(r) r.Cells.Select(Function(c) c.ToString())).ToList()
        End Using
    End Function
End Module
