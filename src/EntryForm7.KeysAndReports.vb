' Handles key and focus events on the form's text and combo boxes by opening modal dialogs or add
' forms for the box that raised the event, and prints, shows or exports a report for a record. The
' handlers find their control by comparing the sender with form fields through Select Case True,
' and pass context to the dialogs by writing shared AppSettings fields just before opening them.
' ViewReport fills one of two report engines with values from AppSettings and _dataGateway
' lookups, then outputs the report and can export a PDF. printExportedInvoice and
' viewExportedInvoice check the grid row, ask for a choice and call ViewReport once or four times.
' _commandText is one shared field overwritten before each query, so each query must run before
' the next one is built.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class EntryForm7
    Inherits System.Windows.Forms.Form

#Region "Declaration"

    ''' <summary>
    ''' Compared by reference with the sender in the handlers below. While it is Nothing, no case
    ''' for it can match a real sender.
    ''' </summary>
    Friend ReferenceBox As System.Windows.Forms.TextBox

#End Region

#Region "Validations"
    ''' <summary>
    ''' F1 opens a modal dialog chosen by the sender. F2 opens citm as a non-modal MDI child. Select
    ''' Case True runs only the first case whose test is True. TextBox10 and ReferenceBox have no F2
    ''' case, and keys other than F1 and F2 are ignored.
    ''' </summary>
    Private Sub txtbox_keyDown(ByVal e As Object, ByVal F As System.Windows.Forms.KeyEventArgs)
        Dim pressedKey As Keys = F.KeyCode
        Select Case pressedKey
            Case Keys.F1
                Select Case True
                    Case e Is ItemCodeBox
                        ' The shared field is reset before ShowDialog, which blocks this handler
                        ' until the dialog closes.
                        AppSettings.bvyj = ""
                        My.Forms.cisv.ShowDialog()
                    Case e Is NameBox
                        AppSettings.bvyj = ""
                        My.Forms.cisv.ShowDialog()
                    Case e Is DescriptionBox
                        AppSettings.bvyj = ""
                        My.Forms.cisv.ShowDialog()
                    Case e Is AmountBox
                        AppSettings.bvyj = ""
                        My.Forms.cisv.ShowDialog()
                    Case e Is TextBox10
                        AppSettings.bvyi = ""
                        My.Forms.LookupForm.ShowDialog()
                    Case e Is ReferenceBox
                        AppSettings.bvyi = ""
                        My.Forms.LookupForm.ShowDialog()
                End Select
            Case Keys.F2
                Select Case True
                    Case e Is ItemCodeBox
                        ' Both flags are set before Show. Show is non-modal, so this handler
                        ' returns at once and the flags stay set in AppSettings.
                        AppSettings.StartInAddMode = True
                        AppSettings.AddCaller = ""
                        ' My.Forms gives one default instance per form, so pressing F2 again
                        ' reuses the same citm rather than creating a second one. MdiParent must
                        ' be set before Show.
                        My.Forms.citm.MdiParent = My.Forms.SessionInfo
                        My.Forms.citm.Show()
                    Case e Is NameBox
                        AppSettings.StartInAddMode = True
                        AppSettings.AddCaller = ""
                        My.Forms.citm.MdiParent = My.Forms.SessionInfo
                        My.Forms.citm.Show()
                    Case e Is DescriptionBox
                        AppSettings.StartInAddMode = True
                        AppSettings.AddCaller = ""
                        My.Forms.citm.MdiParent = My.Forms.SessionInfo
                        My.Forms.citm.Show()
                    Case e Is AmountBox
                        AppSettings.StartInAddMode = True
                        AppSettings.AddCaller = ""
                        My.Forms.citm.MdiParent = My.Forms.SessionInfo
                        My.Forms.citm.Show()

                End Select

        End Select
    End Sub
    ''' <summary>
    ''' Runs the same sender-to-dialog mapping as the F1 branch of txtbox_keyDown, with no key test.
    ''' Each call for a matching box opens a modal dialog.
    ''' </summary>
    Private Sub txtbox_keyLeave(ByVal e As Object, ByVal as1 As System.EventArgs)


        Select Case True
            Case e Is ItemCodeBox
                AppSettings.bvyj = ""
                My.Forms.cisv.ShowDialog()

            Case e Is NameBox
                AppSettings.bvyj = ""
                My.Forms.cisv.ShowDialog()

            Case e Is DescriptionBox
                AppSettings.bvyj = ""
                My.Forms.cisv.ShowDialog()

            Case e Is AmountBox
                AppSettings.bvyj = ""
                My.Forms.cisv.ShowDialog()

            Case e Is TextBox10
                AppSettings.bvyi = ""
                My.Forms.LookupForm.ShowDialog()

            Case e Is ReferenceBox
                AppSettings.bvyi = ""
                My.Forms.LookupForm.ShowDialog()

        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as txtbox_keyLeave, run when the box is entered.
    ''' </summary>
    Private Sub txtbox_keyEnter(ByVal e As Object, ByVal as1 As System.EventArgs)

        Select Case True
            Case e Is ItemCodeBox
                AppSettings.bvyj = ""
                My.Forms.cisv.ShowDialog()

            Case e Is NameBox
                AppSettings.bvyj = ""
                My.Forms.cisv.ShowDialog()

            Case e Is DescriptionBox
                AppSettings.bvyj = ""
                My.Forms.cisv.ShowDialog()

            Case e Is AmountBox
                AppSettings.bvyj = ""
                My.Forms.cisv.ShowDialog()

            Case e Is TextBox10
                AppSettings.bvyi = ""
                My.Forms.LookupForm.ShowDialog()

            Case e Is ReferenceBox
                AppSettings.bvyi = ""
                My.Forms.LookupForm.ShowDialog()

        End Select
    End Sub

    ''' <summary>
    ''' e is declared Object, so e.Text is resolved by late binding at run time. A sender with no
    ''' Text property raises MissingMemberException.
    ''' </summary>
    Private Sub txtboxKeyPress(ByVal e As Object, ByVal as1 As System.Windows.Forms.KeyPressEventArgs)
        If as1.KeyChar = ControlChars.Cr And e.Text <> "" Then
            If Trim(e.Text) = "" Then
                e.Text = "select"
            End If

            SendKeys.Send("")
        End If

        ' And binds tighter than Or, so this tests three code ranges: 65-90, 97-122 and 48-57. For
        ' example 'b' (98) passes and '-' (45) does not. The key is stored in LookupStartText before the
        ' dialog opens and is not suppressed.
        If AscW(as1.KeyChar) >= 65 And AscW(as1.KeyChar) <= 90 Or AscW(as1.KeyChar) >= 97 And AscW(as1.KeyChar) <= 122 Or AscW(as1.KeyChar) >= 48 And AscW(as1.KeyChar) <= 57 Then
            AppSettings.LookupStartText = CStr(as1.KeyChar)
            Select Case True
                Case e Is ItemCodeBox
                    AppSettings.bvyj = ""
                    My.Forms.cisv.ShowDialog()
                Case e Is NameBox
                    AppSettings.bvyj = ""
                    My.Forms.cisv.ShowDialog()
                Case e Is DescriptionBox
                    AppSettings.bvyj = ""
                    My.Forms.cisv.ShowDialog()
                Case e Is AmountBox
                    AppSettings.bvyj = ""
                    My.Forms.cisv.ShowDialog()
                Case e Is TextBox10
                    AppSettings.bvyi = ""
                    My.Forms.LookupForm.ShowDialog()
                Case e Is ReferenceBox
                    AppSettings.bvyi = ""
                    My.Forms.LookupForm.ShowDialog()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Same shape as txtboxKeyPress, but only QuantityBox opens a dialog, and that dialog is citf.
    ''' </summary>
    Private Sub txtboxKeyPressIncrementing(ByVal e As Object, ByVal as1 As System.Windows.Forms.KeyPressEventArgs)


        ' CallByName reads a property of the sender by name at run time, so that property must
        ' exist on every control wired to this handler.
        If as1.KeyChar = ControlChars.Cr And CallByName(e, "", CallType.Get) <> "" Then
            If Trim(e.Text) = "" Then
                e.Text = "select"
            End If

            SendKeys.Send("")
        End If

        ' Letters and digits pass. Backspace (8) and Enter (13) fall outside all three ranges, so
        ' they never open the dialog.
        If AscW(as1.KeyChar) >= 65 And AscW(as1.KeyChar) <= 90 Or AscW(as1.KeyChar) >= 97 And AscW(as1.KeyChar) <= 122 Or AscW(as1.KeyChar) >= 48 And AscW(as1.KeyChar) <= 57 Then
            AppSettings.LookupStartText = CStr(as1.KeyChar)
            Select Case True
                Case e Is QuantityBox
                    AppSettings.bvyi = ""
                    My.Forms.citf.ShowDialog()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Handles only Enter. There is no lookup and no text replacement, and other keys reach the box
    ''' unchanged.
    ''' </summary>
    Private Sub txtboxKeyPressNoForceInc(ByVal e As Object, ByVal as1 As System.Windows.Forms.KeyPressEventArgs)

        If as1.KeyChar = ControlChars.Cr Then
            SendKeys.Send("")
        End If

    End Sub

    ''' <summary>
    ''' Acts only when _editMode is 1. Otherwise it does nothing. e.Cancel is never set, so this
    ''' validation never keeps focus in the combo box.
    ''' </summary>
    Private Sub cmbValidation(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If _editMode = 1 Then
            If ComboBox1.Text = "" Then
                StatusBox.ReadOnly = True
                StatusBox.TabStop = False
                Dim dsext As DataSet = New DataSet
                ' The query text is built by joining AppSettings.bwit and AppSettings.BranchNo.
                ' None of it comes from the form.
                _commandText = "" & AppSettings.bwit & "" & AppSettings.BranchNo & ""
                _dataGateway.FillDataSet(_commandText, dsext)
                ' Rows(0) is read with no count check, so the query must return at least one row.
                ' CStr also needs a non-null value in that column.
                AmountBox.Text = CStr(dsext.Tables(0).Rows(0)(""))
                Label23.Text = CStr(dsext.Tables(0).Rows(0)(""))
                AmountBox.TabStop = False
            Else
                StatusBox.ReadOnly = False
                StatusBox.TabStop = True
                AmountBox.TabStop = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works only for QuantityBox. F1 opens citf modally, while F2 opens LabelSetB, not citm, as an
    ''' MDI child.
    ''' </summary>
    Private Sub txtcardBoxKeyDown(ByVal e As Object, ByVal F As System.Windows.Forms.KeyEventArgs)
        Select Case F.KeyCode
            Case Keys.F1
                Select Case True
                    Case e Is QuantityBox
                        AppSettings.bvyi = ""
                        My.Forms.citf.ShowDialog()
                End Select
            Case Keys.F2
                Select Case True
                    Case e Is QuantityBox
                        AppSettings.StartInAddMode = True
                        AppSettings.AddCaller = ""
                        My.Forms.LabelSetB.MdiParent = My.Forms.SessionInfo
                        My.Forms.LabelSetB.Show()
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Same dialog as the F1 branch of txtcardBoxKeyDown, opened on leave.
    ''' </summary>
    Private Sub txtcardBoxKeyLeave(ByVal e As Object, ByVal as1 As System.EventArgs)
        Select Case True
            Case e Is QuantityBox
                AppSettings.bvyi = ""
                My.Forms.citf.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Same dialog as txtcardBoxKeyLeave, opened on enter.
    ''' </summary>
    Private Sub txtcardBoxKeyEnter(ByVal e As Object, ByVal as1 As System.EventArgs)
        Select Case True
            Case e Is QuantityBox
                AppSettings.bvyi = ""
                My.Forms.citf.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Filters keys for a numeric box. Enter is handled first, then every key except Backspace goes
    ''' through the point rule and IsNumericKey.
    ''' </summary>
    Private Sub txtcardBoxKeyPressCode(ByVal e As Object, ByVal as1 As System.Windows.Forms.KeyPressEventArgs)
        If as1.KeyChar = ControlChars.Cr Then
            If Trim(CallByName(e, "", CallType.Get)) = "" Then
                e.Text = ""
            End If
            SendKeys.Send("")
        End If

        ' Backspace (code 8) skips the whole filter. It always passes and never changes
        ' _decimalEntered.
        If as1.KeyChar <> ChrW(8) Then
            ' Reads a property of the sender, then calls a method on that value with one argument.
            ' When the call returns False, _decimalEntered is cleared, so the next point typed is
            ' accepted again.
            If Not CallByName(CallByName(e, "", CallType.Get), "", CallType.Method, "") Then
                _decimalEntered = False
            End If
            ' The first point typed returns before the IsNumericKey check, so it is always accepted. Any
            ' later point goes through IsNumericKey like any other key until _decimalEntered is cleared
            ' again.
            If as1.KeyChar = "."c And Not _decimalEntered Then
                _decimalEntered = True
                Exit Sub
            End If
            ' IsNumericKey receives the character code, for example 53 for '5'. A rejected key is
            ' replaced with ChrW(0) rather than passed through.
            If Not AppSettings.IsNumericKey(AscW(as1.KeyChar)) Then
                as1.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Or is not short-circuiting, so Trim(e.Text) is read even when the CallByName result is -1.
    ''' The sender needs both members.
    ''' </summary>
    Private Sub cmbkeyPress(ByVal e As Object, ByVal as1 As System.Windows.Forms.KeyPressEventArgs)
        If as1.KeyChar = ControlChars.Cr AndAlso Not (CallByName(e, "", CallType.Get) = -1 Or Trim(e.Text) = "") Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' The first CallByName sets a property on every entry. And does not short-circuit, so the
    ''' nested CallByName read on 287 runs even when the first read is not -1 and must succeed
    ''' either way. Only when both tests hold is the property set to 0.
    ''' </summary>
    Private Sub cmbKeyEnter(ByVal e As Object, ByVal as1 As System.EventArgs)
        CallByName(e, "", CallType.Let, True)
        If CallByName(e, "", CallType.Get) = -1 And CallByName(CallByName(e, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(e, "", CallType.Let, 0)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same StatusBox locking as cmbValidation but ignores _editMode, runs no query and
    ''' leaves AmountBox alone. e.Cancel is never set.
    ''' </summary>
    Private Sub cmbValidationStatus(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ComboBox1.Text = "" Then
            StatusBox.ReadOnly = True
            StatusBox.TabStop = False
        Else
            StatusBox.ReadOnly = False
            StatusBox.TabStop = True
        End If
    End Sub


#End Region

#Region "Report"

    ''' <summary>
    ''' Builds one report for recordId with one of two engines, chosen by whether ReportFileName contains the
    ''' tested text. The Stimulsoft branch ignores skipPrompt. In both branches the PDF export runs
    ''' after printing or showing, so a failed export happens after the report has already gone out.
    ''' </summary>
    Public Sub ViewReport(ByVal recordId As Integer, ByVal printDirect As Boolean, ByVal skipPrompt As Boolean, ByVal reportFile As String, ByVal documentName As String, ByVal exportPdf As Boolean)
        Dim ds As DataSet
        Dim reportData As TypedDataSet
        Dim lastRow As Integer
        Dim reportDoc As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue
        Dim senderId As Integer

        If AppSettings.ReportFileName.Contains("") Then
            Dim RPT As StiReport = New StiReport()
            ' Drops the last 9 characters of StartupPath before adding reportFile. For example,
            ' C:\Shop\Debug\bin (17 characters) keeps C:\Shop\ (8 characters). A StartupPath
            ' shorter than 9 characters makes the length negative, and Strings.Left then throws
            ' ArgumentException.
            RPT.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
            RPT.Compile()
            Dim lookupId As Integer
            Dim senderText As String
            Dim viewer As ReportViewerForm

            ' CompiledReport is only filled by Compile, so this loop must stay after it. Every SQL
            ' database in the compiled report is pointed at AppSettings.ConnectionString instead of the
            ' connection saved in the file.
            For Each database As StiSqlDatabase In RPT.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next

            ' The lookup is keyed by Val(CurrentIdLabel.Text), not by recordId, so it follows the
            ' form's current record even when recordId names another. A label that is not numeric
            ' gives 0.
            _commandText = "" & Val(CurrentIdLabel.Text)
            lookupId = CInt(_dataGateway.byob(_commandText))
            senderText = ""
            ' When lookupId is 0, senderText keeps the value set on 338. Otherwise a second
            ' query's result replaces it.
            If lookupId = 0 Then
                RPT("") = ""
            Else
                _commandText = "" & lookupId & ""
                senderText = CStr(_dataGateway.byob(_commandText))
            End If

            ' Named values are written into the report before Render, so the rendered pages are
            ' built with them. Render must stay after the last assignment.
            RPT("") = AppSettings.ReportCompName
            RPT("") = "" & AppSettings.BranchNo
            RPT("") = "" & recordId
            RPT("") = documentName
            RPT("") = AppSettings.bvzt
            RPT("") = AppSettings.bvzx
            RPT("") = AppSettings.HomeLocation
            RPT("") = senderText
            RPT.Render(False)
            RPT.Dictionary.Synchronize()

            ' The viewer is created in both modes. In direct-print mode it is never shown, but it
            ' is reused for the export and disposed on 377.
            viewer = New ReportViewerForm("", Nothing, "", printDirect)
            viewer.bhad.Report = RPT
            viewer.bhad.Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            If printDirect Then
                RPT.Print(True)
            Else
                viewer.Show()
            End If

            If exportPdf And exportPdf Then
                If Not Directory.Exists("") Then
                    Directory.CreateDirectory(Application.StartupPath & "")
                End If
                ' The export path joins StartupPath, FilePathBox.Text and documentName. Characters
                ' invalid in a path in either text make ExportDocument throw, after printing or
                ' showing has already happened.
                Dim exportPath As String = Application.StartupPath & "" & FilePathBox.Text & "" & documentName & ""
                viewer.bhad.Report = RPT
                viewer.bhad.Refresh()
                RPT.ExportDocument(StiExportFormat.Pdf, exportPath)
            End If
            ' Only the hidden viewer is disposed here. A shown viewer stays open as an MDI child
            ' until the user closes it.
            If printDirect Then
                viewer.Dispose()
            End If
            ' The Stimulsoft branch ends here. The Crystal Reports code below runs only when the
            ' Contains test on ReportFileName is false.
            Exit Sub
        End If

        ' The query result is copied cell by cell into the typed dataset's named table by column
        ' position. The query's column order must match the typed table, and extra query columns
        ' make the index throw.
        ds = New DataSet
        _commandText = "" & recordId
        _dataGateway.FillDataSet(_commandText, ds)
        reportData = New TypedDataSet()

        ' lastRow is Count - 1, so an empty result gives -1, the loop never runs and the report
        ' gets no rows. Each Rows.Add appends, and the table starts empty, so row rowIndex is the
        ' one just added. For example, 3 rows of 5 columns take 15 assignments.
        lastRow = ds.Tables(0).Rows.Count - 1
        For rowIndex As Integer = 0 To lastRow
            reportData.Tables("").Rows.Add()
            For colIndex As Integer = 0 To ds.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(rowIndex)(colIndex) = ds.Tables(0).Rows(rowIndex)(colIndex)
            Next
        Next

        reportDoc = New ReportDocument()
        reportDoc.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        reportDoc.SetDataSource(reportData)

        paramValues = New ParameterValues()
        discreteValue = New ParameterDiscreteValue()
        Dim paramFields As ParameterFields = New ParameterFields()
        Dim paramField As ParameterField = New ParameterField()
        Dim rangeValue As ParameterRangeValue = New ParameterRangeValue()

        ' One ParameterDiscreteValue is reused for every parameter. Each block sets Value, clears
        ' the field's CurrentValues, adds the value and applies it, so each parameter ends with
        ' exactly one value. Value must be set before the Add for its field.
        discreteValue.Value = documentName
        Dim titleField As ParameterFieldDefinition = reportDoc.DataDefinition.ParameterFields("")
        paramValues = titleField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        titleField.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.ReportCompName
        Dim companyField As ParameterFieldDefinition = reportDoc.DataDefinition.ParameterFields("")
        paramValues = companyField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        companyField.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.bvzt
        Dim headerField As ParameterFieldDefinition = reportDoc.DataDefinition.ParameterFields("")
        paramValues = headerField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        headerField.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.bvzx
        Dim consigneeField As ParameterFieldDefinition = reportDoc.DataDefinition.ParameterFields("")
        paramValues = consigneeField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        consigneeField.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.HomeLocation
        Dim userField As ParameterFieldDefinition = reportDoc.DataDefinition.ParameterFields("")
        paramValues = userField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        userField.ApplyCurrentValues(paramValues)

        ' Same sender lookup as the Stimulsoft branch, but 0 is passed when the first lookup is 0
        ' or the second returns Nothing.
        _commandText = "" & Val(CurrentIdLabel.Text)
        senderId = CInt(_dataGateway.byob(_commandText))
        If senderId = 0 Then
            discreteValue.Value = 0
        Else
            _commandText = "" & senderId & ""
            discreteValue.Value = _dataGateway.byob(_commandText)
            ' Under late binding, Nothing compares equal to the default of the other type, so an
            ' empty string or 0 returned by byob also becomes 0.
            If discreteValue.Value = Nothing Then
                discreteValue.Value = 0
            End If
        End If

        Dim senderField As ParameterFieldDefinition = reportDoc.DataDefinition.ParameterFields("")
        paramValues = senderField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        senderField.ApplyCurrentValues(paramValues)

        ' When skipPrompt is True, direct printing sends one copy: the page bounds 0, 0 print all
        ' pages, and PrinterCopies is not used. The prompt path below uses PrinterCopies.
        If skipPrompt Then
            If printDirect Then
                reportDoc.PrintToPrinter(1, False, 0, 0)
            Else
                My.Forms.ReportConfig.CrystalViewer.ReportSource = reportDoc
                My.Forms.ReportConfig.CrystalViewer.Refresh()
                My.Forms.ReportConfig.Show()
            End If
        Else
            ' Math.Round(Val(...)) turns the typed answer into a choice. Text that is not a number,
            ' or a cancelled box, gives 0 and matches no case, so nothing is printed or shown.
            ' Fractions are rounded, so 2.6 becomes 3 and matches nothing.
            Select Case Math.Round(Val(InputBox("" & AppSettings.PrinterCopies & "", "", "")))
                Case 1
                    ' The copy count comes from Val(PrinterCopies), the same setting shown in the prompt.
                    ' Text that is not a number gives 0.
                    reportDoc.PrintToPrinter(CInt(Val(AppSettings.PrinterCopies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = reportDoc
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If

        ' Runs after whichever branch above was taken, including when the prompt matched no
        ' choice. The export still happens in that case.
        If exportPdf And exportPdf Then
            If Not Directory.Exists("") Then
                Directory.CreateDirectory(Application.StartupPath & "")
            End If
            Dim exportPath As String = Application.StartupPath & "" & FilePathBox.Text & "" & documentName & ""
            ' The viewer's ReportSource is set even when ReportConfig is never shown, which
            ' replaces any report it was showing.
            My.Forms.ReportConfig.CrystalViewer.ReportSource = reportDoc
            My.Forms.ReportConfig.CrystalViewer.Refresh()
            reportDoc.ExportToDisk(ExportFormatType.PortableDocFormat, exportPath)
        End If
    End Sub
#End Region

#Region "VIEW_Exported InVoice Report "
    ''' <summary>
    ''' Prints only when exactly one grid row is selected and the focused row's cell equals the
    ''' number in CurrentIdLabel. The selection count and the focused row are checked separately, so
    ''' they can refer to different rows.
    ''' </summary>
    Private Sub printExportedInvoice(ByVal sender As Object, ByVal e As EventArgs)
        If _gridView.SelectedRowsCount <> 1 Then Exit Sub

        If _gridView.GetFocusedRowCellValue("") = Val(CurrentIdLabel.Text) Then
            Dim ds As DataSet = New DataSet
            _commandText = ""
            ' Rows 0 through 3 are read with no count check, so the result must have at least four
            ' rows before the prompt can appear.
            _dataGateway.FillDataSet(_commandText, ds)
            Dim choice As String = InputBox(CStr("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & ""), "", 1)
            ' Single quotes in the typed choice are doubled before it is joined into the query
            ' text. For example, O'Neil becomes O''Neil.
            _commandText = "" & choice.Replace("'", "''")
            Dim savedChoice As String = CStr(_dataGateway.byob(_commandText))

            ' Cases are tested in order and only the first match runs. Every call passes
            ' printDirect True, skipPrompt True and exportPdf False. The four-call case prints one
            ' report per title row, in row order, each waiting for the previous ViewReport to
            ' return.
            Select Case choice
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(0)("")), False)
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(1)("")), False)
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(2)("")), False)
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), True, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same gate, prompt and choices as printExportedInvoice, but printDirect is False, so reports
    ''' open in viewer windows. No query is run on the typed choice.
    ''' </summary>
    Private Sub viewExportedInvoice(ByVal sender As Object, ByVal e As EventArgs)
        If _gridView.SelectedRowsCount <> 1 Then Exit Sub

        If _gridView.GetFocusedRowCellValue("") = Val(CurrentIdLabel.Text) Then
            Dim ds As DataSet = New DataSet
            _commandText = ""
            _dataGateway.FillDataSet(_commandText, ds)
            Dim choice As String = InputBox(CStr("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & ""), "", 1)

            Select Case choice
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), False, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), False, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), False, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), False, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(3)("")), False)
                ' Opens four viewers in row order. In the Crystal branch all four use the one
                ' ReportConfig instance, so each call replaces the previous report.
                Case ""
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), False, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(0)("")), False)
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), False, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(1)("")), False)
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), False, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(2)("")), False)
                    ViewReport(CInt(Val(CurrentIdLabel.Text)), False, True, AppSettings.ReportFileName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

#End Region
End Class
