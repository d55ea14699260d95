' Handles the events of a record-entry form: the item grid, its key commands, report-header
' validation, Excel export and highlighting. A confirmed click on one of three grid columns
' recalculates cells in the current row. Which extra cells are recalculated depends on
' AppSettings.AccountingMode and _calcMode, and RecalculateTotals then refreshes the totals.
' Delete and the R and F2 keys build SQL in the shared strSQL1 buffer and run each statement
' through cn2 straight away, so statement order is execution order. Other handlers write a mode or
' source value into AppSettings before opening another form, which lets that form read what was
' set here.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid

Partial Public Class RecordEntryForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every SQL statement in this file goes through cn2.ExecuteSql, so cn2 must be assigned before
    ''' any handler that deletes, resets or removes rows runs.
    ''' </summary>
    Dim cn2 As DataAccess3
    ''' <summary>
    ''' Scratch buffer that is overwritten before each ExecuteSql call; it holds nothing between
    ''' statements.
    ''' </summary>
    Dim strSQL1 As String
    ''' <summary>
    ''' Joined into a statement in the R-key sequence of HandleRowKeyDown.
    ''' </summary>
    Dim _headerNo As Integer
    ''' <summary>
    ''' Y1, M1 and D1 are joined, in that order, into one statement in HandleRowKeyDown; as Integers
    ''' they are written as plain digits.
    ''' </summary>
    Dim Y1 As Integer
    Dim M1 As Integer
    Dim D1 As Integer
    ''' <summary>
    ''' _headerCode, _headerName and _headerType are passed unchanged to InsertHeader in the R-key
    ''' sequence.
    ''' </summary>
    Dim _headerCode As String
    Dim _headerName As String
    ''' <summary>
    ''' Chooses which set of formulas HandleGridCellClick applies. A value that matches no Case
    ''' leaves those cells unchanged.
    ''' </summary>
    Dim _calcMode As String
    ''' <summary>
    ''' Shown in the confirmation prompts of HandleGridCellClick.
    ''' </summary>
    Dim _transNo As String
    Dim _headerType As Integer

    ''' <summary>
    ''' The two date pickers and two text boxes supply values for the statement that runs after a
    ''' stored row is deleted.
    ''' </summary>
    Friend dtpdrtgllap As System.Windows.Forms.DateTimePicker
    Friend txtdrstblap As System.Windows.Forms.TextBox
    Friend dtpkegtgllap As System.Windows.Forms.DateTimePicker
    Friend txtkegstblap As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text is parsed as a number and used as the key in several statements, and as the guard
    ''' in HandleSaveClick2.
    ''' </summary>
    Friend lblkegstblap As System.Windows.Forms.Label
    Friend lblLap As System.Windows.Forms.Label
    ''' <summary>
    ''' HandleViewActivated reads its selected-row count.
    ''' </summary>
    Friend grid1 As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' Dispatches on the clicked column's name; only Column01, Column02 and Column03 do anything.
    ''' Each asks for confirmation, rewrites cells of the current row and then recalculates totals.
    ''' Declining the prompt leaves the row and the totals untouched.
    ''' </summary>
    Private Sub HandleGridCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Select Case ItemGrid.Columns(ItemGrid.CurrentCell.ColumnIndex).Name
            Case "Column01"
                If MsgBox("Message01" & _transNo & "Message02" & ItemGrid.CurrentCell.Value & "Message03", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Column04 = Column05 × Column06, for example 3 × 2.5 = 7.5 before
                    ' AmountFormat is applied. The next line reads this new value, so the two
                    ' lines must stay in this order.
                    ItemGrid.CurrentRow.Cells("Column04").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column05").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column06").Value), AppSettings.AmountFormat)
                    ' A percentage of the Column04 just written: 7.5 × 10 / 100 = 0.75. The value
                    ' is read back as a formatted string, so any rounding from AmountFormat
                    ' carries into this result.
                    ItemGrid.CurrentRow.Cells("Column07").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column04").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column08").Value) / 100, AppSettings.RateFormat)
                    ItemGrid.CurrentRow.Cells("Column09").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column10").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column11").Value), AppSettings.AmountFormat)
                    ' The tax-format cells are rewritten only in this accounting mode. In any
                    ' other mode, only the three cells above change.
                    If AppSettings.AccountingMode = "Value01" Then
                        ' "Value02" scales cells by a percentage. "Value03" subtracts a value
                        ' divided by one plus a percentage.
                        Select Case _calcMode
                            Case "Value02"
                                ItemGrid.CurrentRow.Cells("Column25").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column26").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column27").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column16").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column17").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column28").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column29").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column17").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column30").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column31").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column32").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column33").Value) / 100, AppSettings.TaxFormat)
                            Case "Value03"
                                ' Division binds tighter than subtraction, so this is Column13 −
                                ' Column14 / (1 + Column15/100). For example, 100 − 110 / 1.1 =
                                ' 100 − 100 = 0.
                                ItemGrid.CurrentRow.Cells("Column12").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column13").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column14").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column15").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column16").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column17").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column18").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column19").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column20").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column17").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column14").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column21").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column22").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column17").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column23").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column24").Value) / 100), AppSettings.TaxFormat)
                        End Select
                    End If
                    ' Runs after all row cells are written, so the totals include the new values.
                    Call RecalculateTotals()
                End If
            ' Same pattern as Column01 with different source and target cells. Column26 is written
            ' first and then read by the formulas below.
            Case "Column02"
                If MsgBox("Message04" & _transNo & "Message05" & ItemGrid.CurrentCell.Value & "Message06", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ItemGrid.CurrentRow.Cells("Column10").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column34").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column35").Value), AppSettings.AmountFormat)
                    ' Formatted with RateFormat like the Column01 branch, but it uses Column14 and
                    ' Column36 as inputs.
                    ItemGrid.CurrentRow.Cells("Column07").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column14").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column36").Value) / 100, AppSettings.RateFormat)
                    ItemGrid.CurrentRow.Cells("Column26").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column14").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column37").Value), AppSettings.AmountFormat)
                    If AppSettings.AccountingMode = "Value01" Then
                        Select Case _calcMode
                            Case "Value04"
                                ItemGrid.CurrentRow.Cells("Column41").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column13").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column15").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column42").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column26").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column43").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column29").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column32").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column30").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column44").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column09").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column45").Value) / 100, AppSettings.TaxFormat)
                            Case "Value05"
                                ItemGrid.CurrentRow.Cells("Column25").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column32").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column14").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column38").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column16").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column26").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column10").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column39").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column20").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column26").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column10").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column40").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column22").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column13").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column18").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column33").Value) / 100), AppSettings.TaxFormat)
                        End Select
                    End If
                    Call RecalculateTotals()
                End If
            ' Unlike the first two branches, this one tests a different AccountingMode value and
            ' writes no amount cell before Column11.
            Case "Column03"
                If MsgBox("Message07" & _transNo & "Message08" & ItemGrid.CurrentCell.Value & "Message09", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ItemGrid.CurrentRow.Cells("Column11").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column18").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column46").Value) / 100, AppSettings.RateFormat)
                    ' Column13 is written here before the formulas below read it, so they use the
                    ' new value.
                    ItemGrid.CurrentRow.Cells("Column13").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column23").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column47").Value), AppSettings.AmountFormat)
                    If AppSettings.AccountingMode = "Value06" Then
                        Select Case _calcMode
                            Case "Value04"
                                ItemGrid.CurrentRow.Cells("Column25").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column09").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column15").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column16").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column17").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column51").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column20").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column13").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column50").Value) / 100, AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column44").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column13").Value) * ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column52").Value) / 100, AppSettings.TaxFormat)
                            Case "Value07"
                                ' Column48 is the only cell in these blocks that this branch alone
                                ' writes.
                                ItemGrid.CurrentRow.Cells("Column48").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column32").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column10").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column49").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column42").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column26").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column04").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column43").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column20").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column26").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column14").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column50").Value) / 100), AppSettings.TaxFormat)
                                ItemGrid.CurrentRow.Cells("Column22").Value = Format(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column13").Value) - ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column10").Value) / (1 + ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column24").Value) / 100), AppSettings.TaxFormat)
                        End Select
                    End If
                    Call RecalculateTotals()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Handles the Delete, F1 and T keys on the item grid.
    ''' </summary>
    Private Sub HandleGridKeyDown2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                ' Without a current row there is nothing to delete, so Delete does nothing.
                If ItemGrid.CurrentRow Is Nothing Then Exit Sub
                ' A zero in Column53 only removes the grid row. A positive value also runs SQL. A
                ' negative value matches neither Case, so nothing happens.
                Select Case ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column53").Value)
                    Case 0
                        If MsgBox("Akan Menghapus Data Yang Terpilih", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ItemGrid.Rows.Remove(ItemGrid.CurrentRow)
                            Call RecalculateTotals()
                        End If
                    Case Is > 0
                        If MsgBox("Akan Menghapus Data Yang Terpilih", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' The row's Column54 number is turned into text by DoubleToText and
                            ' appended to the statement.
                            strSQL1 = "Sql01" & DoubleToText(ParseObjectNumber(ItemGrid.CurrentRow.Cells("Column54").Value))
                            cn2.ExecuteSql(strSQL1)
                            ItemGrid.Rows.Remove(ItemGrid.CurrentRow)
                            Call RecalculateTotals()
                            ' Runs after the row is removed and the totals are recalculated. The
                            ' follow-up statement is built only after this returns.
                            ExecuteSaveProcedure()
                            ' Single quotes in the two text boxes are doubled so they stay inside
                            ' SQL string literals. txtdrstblap is trimmed and txtkegstblap is not.
                            ' MarginTextBox's number appears twice.
                            strSQL1 = "Sql02" & Format(dtpkegtgllap.Value, AppSettings.DateFormat) & _
                                "Sql03" & Format(dtpkegtgllap.Value, AppSettings.DateFormat) & _
                                "Sql04" & Trim(txtdrstblap.Text).Replace("'", "''") & _
                                "Sql05" & Format(dtpdrtgllap.Value, AppSettings.DateFormat) & _
                                "Sql06" & DoubleToText(ParseNumber(MarginTextBox.Text)) & _
                                "Sql07" & DoubleToText(ParseNumber(MarginTextBox.Text)) & _
                                "Sql08" & DoubleToText(ParseNumber(lblkegstblap.Text)) & _
                                "Sql09" & txtkegstblap.Text.Replace("'", "''") & _
                                "Sql10"
                            cn2.ExecuteSql(strSQL1)
                        End If
                End Select
            Case Keys.F1
                ' F1 acts only in Column55. The settings dialog opens only when EditMode is empty,
                ' but totals are recalculated in both cases.
                If ItemGrid.Columns(ItemGrid.CurrentCell.ColumnIndex).Name = "Column55" Then
                    If AppSettings.EditMode = "" Then
                        AppSettings.FormMode = "Value08"
                        ShowFormDialog(My.Forms.SettingsForm)
                    End If
                    Call RecalculateTotals()
                End If
            Case Keys.T
                ' SourceName is set before EntryForm opens so the form can read it.
                If ItemGrid.CurrentRow.Cells("Column56").Value = "Value09" Then
                    AppSettings.SourceName = "Value10"
                    ShowFormDialog(My.Forms.EntryForm)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' An empty _reportLabel shows a message and returns before any label text or column visibility
    ''' changes.
    ''' </summary>
    Private Sub HandleFormValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If _reportLabel.Text = "" Then
            MsgBox("Message10", MsgBoxStyle.Information)
            Exit Sub
        Else
            ' The label texts depend on whether the current report matches _reportLabel.
            If AppSettings.CurrentReport = _reportLabel.Text Then
                lblLap.Text = "Text01"
                NoteLabel.Text = "Text02"
            Else
                lblLap.Text = "Text03"
                NoteLabel.Text = "Text04"
            End If
        End If
        ' The two branches touch different columns. A column shown by one branch is therefore not
        ' hidden when the other branch runs later.
        If AppSettings.AccountingMode = "Value11" Then
            If AppSettings.CurrentReport = _reportLabel.Text Then
                ItemGrid.Columns("Column27").Visible = False
                ItemGrid.Columns("Column25").Visible = False
                ItemGrid.Columns("Column21").Visible = True
                ItemGrid.Columns("Column57").Visible = True
                ItemGrid.Columns("Column33").Visible = True
                ItemGrid.Columns("Column44").Visible = True
            Else
                ItemGrid.Columns("Column58").Visible = True
                ItemGrid.Columns("Column59").Visible = True
                ItemGrid.Columns("Column30").Visible = False
                ItemGrid.Columns("Column60").Visible = False
                ItemGrid.Columns("Column24").Visible = False
                ItemGrid.Columns("Column22").Visible = False
            End If
        End If
    End Sub

    Private Sub HandleGridCellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Entering Column61 sets SelectMode before LookupForm is shown, so the lookup runs in that
        ' mode.
        If ItemGrid.Columns(ItemGrid.CurrentCell.ColumnIndex).Name = "Column61" Then
            AppSettings.SelectMode = "Value12"
            ShowFormDialog(My.Forms.LookupForm)
        End If
    End Sub

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Saves with the default filter and an empty second argument; the refresh handler passes
        ' these two arguments the other way round.
        SaveRecord(AppSettings.DefaultFilter, "")
    End Sub

    ''' <summary>
    ''' Exports _devGrid to an .xlsx file at the path the user picks. The grid is wrapped in a
    ''' PrintableComponentLinkBase inside a CompositeLinkBase tied to its own PrintingSystemBase.
    ''' DifferentFiles mode together with CreatePageForEachLink gives each link its own page.
    ''' </summary>
    Private Sub ExportToExcel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sfdekspor1 As New System.Windows.Forms.SaveFileDialog()
        sfdekspor1.Filter = "Filter01"
        If sfdekspor1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim psa As DevExpress.XtraPrinting.PrintingSystemBase = New DevExpress.XtraPrinting.PrintingSystemBase()
            Dim cla As DevExpress.XtraPrintingLinks.CompositeLinkBase = New DevExpress.XtraPrintingLinks.CompositeLinkBase()
            cla.PrintingSystemBase = psa
            Dim lbxgv1 As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase = New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase()
            lbxgv1.Component = _devGrid
            cla.Links.Add(lbxgv1)
            Dim options As New DevExpress.XtraPrinting.XlsxExportOptions()
            options.ExportMode = XlsxExportMode.DifferentFiles
            cla.CreatePageForEachLink()
            cla.ExportToXlsx(sfdekspor1.FileName, options)
            ' The link is disposed before its printing system. The dialog is disposed whether or
            ' not the user pressed OK.
            cla.Dispose()
            psa.Dispose()
        End If
        sfdekspor1.Dispose()
    End Sub

    Private Sub HandleExitCheck(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' EntryForm is opened only when the footer label holds this value, and SourceName is set
        ' first.
        If _reportFooterLabel.Text = "Value13" Then
            AppSettings.SourceName = "Value14"
            ShowFormDialog(My.Forms.EntryForm)
        End If
    End Sub

    Private Sub HandleSaveClick2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A zero in lblkegstblap stops the handler with a message before DetailForm opens.
        If ParseNumber(lblkegstblap.Text) = 0 Then
            ShowInfoMessage("Message11", "Message12")
            Exit Sub
        End If
        AppSettings.CallerMode = "Value15"
        ' DetailForm opens as an MDI child of SessionInfo after CallerMode is set, and focus moves
        ' to its input box.
        My.Forms.DetailForm.MdiParent = My.Forms.SessionInfo
        My.Forms.DetailForm.Show()
        My.Forms.DetailForm.InputTextBox.Focus()
    End Sub

    Private Sub HandleViewActivated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Acts only when exactly one row is selected. Zero or several selected rows do nothing.
        If grid1.SelectedRowsCount = 1 Then
            AppSettings.FormMode = "Value16"
            My.Forms.EditForm.MdiParent = My.Forms.SessionInfo
            My.Forms.EditForm.Show()
            My.Forms.EditForm.Activate()
            My.Forms.EditForm.FirstTextBox.Focus()
        End If
    End Sub

    Private Sub HandleRefreshClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Empty first argument and "Value17" second, the reverse of the call made when the form
        ' closes.
        SaveRecord("", "Value17")
    End Sub

    Private Sub HandleKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    ''' <summary>
    ''' After confirmation, R runs a fixed sequence of statements and calls, and F2 runs one
    ''' statement. Both are keyed on the number in lblkegstblap.
    ''' </summary>
    Private Sub HandleRowKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.R
                If MsgBox("Message13", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' A zero _recordId chooses a statement keyed on lblkegstblap plus
                    ' GetCategoryLabel. Otherwise the statement is keyed on _recordId itself.
                    If _recordId = 0 Then
                        strSQL1 = "Sql11" & DoubleToText(ParseNumber(lblkegstblap.Text)) & GetCategoryLabel()
                        cn2.ExecuteSql(strSQL1)
                    Else
                        strSQL1 = "Sql12" & _recordId
                        cn2.ExecuteSql(strSQL1)
                    End If
                    strSQL1 = "Sql11" & DoubleToText(ParseNumber(lblkegstblap.Text)) & "Sql13" & _headerNo & "Sql14"
                    cn2.ExecuteSql(strSQL1)
                    ' "Sql16" is used twice, once before M1 and once before D1.
                    strSQL1 = "Sql15" & Y1 & "Sql16" & M1 & "Sql16" & D1 & "Sql14"
                    cn2.ExecuteSql(strSQL1)
                    BuildReportQuery()
                    ' CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4. The SQL
                    ' statements above use the unrounded value through DoubleToText.
                    InsertHeader(_headerCode, _headerName, _headerType, CInt(ParseNumber(lblkegstblap.Text)))
                    ' Totals are submitted only in this posting mode. The final statement runs in
                    ' every mode.
                    If AppSettings.PostingMode = "Value18" Then
                        SubmitTotals("Value19", CInt(ParseNumber(lblkegstblap.Text)))
                    End If
                    ' Uses the counters and _recordId as they stand after BuildReportQuery,
                    ' InsertHeader and any SubmitTotals call.
                    strSQL1 = "Sql17" & _recordId & _
                        "Sql18" & _count1 & _
                        "Sql19" & _count2 & _
                        "Sql20" & _count3 & _
                        "Sql21" & _countExtra & _
                        "Sql22" & DoubleToText(ParseNumber(lblkegstblap.Text))
                    cn2.ExecuteSql(strSQL1)
                End If
            Case Keys.F2
                If MsgBox("Message14", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' After confirmation, F2 runs a single statement keyed on lblkegstblap.
                    strSQL1 = "Sql23" & DoubleToText(ParseNumber(lblkegstblap.Text))
                    cn2.ExecuteSql(strSQL1)
                End If
        End Select
    End Sub

    Private Sub HighlightAquamarine(ByVal sender As Object, ByVal e As System.EventArgs)
        ' CallByName sets the property named "Property01" on whichever control raised the event,
        ' so one handler can serve controls of different types. A sender without that property
        ' fails at run time.
        CallByName(sender, "Property01", CallType.Set, Color.Aquamarine)
    End Sub

    Private Sub HighlightWhite(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The counterpart of HighlightAquamarine; it sets the same property back to white.
        CallByName(sender, "Property01", CallType.Set, Color.White)
    End Sub
End Class
