Imports Microsoft.Reporting.WinForms

''' <summary>
''' Form with two side-by-side grids, each built from its own company-wide query and the selected
''' date range. The two loaders leave their running totals and final balances in the class-level
''' fields. The refresh and print handlers then read those fields and the finished grid rows.
''' </summary>
Public Class LedgerComparisonForm

    Dim tmpDS As New DataSet
    ''' <summary>
    ''' This one data-access object serves both loaders. They call FillDataSet for the list of
    ''' records and ExecuteScalar twice for each record to fetch its amounts.
    ''' </summary>
    Dim objData As New DataAccess3
    ''' <summary>
    ''' Scratch query text. The loaders overwrite it before every FillDataSet or ExecuteScalar call,
    ''' so its value only matters for the call that follows it.
    ''' </summary>
    Dim strQuery As String
    ''' <summary>
    ''' The left loader clears and refills this dataset on every refresh. Only Tables(0) is read.
    ''' </summary>
    Dim dsLeft As New DataSet
    Dim dsRight As New DataSet
    Dim strTemp As String = ""
    Dim fa As Double = 0.0
    ''' <summary>
    ''' Left-side accumulators. The Sub pair restarts at zero at each group break. The Tot pair runs
    ''' across every record and stays set after loading, because RefreshButton_Click reads it for
    ''' the total box.
    ''' </summary>
    Dim gLeftSubDebit, gLeftSubCredit, gLeftTotDebit, gLeftTotCredit As Double
    ''' <summary>
    ''' Right-side accumulators with the same reset rules as the left ones. LoadRightGrid fills them
    ''' and RefreshButton_Click reads them.
    ''' </summary>
    Dim gRightSubDebit, gRightSubCredit, gRightTotDebit, gRightTotCredit As Double
    ''' <summary>
    ''' Each balance is set only from the grand-total row after the last record. It stays 0 when a
    ''' query returns no rows, so an empty side compares as a zero balance.
    ''' </summary>
    Dim gLeftBalance, gRightBalance As Double

#Region "Form Events"

    ''' <summary>
    ''' Seeds the date range from AppSettings. Every per-record query in both loaders reads these
    ''' two pickers, so a refresh after changing them recomputes all amounts for the new range.
    ''' </summary>
    Private Sub LedgerComparisonForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        _fromDatePicker.Value = AppSettings.FromDate
        _toDatePicker.Value = AppSettings.ToDate
    End Sub

    ''' <summary>
    ''' The order of steps matters. Both loaders must finish before the total, the balancing rows
    ''' and the visibility pass run, because all three read the accumulator fields and the last rows
    ''' the loaders wrote. The wait form stays up only while the two loaders query.
    ''' </summary>
    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _refreshButton.Click

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
        LoadLeftGrid()
        LoadRightGrid()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        ' Right net minus left net, with two decimals. Example: right credit 500 and right debit
        ' 200 give 300. Left debit 400 and left credit 150 give 250. The box then shows "50.00".
        _totalTextBox.Text = Format(gRightTotCredit - gRightTotDebit - (gLeftTotDebit - gLeftTotCredit), "##0.00")

        ' The loaders end each grid with an empty row followed by the grand-total row. This fills
        ' that empty row with an "Advance" line for the shortfall and restates the last row as the
        ' larger balance. Example: left 800 and right 1000 give "200.00" and "1000.00". The count
        ' guard avoids negative indexes on an empty grid.
        If gLeftBalance < gRightBalance AndAlso _leftGrid.Rows.Count >= 2 Then
            _leftGrid.Rows(_leftGrid.Rows.Count - 2).Cells("").Value = 0
            _leftGrid.Rows(_leftGrid.Rows.Count - 2).Cells("").Value = "Advance"
            _leftGrid.Rows(_leftGrid.Rows.Count - 2).Cells("").Value = Format(gRightBalance - gLeftBalance, "##0.00")
            _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = Format(gRightBalance, "##0.00")
        End If

        ' Mirror of the left case: the right side gets a "Due" line for the excess. When the two
        ' balances are equal, neither branch runs and neither grid changes.
        If gLeftBalance > gRightBalance AndAlso _rightGrid.Rows.Count >= 2 Then
            _rightGrid.Rows(_rightGrid.Rows.Count - 2).Cells(_rightNameColumn.Name).Value = 0
            _rightGrid.Rows(_rightGrid.Rows.Count - 2).Cells(_rightDescriptionColumn.Name).Value = "Due"
            _rightGrid.Rows(_rightGrid.Rows.Count - 2).Cells(_rightBalanceColumn.Name).Value = Format(gLeftBalance - gRightBalance, "##0.00")
            _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = Format(gLeftBalance, "##0.00")
        End If

        ' Val turns text and blank cells into 0, so only rows whose second test also matches are
        ' affected. Matching rows are shown when the check box is checked and hidden when it is
        ' clear. The same rule is applied again on every refresh, because the loaders rebuild the
        ' rows.
        For GrdRowCount1 As Integer = 0 To _leftGrid.Rows.Count - 1
            If Val(_leftGrid.Rows(GrdRowCount1).Cells("").Value) = 0 And _leftGrid.Rows(GrdRowCount1).Cells(_leftIdColumn.Name).Value = "" Then
                _leftGrid.Rows(GrdRowCount1).Visible = _hideZeroCheckBox.Checked
            End If
        Next

        ' Same visibility pass for the right grid, using the same check-box state.
        For GrdRowCount1 As Integer = 0 To _rightGrid.Rows.Count - 1
            If Val(_rightGrid.Rows(GrdRowCount1).Cells("").Value) = 0 And _rightGrid.Rows(GrdRowCount1).Cells("").Value = "" Then
                _rightGrid.Rows(GrdRowCount1).Visible = _hideZeroCheckBox.Checked
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies rows from both grids into the dt_CurrentStock table of a new typed dataset, left grid
    ''' first, then right. It binds that table as the only data source of the shared report form's
    ''' local report and shows the form. Some branches also write values back into the grid cells,
    ''' so the grids can change after printing.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _printButton.Click

        Dim objPrn As New TypedDataSet
        ' Index of the next table row to fill and also the sequence value stored in each row. Each
        ' Rows.Add must be followed by writes to Rows(k) and then k + 1, or the writes land on the
        ' wrong row.
        Dim k As Integer = 0
        Dim rds As ReportDataSource

        For GrdRowCount1 As Integer = 0 To _leftGrid.Rows.Count - 1
            ' A row labelled "Opening Balance" starts an inner scan that walks forward from that
            ' row. The outer loop still goes on to visit the following rows itself afterwards.
            If _leftGrid.Rows(GrdRowCount1).Cells("").Value = "Opening Balance" Then
                For GrdRowCount As Integer = GrdRowCount1 To _leftGrid.Rows.Count - 1
                    ' This skips a row only when its amount reads as zero, its other cell matches
                    ' and the check box is clear. Those are the same rows the refresh pass hides,
                    ' so the printout leaves out what the grid is hiding.
                    If Not (Val(_leftGrid.Rows(GrdRowCount).Cells("").Value) = 0 And _leftGrid.Rows(GrdRowCount).Cells("").Value = "" And Not _hideZeroCheckBox.Checked) Then
                        If _leftGrid.Rows(GrdRowCount).Cells(_leftIdColumn.Name).Value = "" Then
                            ' Writes back into the starting row's credit cell before copying, so
                            ' the value stays in the grid after printing.
                            _leftGrid.Rows(GrdRowCount1).Cells(_leftCreditColumn.Name).Value = _leftGrid.Rows(GrdRowCount).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows.Add()
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = ""
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount1).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount).Cells("").Value
                            ' Val turns the balance text, which the loaders stored as formatted
                            ' strings, back into a number for the table.
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = Val(_leftGrid.Rows(GrdRowCount).Cells(_leftBalanceColumn.Name).Value)
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = k
                            k = k + 1
                        End If
                        ' The first later row that matches this test is emitted and ends the inner
                        ' scan only. Control then returns to the outer loop at its next row.
                        If _leftGrid.Rows(GrdRowCount).Cells("").Value = "" Then
                            _leftGrid.Rows(GrdRowCount1).Cells("").Value = _leftGrid.Rows(GrdRowCount).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows.Add()
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = ""
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount1).Cells(_leftDescriptionColumn.Name).Value
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = Val(_leftGrid.Rows(GrdRowCount).Cells("").Value)
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = k
                            k = k + 1
                            Exit For
                        End If
                    End If
                Next
            ElseIf _leftGrid.Rows(GrdRowCount1).Cells("").Value = "" Then
                _leftGrid.Rows(GrdRowCount1).Cells("").Value = _leftGrid.Rows(GrdRowCount1).Cells("").Value
                ' Each matching single row adds exactly one table row, numbered by k in the same
                ' way as the inner scan.
                objPrn.Tables("dt_CurrentStock").Rows.Add()
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = ""
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount1).Cells("").Value
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount1).Cells("").Value
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = Val(_leftGrid.Rows(GrdRowCount1).Cells("").Value)
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = k
                k = k + 1
            ElseIf _leftGrid.Rows(GrdRowCount1).Cells("").Value = "" Then
                _leftGrid.Rows(GrdRowCount1).Cells("").Value = _leftGrid.Rows(GrdRowCount1).Cells("").Value
                objPrn.Tables("dt_CurrentStock").Rows.Add()
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = ""
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount1).Cells("").Value
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount1).Cells("").Value
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = Val(_leftGrid.Rows(GrdRowCount1).Cells("").Value)
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = k
                k = k + 1
            ElseIf _leftGrid.Rows(GrdRowCount1).Cells("").Value = "" Then
                ' A row matching this last test adds its row and then ends the whole left-grid
                ' pass through the Exit For below.
                _leftGrid.Rows(GrdRowCount1).Cells(_leftCreditColumn.Name).Value = _leftGrid.Rows(GrdRowCount1).Cells(_leftCreditColumn.Name).Value
                objPrn.Tables("dt_CurrentStock").Rows.Add()
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = ""
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount1).Cells(_leftDescriptionColumn.Name).Value
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = _leftGrid.Rows(GrdRowCount1).Cells("").Value
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = Val(_leftGrid.Rows(GrdRowCount1).Cells("").Value)
                objPrn.Tables("dt_CurrentStock").Rows(k)("") = k
                k = k + 1
                Exit For
            End If
        Next

        ' Right-grid pass. It keeps counting from the current k, so right rows follow the left
        ' rows in the same table with unbroken sequence numbers.
        For GrdRowCount2 As Integer = 0 To _rightGrid.Rows.Count - 1
            If _rightGrid.Rows(GrdRowCount2).Cells("").Value = "" Then
                For GrdRowCount3 As Integer = GrdRowCount2 To _rightGrid.Rows.Count - 1
                    ' Same hide-zero filter as the left pass, so rows hidden in the right grid are
                    ' left out of the printout.
                    If Not (Val(_rightGrid.Rows(GrdRowCount3).Cells("").Value) = 0 And _rightGrid.Rows(GrdRowCount3).Cells("").Value = "" And Not _hideZeroCheckBox.Checked) Then
                        If _rightGrid.Rows(GrdRowCount3).Cells(_rightIdColumn.Name).Value = "" Then
                            _rightGrid.Rows(GrdRowCount2).Cells("").Value = _rightGrid.Rows(GrdRowCount3).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows.Add()
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = ""
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = _rightGrid.Rows(GrdRowCount2).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = _rightGrid.Rows(GrdRowCount3).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = Val(_rightGrid.Rows(GrdRowCount3).Cells("").Value)
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = k
                            k = k + 1
                        End If
                        ' The first later row matching this test is emitted and stops the inner
                        ' scan. The outer loop continues from its next row.
                        If _rightGrid.Rows(GrdRowCount3).Cells("").Value = "" Then
                            _rightGrid.Rows(GrdRowCount2).Cells("").Value = _rightGrid.Rows(GrdRowCount3).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows.Add()
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = ""
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = _rightGrid.Rows(GrdRowCount2).Cells("").Value
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = _rightGrid.Rows(GrdRowCount3).Cells(_rightDescriptionColumn.Name).Value
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = Val(_rightGrid.Rows(GrdRowCount3).Cells("").Value)
                            objPrn.Tables("dt_CurrentStock").Rows(k)("") = k
                            k = k + 1
                            Exit For
                        End If
                    End If
                Next
            End If
        Next

        ' The report form is reached through its default instance, so every print reuses one
        ' viewer.
        My.Forms.LocalReportForm.ReportViewer1.ProcessingMode = ProcessingMode.Local
        Dim localReport As LocalReport = My.Forms.LocalReportForm.ReportViewer1.LocalReport
        ' The report file path starts from the application startup folder with its last nine
        ' characters dropped.
        localReport.ReportPath = Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & ""
        rds = New ReportDataSource()
        rds.Name = ""
        rds.Value = objPrn.Tables("dt_CurrentStock")
        ' Clearing first leaves the new table as the viewer's only source, even when the same
        ' report form was used before.
        localReport.DataSources.Clear()
        localReport.DataSources.Add(rds)
        My.Forms.LocalReportForm.ReportViewer1.LocalReport.Refresh()
        ' The company name parameter is set before RefreshReport so that the render includes it.
        localReport.SetParameters(New ReportParameter() {New ReportParameter("parCompName", AppSettings.CompanyName)})
        My.Forms.LocalReportForm.ReportViewer1.RefreshReport()
        My.Forms.LocalReportForm.Show()

    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _closeButton.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The check fails for rows where the loaders wrote 0 into the name column (some subtotal and
    ''' total rows), so double-clicking those does nothing. Other rows open the listing form as an
    ''' MDI child of the session form and bring it to the front.
    ''' </summary>
    Private Sub LeftGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _leftGrid.CellDoubleClick
        If _leftGrid.CurrentRow IsNot Nothing AndAlso _leftGrid.CurrentRow.Cells(_leftNameColumn.Name).Value > 0 Then
            AppSettings.CurrentFormName = ""
            My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
            My.Forms.ListingForm.Show()
            My.Forms.ListingForm.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Right-grid counterpart. It opens the same listing form, but its check reads a different cell
    ''' from the one the left grid uses.
    ''' </summary>
    Private Sub RightGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _rightGrid.CellDoubleClick
        If _rightGrid.CurrentRow IsNot Nothing AndAlso _rightGrid.CurrentRow.Cells("").Value > 0 Then
            AppSettings.CurrentFormName = ""
            My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
            My.Forms.ListingForm.Show()
            My.Forms.ListingForm.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Re-applies visibility without reloading. Unlike the refresh pass, the test here is a single
    ''' cell equal to 0. A checked box shows those rows and a cleared box hides them.
    ''' </summary>
    Private Sub HideZeroCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _hideZeroCheckBox.CheckedChanged
        For GrdRowCount1 As Integer = 0 To _leftGrid.Rows.Count - 1
            If _leftGrid.Rows(GrdRowCount1).Cells("").Value = 0 Then
                _leftGrid.Rows(GrdRowCount1).Visible = _hideZeroCheckBox.Checked
            End If
        Next
        For GrdRowCount1 As Integer = 0 To _rightGrid.Rows.Count - 1
            If _rightGrid.Rows(GrdRowCount1).Cells("").Value = 0 Then
                _rightGrid.Rows(GrdRowCount1).Visible = _hideZeroCheckBox.Checked
            End If
        Next
    End Sub
#End Region

#Region "Procedures And Functions"

    ''' <summary>
    ''' Rebuilds the left grid from one company query. The first record, and every record whose
    ''' grouping value differs from the previous one, opens a header row (PaleTurquoise). Each
    ''' record gets a detail row whose two amounts come from per-record date-range queries. A group
    ''' change writes a subtotal row (LemonChiffon). After the last record it writes a final
    ''' subtotal, an empty row and a grand-total row (LightGreen), and that last row sets
    ''' gLeftBalance.
    ''' </summary>
    Public Sub LoadLeftGrid()
        ' Empties every table in dsLeft before the refill, so rows from a previous refresh cannot
        ' mix with the new result.
        dsLeft.Clear()
        strQuery = "" & AppSettings.CompanyId & ""
        objData.FillDataSet(strQuery, dsLeft)
        ' The grid is rebuilt from nothing each time. Advance or Due lines and print write-backs
        ' from earlier runs are lost here.
        _leftGrid.Rows.Clear()
        gLeftSubDebit = 0.0
        gLeftSubCredit = 0.0
        gLeftTotDebit = 0.0
        gLeftTotCredit = 0.0
        ' With no records the loop below never runs. The grid stays empty and the balance stays 0.
        gLeftBalance = 0.0

        ' Record 0 has no predecessor to compare with, so it always opens a header. Later records
        ' compare their grouping value with the one before. Groups are therefore only detected
        ' between consecutive records, and a group split apart by the query's row order would get
        ' two headers and two subtotals.
        For RowIndex As Integer = 0 To dsLeft.Tables(0).Rows.Count - 1
            Select Case RowIndex
                Case 0
                    _leftGrid.Rows.Add()
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftIdColumn.Name).Value = ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = 0
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftDebitColumn.Name).Value = ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.PaleTurquoise
                    _leftGrid.Rows.Add()
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftKeyColumn.Name).Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftNameColumn.Name).Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftDescriptionColumn.Name).Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    ' The two queries are built by joining the company id, a value from the
                    ' current row and both picker dates formatted with AppSettings.DateFormat.
                    ' Each query returns one amount for the selected period.
                    strQuery = "" & AppSettings.CompanyId & "" & _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value & "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = objData.ExecuteScalar(strQuery)
                    strQuery = "" & AppSettings.CompanyId & "" & _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftNameColumn.Name).Value & "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = objData.ExecuteScalar(strQuery)
                    ' The detail balance is the first amount minus the credit amount. Example:
                    ' 1200 and 450 give 750.
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = Format(Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value) - Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftCreditColumn.Name).Value), "")
                    ' Each record's amounts go into both the group subtotals and the grand totals.
                    ' That is why the subtotal pair can be reset at a group break without losing
                    ' the grand figures.
                    gLeftSubDebit += Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value)
                    gLeftSubCredit += Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value)
                    gLeftTotDebit += Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value)
                    gLeftTotCredit += Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftCreditColumn.Name).Value)
                    ' When the first record is also the last one, the closing subtotal and
                    ' grand-total rows must be written here, because the later-records branch
                    ' never runs.
                    If RowIndex = dsLeft.Tables(0).Rows.Count - 1 Then
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftIdColumn.Name).Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftNameColumn.Name).Value = 0
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = gLeftSubDebit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = gLeftSubCredit
                        ' Example: subtotals of 2000 and 1500 give "500.00". The "##0.00" format
                        ' has no thousands separators, so Val later reads the whole number back.
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftBalanceColumn.Name).Value = Format(Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value) - Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value), "##0.00")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftDescriptionColumn.Name).Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                        ' Reset so the next group, if any, starts from zero.
                        gLeftSubDebit = 0.0
                        gLeftSubCredit = 0.0
                        ' Two rows are added. The first stays empty as a spacer and the second
                        ' becomes the grand total. RefreshButton_Click relies on this layout when
                        ' it writes the Advance line into the second-to-last row.
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftNameColumn.Name).Value = 0
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftDescriptionColumn.Name).Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = gLeftTotDebit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = gLeftTotCredit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = Format(Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value) - Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value), "##0.00")
                        ' Read back from the formatted text. Val parses a leading minus and the
                        ' decimals, so "-250.00" becomes -250.
                        gLeftBalance = Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftBalanceColumn.Name).Value)
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                    End If
                Case Is > 0
                    ' The grouping value changed. The previous group is closed before the current
                    ' record's detail row is added, so the subtotals written here still hold only
                    ' the previous group's records.
                    If dsLeft.Tables(0).Rows(RowIndex)("") <> dsLeft.Tables(0).Rows(RowIndex - 1)("") Then
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = 0
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftDebitColumn.Name).Value = gLeftSubDebit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = gLeftSubCredit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftBalanceColumn.Name).Value = Format(Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftDebitColumn.Name).Value) - Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value), "")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                        gLeftSubDebit = 0.0
                        gLeftSubCredit = 0.0
                        ' A spacer row, then the header for the new group.
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = 0
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftCreditColumn.Name).Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.PaleTurquoise
                    End If
                    ' Every record from the second one on gets a detail row, whether or not it
                    ' opened a new group.
                    _leftGrid.Rows.Add()
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftGroupColumn.Name).Value = dsLeft.Tables(0).Rows(RowIndex)("")
                    strQuery = "" & AppSettings.CompanyId & "" & _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftNameColumn.Name).Value & "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = objData.ExecuteScalar(strQuery)
                    strQuery = "" & AppSettings.CompanyId & "" & _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value & "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & ""
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = objData.ExecuteScalar(strQuery)
                    ' Same difference as for the first record: the first amount minus the second,
                    ' kept as formatted text.
                    _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = Format(Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value) - Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value), "")
                    gLeftSubDebit += Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value)
                    gLeftSubCredit += Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value)
                    gLeftTotDebit += Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value)
                    gLeftTotCredit += Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftCreditColumn.Name).Value)
                    ' The last record closes the final group and writes the grand totals. With two
                    ' or more records this is the only place that sets gLeftBalance.
                    If RowIndex = dsLeft.Tables(0).Rows.Count - 1 Then
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = dsLeft.Tables(0).Rows(RowIndex)("")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = 0
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftDescriptionColumn.Name).Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftDebitColumn.Name).Value = gLeftSubDebit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = gLeftSubCredit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = Format(Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value) - Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value), "")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                        gLeftSubDebit = 0.0
                        gLeftSubCredit = 0.0
                        ' Spacer row, then the grand-total row, matching the layout the refresh
                        ' handler expects.
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows.Add()
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftKeyColumn.Name).Value = dsLeft.Tables(0).Rows(RowIndex)("")
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = 0
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = gLeftTotDebit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells(_leftCreditColumn.Name).Value = gLeftTotCredit
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = Format(Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value) - Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value), "")
                        ' Val parses the grand-total balance text back into a number for the
                        ' comparison in RefreshButton_Click.
                        gLeftBalance = Val(_leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value)
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).Cells("").Value = ""
                        _leftGrid.Rows(_leftGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                    End If
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Builds the right grid in the same pattern as LoadLeftGrid, with its own dataset,
    ''' accumulators and gRightBalance. Here the first header is labelled "Opening Balance", and
    ''' each balance subtracts the debit amount from the other amount, the reverse of the left side.
    ''' An empty result leaves the grid empty and gRightBalance at 0.
    ''' </summary>
    Public Sub LoadRightGrid()
        ' Clears the previous right-side result before the refill. The left dataset is not
        ' touched.
        dsRight.Clear()
        strQuery = "" & AppSettings.CompanyId & ""
        objData.FillDataSet(strQuery, dsRight)
        _rightGrid.Rows.Clear()
        gRightSubDebit = 0.0
        gRightSubCredit = 0.0
        gRightTotDebit = 0.0
        gRightTotCredit = 0.0
        gRightBalance = 0.0

        For RowIndex As Integer = 0 To dsRight.Tables(0).Rows.Count - 1
            Select Case RowIndex
                Case 0
                    _rightGrid.Rows.Add()
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = "Opening Balance"
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = 0
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDescriptionColumn.Name).Value = dsRight.Tables(0).Rows(RowIndex)("")
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value = ""
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.PaleTurquoise
                    _rightGrid.Rows.Add()
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightKeyColumn.Name).Value = dsRight.Tables(0).Rows(RowIndex)("")
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDateColumn.Name).Value = dsRight.Tables(0).Rows(RowIndex)("")
                    strQuery = "" & AppSettings.CompanyId & "" & _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value & "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & ""
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = objData.ExecuteScalar(strQuery)
                    strQuery = "" & AppSettings.CompanyId & "" & _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value & "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & ""
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = objData.ExecuteScalar(strQuery)
                    ' Balance for the first record: the other amount minus the debit amount.
                    ' Example: 900 against a debit of 300 gives 600.
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = Format(Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value) - Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value), "")
                    gRightSubDebit += Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                    gRightSubCredit += Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                    gRightTotDebit += Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                    gRightTotCredit += Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                    ' Single-record case: the closing rows must be written here because the
                    ' later-records branch never runs.
                    If RowIndex = dsRight.Tables(0).Rows.Count - 1 Then
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = 0
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightSubDebit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightSubCredit
                        ' Subtotal balance is computed from the values just written on this row,
                        ' so the cells must be filled before this line.
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = Format(Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value) - Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value), "##0.00")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDescriptionColumn.Name).Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                        gRightSubDebit = 0.0
                        gRightSubCredit = 0.0
                        ' Spacer row, then the grand-total row. The refresh handler writes its Due
                        ' line into the spacer.
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightIdColumn.Name).Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightKeyColumn.Name).Value = dsRight.Tables(0).Rows(RowIndex)("")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = 0
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightTotDebit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightTotCredit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = Format(Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value) - Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value), "")
                        ' The only place besides the last-record branch below that sets
                        ' gRightBalance. The value is parsed back from the formatted text.
                        gRightBalance = Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                    End If
                Case Is > 0
                    ' A change in the grouping value closes the previous group first. Its
                    ' subtotals do not yet include the current record.
                    If dsRight.Tables(0).Rows(RowIndex)("") <> dsRight.Tables(0).Rows(RowIndex - 1)("") Then
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightNameColumn.Name).Value = 0
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightSubDebit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightSubCredit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = Format(Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value) - Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value), "##0.00")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                        ' Reset so the new group's subtotal starts from zero.
                        gRightSubDebit = 0.0
                        gRightSubCredit = 0.0
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = 0
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.PaleTurquoise
                    End If
                    ' Detail row for every record after the first.
                    _rightGrid.Rows.Add()
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDescriptionColumn.Name).Value = dsRight.Tables(0).Rows(RowIndex)("")
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                    strQuery = "" & AppSettings.CompanyId & "" & _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value & "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & ""
                    ' The first query's result goes into the debit column, and the balance below
                    ' subtracts it.
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value = objData.ExecuteScalar(strQuery)
                    strQuery = "" & AppSettings.CompanyId & "" & _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value & "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & ""
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = objData.ExecuteScalar(strQuery)
                    ' Example: 1500 against a debit of 400 gives "1100.00".
                    _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = Format(Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value) - Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value), "##0.00")
                    ' The debit subtotal reads from the debit column, so a change to which query
                    ' fills that column also changes the subtotals.
                    gRightSubDebit += Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value)
                    gRightSubCredit += Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                    gRightTotDebit += Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                    gRightTotCredit += Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                    ' The last record closes the final group and writes the grand totals that
                    ' RefreshButton_Click compares with the left side.
                    If RowIndex = dsRight.Tables(0).Rows.Count - 1 Then
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = dsRight.Tables(0).Rows(RowIndex)("")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightNameColumn.Name).Value = 0
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightSubDebit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightSubCredit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = Format(Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value) - Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value), "##0.00")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                        gRightSubDebit = 0.0
                        gRightSubCredit = 0.0
                        ' Spacer row, then the grand-total row. This keeps the same last-two-rows
                        ' layout as the single-record path.
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows.Add()
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightIdColumn.Name).Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightKeyColumn.Name).Value = dsRight.Tables(0).Rows(RowIndex)("")
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = 0
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightTotDebit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = gRightTotCredit
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = Format(Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value) - Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells(_rightDebitColumn.Name).Value), "##0.00")
                        ' Final right balance, parsed from the formatted grand-total text.
                        ' RefreshButton_Click compares it with gLeftBalance.
                        gRightBalance = Val(_rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value)
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).Cells("").Value = ""
                        _rightGrid.Rows(_rightGrid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
                    End If
            End Select
        Next

    End Sub

#End Region

End Class
