' Loads item rows from the database into a grid, either replacing the grid's rows or adding to
' them, and works out extra per-row amounts from a threshold and a rate entered in two text boxes,
' using a rule chosen in a combo box. The save click checks three inputs, then picks the replace
' or append path from _editMode. UpdateTotals goes through the ticked rows and writes sums and
' counts to labels and text boxes, and the select-all and clear handlers set every row's tick
' before recalculating. The two print methods copy a query result by column position into a typed
' dataset and bind it to a Crystal Reports document. They then print it, show it in a shared
' viewer form, or release it, and the viewer's previous document is always released before a new
' one is assigned.
Imports CrystalDecisions.CrystalReports.Engine

Partial Class RecordEditorForm8
    Inherits Form

    ''' <summary>
    ''' Read only by PrintDetailedReport, which puts its value into the query text.
    ''' </summary>
    Private _companyId As Integer
    Friend SumLabel As Label

    ''' <summary>
    ''' Replaces the grid's rows with the result of a query built from ComboBox6's text and Val of
    ''' LabelField11, so non-numeric text there becomes 0. If ComboBox6 matches none of the cases,
    ''' _sqlText is left as it was and the previous query runs again.
    ''' </summary>
    Public Sub LoadItems()
        Dim ds As New DataSet
        Select Case ComboBox6.Text
            Case "Str01"
                _sqlText = "Str04" & Val(LabelField11.Text) & "Str05"
            Case "Str02"
                _sqlText = "Str06" & Val(LabelField11.Text) & "Str07"
            Case "Str03"
                _sqlText = "Str08" & Val(LabelField11.Text) & "Str09"
        End Select
        ' The loop reads only the first table, so the query must return at least one.
        _database.FillDataSet(_sqlText, ds)
        ' Clearing first means Rows.Add puts each new row at index i, matching the dataset row
        ' being copied.
        _itemsGrid.Rows.Clear()
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            _itemsGrid.Rows.Add()
            ' Every loaded row starts with the first cell set to 0 and the second set to False,
            ' whatever the database holds.
            _itemsGrid.Rows(i).Cells("Str10").Value = 0
            _itemsGrid.Rows(i).Cells("Str11").Value = False
            _itemsGrid.Rows(i).Cells("Str12").Value = ds.Tables(0).Rows(i)("Str13")
            _itemsGrid.Rows(i).Cells("Str14").Value = ds.Tables(0).Rows(i)("Str15")
            _itemsGrid.Rows(i).Cells("Str16").Value = ds.Tables(0).Rows(i)("Str17")
            _itemsGrid.Rows(i).Cells("Str18").Value = ds.Tables(0).Rows(i)("Str19")
            _itemsGrid.Rows(i).Cells("Str20").Value = ds.Tables(0).Rows(i)("Str21")
            _itemsGrid.Rows(i).Cells("Str22").Value = ds.Tables(0).Rows(i)("Str23")
            _itemsGrid.Rows(i).Cells("Str24").Value = ds.Tables(0).Rows(i)("Str25")
            _itemsGrid.Rows(i).Cells("Str26").Value = ds.Tables(0).Rows(i)("Str26")
            _itemsGrid.Rows(i).Cells("Str27").Value = ds.Tables(0).Rows(i)("Str28")
            _itemsGrid.Rows(i).Cells("Str29").Value = ds.Tables(0).Rows(i)("Str30")
            _itemsGrid.Rows(i).Cells("Str31").Value = ds.Tables(0).Rows(i)("Str31")
            _itemsGrid.Rows(i).Cells("Str32").Value = ds.Tables(0).Rows(i)("Str33")
            _itemsGrid.Rows(i).Cells("Str34").Value = ds.Tables(0).Rows(i)("Str35")
            _itemsGrid.Rows(i).Cells("Str36").Value = ds.Tables(0).Rows(i)("Str37")
            _itemsGrid.Rows(i).Cells("Str38").Value = Format(ds.Tables(0).Rows(i)("Str39"), "Str40")
            _itemsGrid.Rows(i).Cells("Str41").Value = ds.Tables(0).Rows(i)("Str42")
            ' This is derived from cells of the same row rather than from the dataset, so it must
            ' come after the assignment that fills Str41.
            _itemsGrid.Rows(i).Cells("Str43").Value = Format(Val(_itemsGrid.Rows(i).Cells("Str44").Value) + Val(_itemsGrid.Rows(i).Cells("Str41").Value), "Str45")
            _itemsGrid.Rows(i).Cells("Str46").Value = ds.Tables(0).Rows(i)("Str47")
            _itemsGrid.Rows(i).Cells("Str48").Value = ds.Tables(0).Rows(i)("Str48")
            _itemsGrid.Rows(i).Cells("Str49").Value = ds.Tables(0).Rows(i)("Str50")
            _itemsGrid.Rows(i).Cells("Str51").Value = ds.Tables(0).Rows(i)("Str51")
            _itemsGrid.Rows(i).Cells("Str52").Value = ds.Tables(0).Rows(i)("Str53")
            _itemsGrid.Rows(i).Cells("Str54").Value = ds.Tables(0).Rows(i)("Str55")
            ' The difference of two cell values, scaled by 1000. For example, 5.2 and 5.0 give
            ' about 200.
            Dim excess As Double = (Val(_itemsGrid.Rows(i).Cells("Str35").Value) - Val(_itemsGrid.Rows(i).Cells("Str56").Value)) * 1000
            ' ComboBox7 picks the threshold rule; any other text leaves the row's cells as loaded.
            ' In the first mode the threshold is TextBox30 itself: with 150 and an excess of 200,
            ' Str63 gets 50, and Str54 gets Str63 times TextBox31, so a rate of 2 gives 100.
            Select Case ComboBox7.Text
                Case "Str57"
                    If excess > Val(TextBox30.Text) Then
                        _itemsGrid.Rows(i).Cells("Str63").Value = Format(excess - Val(TextBox30.Text), "Str64")
                        _itemsGrid.Rows(i).Cells("Str54").Value = Format(Val(_itemsGrid.Rows(i).Cells("Str63").Value) * Val(TextBox31.Text), "Str45")
                    End If
                Case "Str58"
                    ' In the second mode TextBox30 is a percentage of the Str34 value times 1000.
                    ' For example, 4 and 5 give 4*1000*5/100 = 200, and an excess of 250 writes
                    ' 50. The limit is formatted and parsed back with CDbl, so the format pattern
                    ' rounds it before the comparison.
                    Dim limit As Double = CDbl(Format(Val(_itemsGrid.Rows(i).Cells("Str34").Value) * 1000 * Val(TextBox30.Text) / 100, "Str59"))
                    If excess > limit Then
                        _itemsGrid.Rows(i).Cells("Str60").Value = Format(excess - limit, "Str61")
                        ' The charge here multiplies the Str52 value, which was filled from the
                        ' dataset earlier in this row, by TextBox31.
                        _itemsGrid.Rows(i).Cells("Str55").Value = Format(Val(_itemsGrid.Rows(i).Cells("Str52").Value) * Val(TextBox31.Text), "Str62")
                    End If
            End Select
            _itemsGrid.Rows(i).Cells("Str65").Value = ds.Tables(0).Rows(i)("Str66")
            _itemsGrid.Rows(i).Cells("Str67").Value = ds.Tables(0).Rows(i)("Str68")
            ' Computed last so that it reads every cell of the row as it stands after the
            ' threshold block, adding three cell values and subtracting three.
            _itemsGrid.Rows(i).Cells("Str69").Value = Format(Val(_itemsGrid.Rows(i).Cells("Str70").Value) + Val(_itemsGrid.Rows(i).Cells("Str71").Value) - Val(_itemsGrid.Rows(i).Cells("Str72").Value) + Val(_itemsGrid.Rows(i).Cells("Str65").Value) - Val(_itemsGrid.Rows(i).Cells("Str73").Value) - Val(_itemsGrid.Rows(i).Cells("Str74").Value), "Str40")
        Next
        _itemsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
        _itemsGrid.Focus()
        ' The guard avoids indexing row 0 of an empty grid, and LabelField47 then shows 0.
        If _itemsGrid.Rows.Count > 0 Then
            _itemsGrid.Rows(0).Cells("Str75").Selected = True
        End If
        LabelField47.Text = CStr(_itemsGrid.Rows.Count)
    End Sub

    ''' <summary>
    ''' Same query-and-fill pattern as LoadItems, but the existing rows are kept and the results go
    ''' after them. As in LoadItems, text in ComboBox6 that matches no case reuses the previous
    ''' _sqlText.
    ''' </summary>
    Public Sub AppendItems()
        Dim ds As New DataSet
        Select Case ComboBox6.Text
            Case "Str76"
                _sqlText = "Str78" & Val(LabelField11.Text) & "Str79"
            Case "Str77"
                _sqlText = "Str06" & Val(LabelField11.Text) & "Str80"
            Case "Str03"
                _sqlText = "Str08" & Val(LabelField11.Text) & "Str81"
        End Select
        _database.FillDataSet(_sqlText, ds)
        ' After the increment below, rowIndex equals the current row count. For example, with 3
        ' rows it is 3, which is the index Rows.Add gives the first new row.
        Dim rowIndex As Integer = _itemsGrid.Rows.Count - 1
        rowIndex = rowIndex + 1
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            _itemsGrid.Rows.Add()
            _itemsGrid.Rows(rowIndex).Cells("Str10").Value = 0
            _itemsGrid.Rows(rowIndex).Cells("Str82").Value = False
            _itemsGrid.Rows(rowIndex).Cells("Str12").Value = ds.Tables(0).Rows(i)("Str83")
            _itemsGrid.Rows(rowIndex).Cells("Str14").Value = ds.Tables(0).Rows(i)("Str15")
            _itemsGrid.Rows(rowIndex).Cells("Str17").Value = ds.Tables(0).Rows(i)("Str84")
            _itemsGrid.Rows(rowIndex).Cells("Str85").Value = ds.Tables(0).Rows(i)("Str86")
            _itemsGrid.Rows(rowIndex).Cells("Str21").Value = ds.Tables(0).Rows(i)("Str87")
            _itemsGrid.Rows(rowIndex).Cells("Str23").Value = ds.Tables(0).Rows(i)("Str88")
            _itemsGrid.Rows(rowIndex).Cells("Str24").Value = ds.Tables(0).Rows(i)("Str89")
            _itemsGrid.Rows(rowIndex).Cells("Str90").Value = ds.Tables(0).Rows(i)("Str90")
            _itemsGrid.Rows(rowIndex).Cells("Str91").Value = ds.Tables(0).Rows(i)("Str91")
            _itemsGrid.Rows(rowIndex).Cells("Str92").Value = ds.Tables(0).Rows(i)("Str29")
            _itemsGrid.Rows(rowIndex).Cells("Str31").Value = ds.Tables(0).Rows(i)("Str31")
            _itemsGrid.Rows(rowIndex).Cells("Str93").Value = ds.Tables(0).Rows(i)("Str93")
            _itemsGrid.Rows(rowIndex).Cells("Str94").Value = ds.Tables(0).Rows(i)("Str95")
            _itemsGrid.Rows(rowIndex).Cells("Str96").Value = ds.Tables(0).Rows(i)("Str36")
            _itemsGrid.Rows(rowIndex).Cells("Str39").Value = Format(ds.Tables(0).Rows(i)("Str38"), "Str97")
            _itemsGrid.Rows(rowIndex).Cells("Str42").Value = ds.Tables(0).Rows(i)("Str98")
            _itemsGrid.Rows(rowIndex).Cells("Str99").Value = Format(Val(_itemsGrid.Rows(rowIndex).Cells("Str44").Value) + Val(_itemsGrid.Rows(rowIndex).Cells("Str41").Value), "Str40")
            _itemsGrid.Rows(rowIndex).Cells("Str46").Value = ds.Tables(0).Rows(i)("Str100")
            _itemsGrid.Rows(rowIndex).Cells("Str101").Value = ds.Tables(0).Rows(i)("Str102")
            _itemsGrid.Rows(rowIndex).Cells("Str103").Value = ds.Tables(0).Rows(i)("Str104")
            _itemsGrid.Rows(rowIndex).Cells("Str105").Value = ds.Tables(0).Rows(i)("Str106")
            _itemsGrid.Rows(rowIndex).Cells("Str107").Value = ds.Tables(0).Rows(i)("Str63")
            _itemsGrid.Rows(rowIndex).Cells("Str54").Value = ds.Tables(0).Rows(i)("Str108")
            ' Same excess rule as in LoadItems, but read from this method's own cell names.
            Dim excess As Double = (Val(_itemsGrid.Rows(rowIndex).Cells("Str109").Value) - Val(_itemsGrid.Rows(rowIndex).Cells("Str37").Value)) * 1000
            Select Case ComboBox7.Text
                Case "Str110"
                    If excess > Val(TextBox30.Text) Then
                        _itemsGrid.Rows(rowIndex).Cells("Str63").Value = Format(excess - Val(TextBox30.Text), "Str64")
                        _itemsGrid.Rows(rowIndex).Cells("Str108").Value = Format(Val(_itemsGrid.Rows(rowIndex).Cells("Str52").Value) * Val(TextBox31.Text), "Str62")
                    End If
                Case "Str111"
                    ' Percentage limit as in LoadItems: the Str109 value times 1000 times
                    ' TextBox30 over 100, rounded by the format before the comparison.
                    Dim limit As Double = CDbl(Format(Val(_itemsGrid.Rows(rowIndex).Cells("Str109").Value) * 1000 * Val(TextBox30.Text) / 100, "Str59"))
                    If excess > limit Then
                        _itemsGrid.Rows(rowIndex).Cells("Str60").Value = Format(excess - limit, "Str61")
                        _itemsGrid.Rows(rowIndex).Cells("Str55").Value = Format(Val(_itemsGrid.Rows(rowIndex).Cells("Str52").Value) * Val(TextBox31.Text), "Str62")
                    End If
            End Select
            _itemsGrid.Rows(rowIndex).Cells("Str112").Value = ds.Tables(0).Rows(i)("Str112")
            _itemsGrid.Rows(rowIndex).Cells("Str67").Value = ds.Tables(0).Rows(i)("Str113")
            _itemsGrid.Rows(rowIndex).Cells("Str114").Value = Format(Val(_itemsGrid.Rows(rowIndex).Cells("Str115").Value) + Val(_itemsGrid.Rows(rowIndex).Cells("Str116").Value) - Val(_itemsGrid.Rows(rowIndex).Cells("Str100").Value) + Val(_itemsGrid.Rows(rowIndex).Cells("Str66").Value) - Val(_itemsGrid.Rows(rowIndex).Cells("Str67").Value) - Val(_itemsGrid.Rows(rowIndex).Cells("Str55").Value), "Str40")
            ' Kept in step with Rows.Add, so each pass writes into the row it has just added.
            rowIndex = rowIndex + 1
        Next
        _itemsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
        _itemsGrid.Focus()
        If _itemsGrid.Rows.Count > 0 Then
            ' The selection goes back to the first row, not to the first appended one.
            _itemsGrid.Rows(0).Cells("Str82").Selected = True
        End If
        LabelField47.Text = CStr(_itemsGrid.Rows.Count)
    End Sub

    Private Sub HandleNoOp(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Only Escape is handled: it moves focus to BaseBox, and every other key is left alone.
    ''' </summary>
    Private Sub HandleKeyDownEscape(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            BaseBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order (ComboBox7 selected, ComboBox6 selected, TextBox6 not blank after
    ''' trimming) and stop at the first failure with a message and focus on that control. After
    ''' that, _editMode 1 reloads the grid and any other value appends to it.
    ''' </summary>
    Private Sub HandleSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        If ComboBox7.SelectedIndex = -1 Then
            MsgBox("Str121", MsgBoxStyle.Information)
            ComboBox7.Focus()
            Exit Sub
        End If
        If ComboBox6.SelectedIndex = -1 Then
            MsgBox("Str122", MsgBoxStyle.Information)
            ComboBox6.Focus()
            Exit Sub
        End If
        If Trim(TextBox6.Text) = "" Then
            MsgBox("Str123", MsgBoxStyle.Information)
            TextBox6.Focus()
            Exit Sub
        End If
        If _editMode = 1 Then
            LoadItems()
            Exit Sub
        End If
        AppendItems()
    End Sub

    ''' <summary>
    ''' Recomputes the totals from scratch on each cell event, counting only rows whose Str117 cell
    ''' is True, so an unticked row adds nothing to any sum or count.
    ''' </summary>
    Private Sub UpdateTotals(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Dim count As Integer = 0
        Dim quantityTotal As Double = 0
        BaseBox.Clear()
        Dim baseTotal As Double = 0
        Dim sumTotal As Double = 0
        Dim extraTotal As Double = 0
        Dim positiveCount As Integer = 0
        For i As Integer = 0 To _itemsGrid.Rows.Count - 1
            If _itemsGrid.Rows(i).Cells("Str117").Value = True Then
                ' This refreshes the row's derived cell from its current values before the row's
                ' amounts are added to the totals.
                _itemsGrid.Rows(i).Cells("Str118").Value = Format(Val(_itemsGrid.Rows(i).Cells("Str70").Value) + Val(_itemsGrid.Rows(i).Cells("Str42").Value) - Val(_itemsGrid.Rows(i).Cells("Str46").Value) + Val(_itemsGrid.Rows(i).Cells("Str66").Value) - Val(_itemsGrid.Rows(i).Cells("Str68").Value) - Val(_itemsGrid.Rows(i).Cells("Str108").Value), "Str40")
                baseTotal += Val(_itemsGrid.Rows(i).Cells("Str119").Value)
                count = count + 1
                quantityTotal += Val(_itemsGrid.Rows(i).Cells("Str36").Value)
                sumTotal += Val(_itemsGrid.Rows(i).Cells("Str74").Value)
                extraTotal += Val(_itemsGrid.Rows(i).Cells("Str107").Value)
                ' Only strictly positive values count, so zero, negative or non-numeric cells
                ' (which Val reads as 0 or less) are not counted.
                If Val(_itemsGrid.Rows(i).Cells("Str53").Value) > 0 Then
                    positiveCount = positiveCount + 1
                End If
            End If
        Next
        BaseBox.Text = Format(baseTotal, "Str40")
        ' BaseBox is read back through Val after formatting, so any rounding done by the format
        ' carries into the grand total along with the three other boxes.
        GrandBox.Text = Format(Val(BaseBox.Text) + Val(ExtraBox.Text) + Val(FeeBox.Text) + Val(DecimalBox.Text), "Str97")
        CountLabel2.Text = CStr(count)
        _averageLabel.Text = Format(quantityTotal, "Str120")
        SumLabel.Text = Format(sumTotal, "Str97")
        LabelField54.Text = Format(extraTotal, "Str59")
        ItemCountLabel.Text = CStr(positiveCount)
    End Sub

    ''' <summary>
    ''' With useCurrentQuery set, whatever _sqlText last held, for example the query run by
    ''' LoadItems, is used instead of one built from id. With skipPrompt set, printNow prints one
    ''' copy at once and any other choice shows the preview; otherwise the user is asked.
    ''' </summary>
    Public Sub PrintReport(ByVal id As Integer, ByVal printNow As Boolean, ByVal skipPrompt As Boolean, ByVal reportFile As String, ByVal reportTitle As String, ByVal useCurrentQuery As Boolean)
        Dim ds As New DataSet
        If Not useCurrentQuery Then
            _sqlText = "Str124" & CStr(id)
        End If
        _database.FillDataSet(_sqlText, ds)
        Dim reportData As New TypedDataSet
        Dim rpt As ReportDocument
        ' Values are copied by column position, so column j of the query lands in column j of the
        ' typed table, and the query's column order and count must match that table.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            reportData.Tables("Str125").Rows.Add()
            For j As Integer = 0 To ds.Tables(0).Columns.Count - 1
                reportData.Tables("Str126").Rows(i).Item(j) = ds.Tables(0).Rows(i).Item(j)
            Next
        Next
        rpt = New ReportDocument
        ' Drops the last 9 characters of the startup path before adding the fixed segment and the
        ' file name. For example, "C:\App\bin\Debug" becomes "C:\App\". A startup path shorter
        ' than 9 characters gives a negative length, which Strings.Left rejects.
        rpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Str127" & reportFile)
        rpt.SetDataSource(reportData)
        If skipPrompt Then
            If printNow Then
                rpt.PrintToPrinter(1, False, 0, 0)
                ReleaseReport(rpt)
                Exit Sub
            End If
            ' The viewer's current document is released first. TryCast yields Nothing when the
            ' source is not a ReportDocument, and ReleaseReport ignores Nothing. rpt is not
            ' released here because the viewer keeps using it.
            ReleaseReport(TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument))
            My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
            My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
            My.Forms.ReportConfig.Show()
            Exit Sub
        End If
        ' A cancelled or blank answer gives 0, so nothing happens. Fractions round, so 1.6 opens
        ' the preview. Any other answer does nothing.
        Select Case Math.Round(Val(InputBox("Str128" & AppSettings.PrintCopies & "Str129", "Str130", "Str131", -1, -1)))
            Case 1
                ' The copy count is the same setting shown in the prompt, passed through Val, so
                ' non-numeric text becomes 0.
                rpt.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                ReleaseReport(rpt)
            Case 2
                ReleaseReport(TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument))
                My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
                My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                My.Forms.ReportConfig.Show()
            Case Else
                ReleaseReport(rpt)
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same flow as PrintReport. The built query puts id in twice and includes TextBox8
    ''' with each single quote doubled (a'b becomes a''b), the result of GetActionCode, _companyId
    ''' and AppSettings.UnitCode.
    ''' </summary>
    Public Sub PrintDetailedReport(ByVal id As Integer, ByVal printNow As Boolean, ByVal skipPrompt As Boolean, ByVal reportFile As String, ByVal reportTitle As String, ByVal useCurrentQuery As Boolean)
        Dim ds As New DataSet
        If Not useCurrentQuery Then
            _sqlText = "Str132" & CStr(id) & "Str133" & TextBox8.Text.Replace("'", "''") & "Str134" & GetActionCode() & "Str135" & CStr(id) & "Str136" & CStr(_companyId) & "Str137" & AppSettings.UnitCode & "Str138"
        End If
        _database.FillDataSet(_sqlText, ds)
        Dim reportData As New TypedDataSet
        Dim rpt As ReportDocument
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            reportData.Tables("Str139").Rows.Add()
            For j As Integer = 0 To ds.Tables(0).Columns.Count - 1
                reportData.Tables("Str140").Rows(i).Item(j) = ds.Tables(0).Rows(i).Item(j)
            Next
        Next
        rpt = New ReportDocument
        ' Same path rule as PrintReport: the startup path minus its last 9 characters, then a
        ' fixed segment and reportFile.
        rpt.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Str141" & reportFile)
        rpt.SetDataSource(reportData)
        If skipPrompt Then
            If printNow Then
                rpt.PrintToPrinter(1, False, 0, 0)
                ReleaseReport(rpt)
                Exit Sub
            End If
            ReleaseReport(TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument))
            My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
            My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
            My.Forms.ReportConfig.Show()
            Exit Sub
        End If
        ' The answer is read as in PrintReport: 1 prints the configured number of copies, 2
        ' previews, and a blank, cancelled or any other answer releases the document.
        Select Case Math.Round(Val(InputBox("Str142" & AppSettings.PrintCopies & "Str143", "Str144", "Str145", -1, -1)))
            Case 1
                rpt.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                ReleaseReport(rpt)
            Case 2
                ReleaseReport(TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument))
                My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rpt
                My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                My.Forms.ReportConfig.Show()
            Case Else
                ReleaseReport(rpt)
        End Select
    End Sub

    ''' <summary>
    ''' Close comes before Dispose. Because Nothing is skipped, callers can pass the viewer's source
    ''' even when it is empty or of another type.
    ''' </summary>
    Private Sub ReleaseReport(ByVal doc As ReportDocument)
        If doc IsNot Nothing Then
            doc.Close()
            doc.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Ticks Str117 on every row, then calls RecalculateTotals once after the loop rather than once
    ''' per row.
    ''' </summary>
    Private Sub SelectAllRows(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = 0 To _itemsGrid.Rows.Count - 1
            _itemsGrid.Rows(i).Cells("Str117").Value = True
        Next
        RecalculateTotals()
    End Sub

    ''' <summary>
    ''' Clears Str117 on every row, then calls RecalculateTotals once after the loop.
    ''' </summary>
    Private Sub ClearRowSelection(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = 0 To _itemsGrid.Rows.Count - 1
            _itemsGrid.Rows(i).Cells("Str117").Value = False
        Next
        RecalculateTotals()
    End Sub
End Class
