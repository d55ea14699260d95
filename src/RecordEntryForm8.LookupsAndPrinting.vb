' Connects the entry fields to lookup dialogs, fills and locks fields from database queries, and
' prints reports chosen from the detail grid. Each field handler picks a lookup key from the
' control that raised the event and stores it in shared AppSettings members (TextValue, HelpValue,
' MultiHelpValue, MultiHelpFlag, DummyVar) before opening a form, so the value is already set when
' that form opens. Single-choice lookups open modally with ShowDialog. Multi-choice lookups open
' with Show as MDI children of SessionInfo. The validating handlers act only while _editMode is 1
' and share _commandText and _command for their queries. The four print handlers check the current
' grid row, ask for an option, and call PrintReport once or several times; PrintReport uses
' Stimulsoft when CriteriaName contains "InvoiceID" and Crystal Reports otherwise.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class RecordEntryForm8
    Inherits Form

    ''' <summary>
    ''' F1 opens a single-choice lookup modally and F2 opens a multi-choice list without blocking.
    ''' AddressBox2 and EmailBox have no F2 branch, so F2 does nothing on them.
    ''' </summary>
    Private Sub OnFieldKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Keys = e.KeyCode
        Select Case KeyCode
            Case Keys.F1
                'F1Key-HELP
                Select Case True
                    ' Select Case True runs only the first Case that is True, and Is compares
                    ' references, so only these exact controls respond; any other sender falls
                    ' through and nothing happens.
                    Case sender Is CodeTextBox
                        AppSettings.TextValue = "LorryNo"
                        My.Forms.HelpForm.ShowDialog()
                    Case sender Is AddressBox
                        AppSettings.TextValue = "LorryNo"
                        My.Forms.HelpForm.ShowDialog()
                    Case sender Is PhoneBox
                        AppSettings.TextValue = "dieseldrawn"
                        My.Forms.HelpForm.ShowDialog()
                    Case sender Is NoteTextBox
                        AppSettings.TextValue = "ItemID"
                        My.Forms.HelpForm.ShowDialog()
                    Case sender Is AddressBox2
                        ' Unlike the four fields above, these two set HelpValue and open
                        ' LookupForm rather than setting TextValue and opening HelpForm.
                        AppSettings.HelpValue = "MaterialID"
                        My.Forms.LookupForm.ShowDialog()
                    Case sender Is EmailBox
                        AppSettings.HelpValue = "MaterialCode"
                        My.Forms.LookupForm.ShowDialog()
                End Select
            Case Keys.F2
                'F2Key-MultiHelp
                Select Case True
                    Case sender Is CodeTextBox
                        ' Show returns at once, so the handler ends while the list stays open;
                        ' MultiHelpFlag and MdiParent are set on every press, before Show.
                        AppSettings.MultiHelpFlag = True
                        AppSettings.MultiHelpValue = "LorryNo"
                        My.Forms.MultiHelpForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.MultiHelpForm.Show()
                    Case sender Is AddressBox
                        AppSettings.MultiHelpFlag = True
                        AppSettings.MultiHelpValue = "LorryNo"
                        My.Forms.MultiHelpForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.MultiHelpForm.Show()
                    Case sender Is PhoneBox
                        AppSettings.MultiHelpFlag = True
                        AppSettings.MultiHelpValue = "dieseldrawn"
                        My.Forms.MultiHelpForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.MultiHelpForm.Show()
                    Case sender Is NoteTextBox
                        AppSettings.MultiHelpFlag = True
                        AppSettings.MultiHelpValue = "ItemID"
                        My.Forms.MultiHelpForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.MultiHelpForm.Show()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same control-to-key mapping as the F1 branch, so the lookup opens as soon as the
    ''' field gets focus. The mapping is written out in four handlers, and a change to one must be
    ''' copied to the others to keep them alike.
    ''' </summary>
    Private Sub OnFieldEnter(ByVal sender As Object, ByVal e As EventArgs)
        Select Case True
            Case sender Is CodeTextBox
                AppSettings.TextValue = "LorryNo"
                My.Forms.HelpForm.ShowDialog()
            Case sender Is AddressBox
                AppSettings.TextValue = "LorryNo"
                My.Forms.HelpForm.ShowDialog()
            Case sender Is PhoneBox
                AppSettings.TextValue = "dieseldrawn"
                My.Forms.HelpForm.ShowDialog()
            Case sender Is NoteTextBox
                AppSettings.TextValue = "ItemID"
                My.Forms.HelpForm.ShowDialog()
            Case sender Is AddressBox2
                AppSettings.HelpValue = "MaterialID"
                My.Forms.LookupForm.ShowDialog()
            Case sender Is EmailBox
                AppSettings.HelpValue = "MaterialCode"
                My.Forms.LookupForm.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Runs the same mapping again when focus leaves the field, so the dialog opens on leave as
    ''' well as on enter.
    ''' </summary>
    Private Sub OnFieldLeave(ByVal sender As Object, ByVal e As EventArgs)
        Select Case True
            Case sender Is CodeTextBox
                AppSettings.TextValue = "LorryNo"
                My.Forms.HelpForm.ShowDialog()
            Case sender Is AddressBox
                AppSettings.TextValue = "LorryNo"
                My.Forms.HelpForm.ShowDialog()
            Case sender Is PhoneBox
                AppSettings.TextValue = "dieseldrawn"
                My.Forms.HelpForm.ShowDialog()
            Case sender Is NoteTextBox
                AppSettings.TextValue = "ItemID"
                My.Forms.HelpForm.ShowDialog()
            Case sender Is AddressBox2
                AppSettings.HelpValue = "MaterialID"
                My.Forms.LookupForm.ShowDialog()
            Case sender Is EmailBox
                AppSettings.HelpValue = "MaterialCode"
                My.Forms.LookupForm.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' sender is typed Object, so Text is resolved late at run time. VB And does not short-circuit,
    ''' so both conditions are always evaluated.
    ''' </summary>
    Private Sub OnFieldKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) And sender.Text <> "" Then
            ' Text of only spaces passes the <> "" test but trims to "", so "  " is replaced with
            ' "Value1". An empty Text skips this whole block.
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = "Value1"
            End If
            SendKeys.Send("Keys1")
        End If

        ' And binds tighter than Or, so this tests A-Z (65-90), a-z (97-122) or 0-9 (48-57); for
        ' example 'b' is 98 and passes, while '-' is 45 and does not.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            ' The typed character is stored before the dialog opens. e.Handled stays False, so
            ' after the modal dialog closes the character still goes into the field.
            AppSettings.DummyVar = e.KeyChar
            Select Case True
                Case sender Is CodeTextBox
                    AppSettings.TextValue = "LorryNo"
                    My.Forms.HelpForm.ShowDialog()
                Case sender Is AddressBox
                    AppSettings.TextValue = "LorryNo"
                    My.Forms.HelpForm.ShowDialog()
                Case sender Is PhoneBox
                    AppSettings.TextValue = "dieseldrawn"
                    My.Forms.HelpForm.ShowDialog()
                Case sender Is NoteTextBox
                    AppSettings.TextValue = "ItemID"
                    My.Forms.HelpForm.ShowDialog()
                Case sender Is AddressBox2
                    AppSettings.HelpValue = "MaterialID"
                    My.Forms.LookupForm.ShowDialog()
                Case sender Is EmailBox
                    AppSettings.HelpValue = "MaterialCode"
                    My.Forms.LookupForm.ShowDialog()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same Enter and alphanumeric pattern as OnFieldKeyPress, with "Value2" and "Keys2". Only
    ''' AddressTextBox maps to a lookup (TollID, AddressLookupForm).
    ''' </summary>
    Private Sub OnCodeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) And sender.Text <> "" Then
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = "Value2"
            End If
            SendKeys.Send("Keys2")
        End If

        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.DummyVar = e.KeyChar
            Select Case True
                Case sender Is AddressTextBox
                    AppSettings.HelpValue = "TollID"
                    My.Forms.AddressLookupForm.ShowDialog()
            End Select
        End If
    End Sub

    Private Sub OnSearchKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Unlike the other key-press handlers, Enter sends the keys whatever the field holds.
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("Keys3")
        End If
    End Sub

    Private Sub OnComboValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Outside edit mode 1 the combo's value changes nothing here.
        If _editMode = 1 Then
            If CategoryCombo.Text = "Y" Then
                DiscountBox.ReadOnly = True
                DiscountBox.TabStop = False
                Dim ds As DataSet = New DataSet
                ' Single quotes in CurrentUser are doubled so the value stays inside the SQL
                ' string literal; CompanyId is joined unquoted, as a number.
                _commandText = "select lorryno,tollid,qty1 from customercharges where lorryno='" & Replace(AppSettings.CurrentUser, "'", "''") & "' and tollid=" & AppSettings.CompanyId & ""
                _command.AutoFillds(_commandText, ds)
                ' Rows(0) assumes the query returns at least one row; with none, an exception is
                ' raised. Only the first row is read.
                NoteTextBox.Text = CStr(ds.Tables(0).Rows(0).Item("lorryno"))
                SerialLabel.Text = CStr(ds.Tables(0).Rows(0).Item("tollid"))
                NoteTextBox.TabStop = False
            Else
                ' Any value other than "Y", empty included, unlocks DiscountBox and clears
                ' NoteTextBox so it can be typed in again.
                DiscountBox.ReadOnly = False
                DiscountBox.TabStop = True
                NoteTextBox.Text = ""
                NoteTextBox.TabStop = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors OnFieldKeyDown for AddressTextBox alone: F1 opens AddressLookupForm modally, and F2
    ''' opens LabelSetB as an MDI child after setting the multi-help values.
    ''' </summary>
    Private Sub OnCodeKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                'F1Key-HELP
                Select Case True
                    Case sender Is AddressTextBox
                        AppSettings.HelpValue = "TollID"
                        My.Forms.AddressLookupForm.ShowDialog()
                End Select
            Case Keys.F2
                'F2Key-MultiHelp
                Select Case True
                    Case sender Is AddressTextBox
                        AppSettings.MultiHelpFlag = True
                        AppSettings.MultiHelpValue = "TollID"
                        My.Forms.LabelSetB.MdiParent = My.Forms.SessionInfo
                        My.Forms.LabelSetB.Show()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Opens the TollID lookup each time AddressTextBox gains focus.
    ''' </summary>
    Private Sub OnCodeEnter(ByVal sender As Object, ByVal e As EventArgs)
        Select Case True
            Case sender Is AddressTextBox
                AppSettings.HelpValue = "TollID"
                My.Forms.AddressLookupForm.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the same lookup again when focus leaves AddressTextBox.
    ''' </summary>
    Private Sub OnCodeLeave(ByVal sender As Object, ByVal e As EventArgs)
        Select Case True
            Case sender Is AddressTextBox
                AppSettings.HelpValue = "TollID"
                My.Forms.AddressLookupForm.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' The order of checks matters. Enter does not return early, so after SendKeys the Enter
    ''' character still goes through the decimal and IsAllowedKey checks below.
    ''' </summary>
    Private Sub OnAmountKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = "Value3"
            End If
            SendKeys.Send("Keys2")
        End If
        ' Backspace returns before any filtering, so deleting is always allowed.
        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If
        ' _decimalEntered is a form-level field. Resetting it from the sender's current text keeps
        ' it in step, for example after the dot has been deleted.
        If Not sender.Text.Contains(".") Then
            _decimalEntered = False
        End If
        ' Accepts the first dot only. For "12", pressing '.' sets the flag and keeps the key. For
        ' "12.5" the flag stays True, so a second '.' is left to IsAllowedKey.
        If e.KeyChar = "."c And Not _decimalEntered = True Then
            _decimalEntered = True
            Exit Sub
        End If
        If Not AppSettings.IsAllowedKey(Asc(e.KeyChar)) Then
            ' Setting KeyChar to ChrW(0) discards the key so it never reaches the field.
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub OnQuantityKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' sender is treated as a list control. AndAlso skips the inner test unless the key is
        ' Enter, and focus moves on only when an item is selected and the text is not blank.
        If e.KeyChar = ChrW(13) AndAlso Not (sender.SelectedIndex = -1 Or Trim(CStr(sender.Text)) = "") Then
            SendKeys.Send("Keys1")
        End If
    End Sub

    Private Sub OnFormLoad2(ByVal sender As Object, ByVal e As EventArgs)
        ' Opens the list and preselects the first item only when nothing is selected; an empty
        ' list keeps SelectedIndex at -1.
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    Private Sub OnComboValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Applies the same DiscountBox lock rule as OnComboValidating, but in every edit mode and
        ' without the database lookup.
        If CategoryCombo.Text = "Y" Then
            DiscountBox.ReadOnly = True
            DiscountBox.TabStop = False
        Else
            DiscountBox.ReadOnly = False
            DiscountBox.TabStop = True
        End If
    End Sub

    ''' <summary>
    ''' Tag names the kind of record and Text names the record. F2 deletes it only when
    ''' AppSettings.IsRecordInUse returns False, then reloads the list and clears the selection. F3
    ''' reloads the list and opens it.
    ''' </summary>
    Private Sub OnRecordCommandKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F2
                ' A blank entry shows a message and stops before any lookup or delete.
                If Trim(CStr(sender.Text)) = "" Then
                    MsgBox("Message1" & sender.Tag, MsgBoxStyle.Information)
                    Exit Sub
                End If
                If Not AppSettings.IsRecordInUse(CStr(sender.Tag), Trim(CStr(sender.Text))) Then
                    DeleteRecord(CStr(sender.Tag), Trim(CStr(sender.Text)))
                    MsgBox(sender.Tag & "Message2", MsgBoxStyle.Information)
                    LoadComboBox(CType(sender, ComboBox), CStr("Query1" & sender.Tag & "Query2"))
                    sender.SelectedIndex = -1
                    Exit Sub
                End If
                ' Reached only when the record is in use, so nothing is deleted.
                MsgBox(sender.Tag & "Message3", MsgBoxStyle.Information)
            Case Keys.F3
                LoadComboBox(CType(sender, ComboBox), CStr("Query3" & sender.Tag & "Query4"))
                sender.DroppedDown = True
        End Select
    End Sub

    ''' <summary>
    ''' recordId, printDirect and CriteriaValue are used in both branches, but skipPrompt is read
    ''' only in the Crystal Reports branch.
    ''' </summary>
    Public Sub PrintReport(ByVal recordId As Integer, ByVal printDirect As Boolean, ByVal skipPrompt As Boolean, ByVal CriteriaName As String, ByVal CriteriaValue As String)
        If CriteriaName.Contains("InvoiceID") Then
            Dim report As StiReport
            report = New StiReport
            ' Drops the last 9 characters of the startup path before adding the folder and report
            ' name; for "C:\App\bin\Debug" that leaves "C:\App\".
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "ReportFolder1" & CriteriaName)
            ' Compile must run first, because the database loop below walks
            ' CompiledReport.Dictionary, which is read only after compiling.
            Call report.Compile()
            Dim db As StiSqlDatabase
            For Each db In report.CompiledReport.Dictionary.Databases
                ' Each database in the compiled report is pointed at AppSettings.ConnectionString,
                ' whatever connection the report file held.
                db.ConnectionString = AppSettings.ConnectionString
            Next
            report("comp") = AppSettings.CompanyName
            report("addr") = "select address from company where id=" & AppSettings.CompanyId
            ' recordId is placed into the query text of this variable, and CriteriaValue becomes
            ' invoiceto.
            report("invoicefrom") = "select min(id) from printedinvoices where invoicestate=" & recordId
            report("invoiceto") = CriteriaValue
            report("Y") = AppSettings.ReportHeader1
            report("YL") = AppSettings.ReportHeader2
            report("criteria") = AppSettings.ReportHeader3
            report.Render(False)
            report.Dictionary.Synchronize()
            Dim frmReport As New ReportViewerForm("", Nothing, "", printDirect)
            frmReport.Viewer.Report = report
            frmReport.Viewer.Refresh()
            frmReport.MdiParent = My.Forms.SessionInfo
            ' When printing directly the viewer form is built and filled but never shown.
            If printDirect = True Then
                report.Print(True)
            Else
                frmReport.Show()
            End If
        Else
            Dim ds As DataSet = New DataSet
            ' Loads the company row selected by recordId; an id with no row leaves the table empty
            ' and the loop below copies nothing.
            _commandText = "select * from company where id=" & recordId
            _command.AutoFillds(_commandText, ds)
            Dim da As New TypedDataSet
            Dim i As Integer
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' ImportRow copies each row into the typed CR_Company table, which the report uses
                ' as its data source.
                da.Tables("CR_Company").ImportRow(ds.Tables(0).Rows(i))
            Next
            Dim cr As New ReportDocument
            cr.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "ReportFolder2" & CriteriaName)
            cr.SetDataSource(da)
            Dim paramfield1 As ParameterFieldDefinition
            Dim paramvalue1 As ParameterValues = New ParameterValues
            Dim paramdiscretevalue1 As ParameterDiscreteValue = New ParameterDiscreteValue
            paramdiscretevalue1.Value = CriteriaValue
            paramfield1 = cr.DataDefinition.ParameterFields("comp")
            paramvalue1 = paramfield1.CurrentValues
            ' The current values of the "comp" parameter are cleared before the single discrete
            ' value is added, so CriteriaValue ends up as its only value.
            paramvalue1.Clear()
            paramvalue1.Add(paramdiscretevalue1)
            paramfield1.ApplyCurrentValues(paramvalue1)

            If skipPrompt Then
                If printDirect Then
                    ' One copy, not collated, with start and end page 0, which prints all pages.
                    cr.PrintToPrinter(1, False, 0, 0)
                Else
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = cr
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
                End If
            Else
                ' Val gives 0 for an empty or non-numeric answer, Cancel included, so nothing
                ' prints or opens.
                Select Case Math.Round(Val(InputBox("Prompt1" & AppSettings.PrintCopies & "Prompt2", "Title1", "Default1")))
                    Case 1
                        cr.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                    Case 2
                        My.Forms.ReportConfig.CrystalViewer.ReportSource = cr
                        My.Forms.ReportConfig.CrystalViewer.Refresh()
                        My.Forms.ReportConfig.Show()
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one grid row is selected, and compares the current row's Column1 with
    ''' the number in CountLabel. Every call passes printDirect and skipPrompt as True, so reports
    ''' go straight to the printer.
    ''' </summary>
    Private Sub OnPrintSummaryClick(ByVal sender As Object, ByVal e As EventArgs)
        If DetailGrid.SelectedRows.Count <> 1 Then
            Exit Sub
        End If
        If DetailGrid.CurrentRow.Cells("Column1").Value = Val(CountLabel.Text) Then
            ' None of the report names passed in these four print handlers contains "InvoiceID",
            ' so every call here takes the Crystal Reports branch. Option5 prints four reports one
            ' after another.
            Select Case InputBox("Prompt3", "Title2", CStr(1))
                Case "Option1"
                    PrintReport(CInt(Val(CountLabel.Text)), True, True, "Report1", "Criteria1")
                Case "Option2"
                    PrintReport(CInt(Val(CountLabel.Text)), True, True, "Report2", "Criteria2")
                Case "Option3"
                    PrintReport(CInt(Val(CountLabel.Text)), True, True, "Report2", "Criteria3")
                Case "Option4"
                    PrintReport(CInt(Val(CountLabel.Text)), True, True, "Report3", "Criteria4")
                Case "Option5"
                    PrintReport(CInt(Val(CountLabel.Text)), True, True, "Report2", "Criteria5")
                    PrintReport(CInt(Val(CountLabel.Text)), True, True, "Report4", "Criteria2")
                    PrintReport(CInt(Val(CountLabel.Text)), True, True, "Report4", "Criteria6")
                    PrintReport(CInt(Val(CountLabel.Text)), True, True, "Report2", "Criteria4")
                Case Else
                    ' Any other answer, including Cancel, which returns an empty string, prints
                    ' nothing.
                    MsgBox("Check Option Name", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("Master Payment is not generated", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same checks as OnPrintSummaryClick but on Column2, and printDirect is False, so each report
    ''' opens in the viewer instead of printing.
    ''' </summary>
    Private Sub OnPrintDetailClick(ByVal sender As Object, ByVal e As EventArgs)
        If DetailGrid.SelectedRows.Count <> 1 Then
            Exit Sub
        End If
        If DetailGrid.CurrentRow.Cells("Column2").Value = Val(CountLabel.Text) Then
            Select Case InputBox("Prompt4", "Title2", CStr(1))
                Case "Option6"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report2", "Criteria1")
                Case "Option7"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report5", "Criteria7")
                Case "Option8"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report3", "Criteria6")
                Case "Option9"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report5", "Criteria8")
                Case "Option10"
                    ' Each call reassigns the one ReportConfig viewer's ReportSource, so after
                    ' these four calls the viewer holds the last report.
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report2", "Criteria9")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report3", "Criteria7")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report2", "Criteria10")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report3", "Criteria4")
                Case Else
                    MsgBox("Message4", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("Message5", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern on Column3. Each option opens its report in the viewer, and Option13 sets the
    ''' viewer four times in a row, ending on the last report.
    ''' </summary>
    Private Sub OnPrintTotalsClick(ByVal sender As Object, ByVal e As EventArgs)
        If DetailGrid.SelectedRows.Count <> 1 Then
            Exit Sub
        End If
        If DetailGrid.CurrentRow.Cells("Column3").Value = Val(CountLabel.Text) Then
            Select Case InputBox("Prompt5", "Title3", CStr(1))
                Case "Option1"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report6", "Criteria9")
                Case "Option7"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report6", "Criteria2")
                Case "Option11"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report7", "Criteria11")
                Case "Option12"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report8", "Criteria12")
                Case "Option13"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report6", "Criteria13")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report6", "Criteria14")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report9", "Criteria3")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report6", "Criteria12")
                Case Else
                    MsgBox("Message4", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("Message6", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Checks Column1 like the summary handler but opens reports in the viewer. Option5 runs four
    ''' reports in sequence, and the viewer shows the last one.
    ''' </summary>
    Private Sub OnPrintLedgerClick(ByVal sender As Object, ByVal e As EventArgs)
        If DetailGrid.SelectedRows.Count <> 1 Then
            Exit Sub
        End If
        If DetailGrid.CurrentRow.Cells("Column1").Value = Val(CountLabel.Text) Then
            Select Case InputBox("Prompt3", "Title4", CStr(1))
                Case "Option14"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report6", "Criteria15")
                Case "Option15"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report8", "Criteria2")
                Case "Option16"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report7", "Criteria6")
                Case "Option9"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report8", "Criteria12")
                Case "Option5"
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report7", "Criteria15")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report8", "Criteria14")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report6", "Criteria6")
                    PrintReport(CInt(Val(CountLabel.Text)), False, True, "Report9", "Criteria16")
                Case Else
                    MsgBox("Message7", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("Message5", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnBalanceValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Val gives 0 for empty or non-numeric text, so those values skip the query.
        If Val(BalanceLabel.Text) > 0 And _editMode = 1 Then
            _commandText = "Query5" & Val(BalanceLabel.Text)
            AddressBox2.Text = CStr(_command.GetSingleValue(_commandText))
        End If
    End Sub

    Private Sub OnCodeValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Runs only in edit mode 1, with a positive code and a non-blank AddressBox2; single
        ' quotes in AddressBox2 are doubled inside the SQL text.
        If Val(CodeLabel3.Text) > 0 And Trim(AddressBox2.Text) <> "" And _editMode = 1 Then
            _commandText = "Query6" & Val(CodeLabel3.Text) & "Query7" & Replace(Trim(AddressBox2.Text), "'", "''") & "Query8"
            BalanceBox.Text = CStr(_command.GetSingleValue(_commandText))
            ' A result of 0, or an empty or non-numeric one, triggers a second query keyed on
            ' AddressBox2 alone, which overwrites BalanceBox.
            If Val(BalanceBox.Text) = 0 Then
                _commandText = "Query9" & Replace(Trim(AddressBox2.Text), "'", "''") & "Query10"
                BalanceBox.Text = CStr(_command.GetSingleValue(_commandText))
            End If
        End If
    End Sub

    Private Sub OnNoteValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    End Sub

    Private Sub OnGridCellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' The column is read from CurrentCell, not from e, and only the two named columns open a
        ' lookup.
        Select Case DetailGrid2.Columns(DetailGrid2.CurrentCell.ColumnIndex).Name
            Case "TextBox2" : AppSettings.HelpValue = "materials" : My.Forms.LookupForm.ShowDialog()
            Case "TextBox1" : AppSettings.HelpValue = "materialcategory" : My.Forms.LookupForm.ShowDialog()
        End Select
    End Sub

    Private Sub OnGridKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Uses the same alphanumeric test as OnFieldKeyPress and stores the character in
        ' AppSettings.DummyVar before opening the lookup for the current column.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.DummyVar = e.KeyChar
            Select Case DetailGrid2.Columns(DetailGrid2.CurrentCell.ColumnIndex).Name
                Case "TextBox2" : AppSettings.HelpValue = "materials" : My.Forms.LookupForm.ShowDialog()
                Case "TextBox1" : AppSettings.HelpValue = "materialcategory" : My.Forms.LookupForm.ShowDialog()
            End Select
        End If
    End Sub
End Class
