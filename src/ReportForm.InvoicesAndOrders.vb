' Writes two fixed-width plain-text reports, one of invoice lines and one of order lines, each
' filtered by the category box and the two date pickers on the form. Each method empties its
' dataset, builds a SQL string into the shared _commandText field, fills the dataset through
' _queryExecutor.RepD, then walks the rows writing page headers, row lines and running totals to a
' VB file number. A line counter and a header flag work together to break pages and reprint the
' header. The file is closed in a Finally block, and only then does OpenModeCombo decide whether
' Notepad shows it or prints it.
Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds Report1.txt from invoice lines. Each row takes two lines, so a page holds 25 rows:
    ''' the header leaves the counter at 16, and after the 25th row it reaches 66, which passes 65
    ''' and forces a break.
    ''' </summary>
    Public Sub ExportDetailReport2()
        Dim lnPageNo As Integer = 0
        Dim lnline As Integer
        ' True means the next row must be preceded by a page header. It starts True so the first
        ' row opens page 1, and it is set again after each form feed.
        Dim lilogic As Boolean = True
        Dim lnfno As Integer
        ' FreeFile returns an unused file number. FileOpen in Output mode creates or overwrites
        ' the file, so each run replaces the previous report.
        lnfno = FreeFile()
        Dim filename As String = CrystalReportAppPath() & "Report1.txt"
        FileOpen(lnfno, filename, OpenMode.Output)
        Try
        ' Emptying the dataset before RepD keeps rows from an earlier run out of this report.
        DataSetKill(SourceDataSet13)

        ' The category text is only a lower bound on the ledger sub-account code, compared as
        ' text, and its single quotes are doubled so it stays one SQL literal. Both dates are
        ' inclusive and formatted with DBDateStyle. Amount is computed in SQL, so Qty 3 at Rate
        ' 12.5 gives 37.5. The inner join on item groups leaves out invoice lines whose group code
        ' has no match.
        _commandText = "SELECT  INVMaster.InvAbbr + ' ' +  RIGHT(Convert(varchar(50),INVMaster.InvNo),(5)) AS [Invoice No], INVMaster.InvDate AS [Invoice Date], " & _
        "PrtCustomerMaster.PrtCode AS Code, PrtCustomerMaster.PrtDesc AS Description, INVTran.InvQty AS Qty, " & _
        "PrtAdditionalItemGroupsMaster.PrtAGDesc AS [Unit Desc], INVTran.InvRate AS Rate, " & _
        "cast(INVTran.InvQty as decimal)* INVTran.InvRate AS Amount, PrtCustomerMaster.PrtSubAcCode AS [LedAcc Code], " & _
        "PrtCustomerMaster.PrtSubAcName AS [LedAcc Name]  FROM " & _
        "PrtCustomerMaster INNER JOIN    INVMaster INNER JOIN    INVTran ON INVMaster.InvNo = INVTran.InvNo ON " & _
        "PrtCustomerMaster.PrtCode = INVTran.InvPrtCode INNER JOIN   PrtAdditionalItemGroupsMaster ON " & _
        "INVTran.InvPrtAGCode = PrtAdditionalItemGroupsMaster.PrtAGCode" & _
        " where (PrtCustomerMaster.PrtSubAcCode>= '" & CategoryComboBox.Text.Replace("'", "''") & "')   AND (INVMaster.InvDate >= '" & Format(FromDatePicker.Value, AppSettings.DBDateStyle) & "') AND (INVMaster.InvDate <= '" & Format(ToDatePicker.Value, AppSettings.DBDateStyle) & "') order by InvMaster.InvNo"

        _queryExecutor.RepD(_commandText, SourceDataSet13)

        ' These are the footer totals. TAMOUNT sums the Rate column, while TVATAMT and TNETAMT
        ' both sum Amount, so the last two totals print the same figure.
        Dim TQTY, TAMOUNT, TVATAMT, TNETAMT As Double
        ' With no rows the loop is skipped, so no header or page number is written and the footer
        ' shows zero totals.
        For I As Integer = 0 To SourceDataSet13.Tables(0).Rows.Count - 1

            If lilogic Then
                lnPageNo += 1
                PrintLine(lnfno, Chr(18))
                PrintLine(lnfno, AppSettings.rptline("", 166))
                PrintLine(lnfno, Space(15) & AppSettings.rptline("Page No", 136) & AppSettings.PadText("Page " & lnPageNo, 15, True))
                PrintLine(lnfno, AppSettings.rptline("", 166))
                PrintLine(lnfno, "Item Group" & CategoryComboBox.Text)
                PrintLine(lnfno, "")
                PrintLine(lnfno, "Detailed Sales Cash Account ")
                PrintLine(lnfno, AppSettings.ReportCompName)
                PrintLine(lnfno, "Period " & FromDatePicker.Text & " to " & ToDatePicker.Text)
                PrintLine(lnfno, "")

                ' The report date uses the database date style, while the Period line above uses
                ' the pickers' display text.
                PrintLine(lnfno, "Report Date :" & Format(Now.Date, AppSettings.DBDateStyle))
                PrintLine(lnfno, StrDup(166, "="))
                PrintLine(lnfno, "")
                PrintLine(lnfno, "")
                PrintLine(lnfno, StrDup(166, "-"))
                PrintLine(lnfno, "Trans. Date")
                PrintLine(lnfno, "Invoice No ")
                PrintLine(lnfno, StrDup(166, "="))
                lilogic = False
                ' The header above takes 16 lines, so the row counter restarts at 16 on each new
                ' page.
                lnline = 16

            End If
            lilogic = False
            ' Text values are cut with Strings.Left and padded by AppSettings.PadText to fixed
            ' widths, joined by Chr(179) separators. Val turns Qty, Rate and Amount into Double
            ' before Format, so 37.5 prints as 37.50. The Amount value fills both of the last two
            ' columns.
            PrintLine(lnfno, AppSettings.PadText(I + 1, 3, True) & Chr(179) & AppSettings.PadText(SourceDataSet13.Tables(0).Rows(I)("Invoice No"), 8, False) & Chr(179) & AppSettings.PadText(SourceDataSet13.Tables(0).Rows(I)("Invoice Date"), 10, True) & _
                             Chr(179) & AppSettings.PadText(Strings.Left(SourceDataSet13.Tables(0).Rows(I)("Description"), 40), 40, False) & Chr(179) & AppSettings.PadText(Strings.Left(SourceDataSet13.Tables(0).Rows(I)("LedAcc Name"), 26), 26, False) & _
                             Space(12) & AppSettings.PadText(Format(Val(SourceDataSet13.Tables(0).Rows(I)("Qty")), "########.#0"), 14, True) & Chr(179) & AppSettings.PadText(Format(Val(SourceDataSet13.Tables(0).Rows(I)("Rate")), "########.#0"), 12, True) & Chr(179) & _
                             AppSettings.PadText(Format(Val(SourceDataSet13.Tables(0).Rows(I)("Amount")), "########.#0"), 12, True) & Chr(179) & AppSettings.PadText(Format(Val(SourceDataSet13.Tables(0).Rows(I)("Amount")), "########.#0"), 12, True))
            ' The second line of the row puts the ledger account code under the description
            ' column, which is why the counter grows by two.
            PrintLine(lnfno, AppSettings.PadText("", 5, True) & Chr(179) & AppSettings.PadText("", 8, False) & Chr(179) & AppSettings.PadText("", 10, True) & Chr(179) & AppSettings.PadText(Strings.Left(SourceDataSet13.Tables(0).Rows(I)("LedAcc Code"), 40), 40, False))
            lnline = lnline + 2
            TQTY = TQTY + Val(SourceDataSet13.Tables(0).Rows(I)("Qty"))
            TAMOUNT = TAMOUNT + Val(SourceDataSet13.Tables(0).Rows(I)("Rate"))
            TVATAMT = TVATAMT + Val(SourceDataSet13.Tables(0).Rows(I)("Amount"))
            TNETAMT = TNETAMT + Val(SourceDataSet13.Tables(0).Rows(I)("Amount"))


            ' A break happens once more than 65 lines are used. It writes a wide rule and a
            ' Chr(12) form feed, and the flag makes the next row print a fresh header.
            If lnline > 65 Then
                PrintLine(lnfno, StrDup(190, "-"))
                PrintLine(lnfno, Chr(12))
                lilogic = True
            End If
        Next
        ' The underline, total and double-rule lines reuse the row widths so the figures sit under
        ' their columns. The 38-wide Total label takes the place of the 26-wide column plus the 12
        ' spaces.
        PrintLine(lnfno, AppSettings.PadText("", 5, True) & Chr(179) & AppSettings.PadText("", 8, False) & Chr(179) & AppSettings.PadText("", 10, True) & Chr(179) & AppSettings.PadText("", 40, False) & Chr(179) & AppSettings.PadText("", 26, False) & Space(12) & AppSettings.PadText(StrDup(12, "-"), 14, True) & Chr(179) & AppSettings.PadText(StrDup(12, "-"), 12, True) & Chr(179) & AppSettings.PadText(StrDup(12, "-"), 12, True) & Chr(179) & AppSettings.PadText(StrDup(12, "-"), 12, True))
        PrintLine(lnfno, AppSettings.PadText("", 5, True) & Chr(179) & AppSettings.PadText("", 8, False) & Chr(179) & AppSettings.PadText("", 10, True) & Chr(179) & AppSettings.PadText("", 40, False) & Chr(179) & AppSettings.PadText("Total ", 38, True) _
                       & AppSettings.PadText(Format(TQTY, "########.#0"), 14, True) & Chr(179) & AppSettings.PadText(Format(TAMOUNT, "########.#0"), 12, True) & Chr(179) & AppSettings.PadText(Format(TVATAMT, "########.#0"), 12, True) & Chr(179) & AppSettings.PadText(Format(TNETAMT, "########.#0"), 12, True))
        PrintLine(lnfno, AppSettings.PadText("", 5, True) & Chr(179) & AppSettings.PadText("", 8, False) & Chr(179) & AppSettings.PadText("", 10, True) & Chr(179) & AppSettings.PadText("", 40, False) & Chr(179) & AppSettings.PadText("", 26, False) & Space(12) & AppSettings.PadText(StrDup(12, "="), 14, True) & Chr(179) & AppSettings.PadText(StrDup(12, "="), 12, True) & Chr(179) & AppSettings.PadText(StrDup(12, "="), 12, True) & Chr(179) & AppSettings.PadText(StrDup(12, "="), 12, True))

        PrintLine(lnfno, "")
        PrintLine(lnfno, AppSettings.rptline("", 166))
        PrintLine(lnfno, "")
        PrintLine(lnfno, "NOTE:")
        PrintLine(lnfno, "")
        PrintLine(lnfno, "THE ABOVE STATEMENT SHOWS MOST UP TO QWRT")
        ' The text after this label is the end date from ToDatePicker, not a count.
        PrintLine(lnfno, "Total Invoice : " & ToDatePicker.Text & "")
        PrintLine(lnfno, "")
        Finally
            ' Closing here frees the file number even when the query or a write throws. The
            ' exception still propagates, so Notepad is not started.
            FileClose(lnfno)
        End Try
        ' Index 0 opens the file in Notepad maximized, and index 1 prints it through Notepad's /P
        ' switch. Any other choice only leaves the file on disk.
        If OpenModeCombo.SelectedIndex = 0 Then
            Call Shell("notepad " & filename, vbMaximizedFocus)

        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Call Shell("notepad /P " & filename, vbNormalFocus)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same layout as the invoice report but writes orders into Report2.txt at one line
    ''' per row, so a page holds 50 rows: 16 plus 50 reaches 66 and breaks.
    ''' </summary>
    Public Sub ExportSummaryReport2()
        Dim lnPageNo As Integer = 0
        Dim lnline As Integer
        Dim lilogic As Boolean = True
        Dim lnfno As Integer
        lnfno = FreeFile()
        Dim filename As String = CrystalReportAppPath() & "Report2.txt"
        FileOpen(lnfno, filename, OpenMode.Output)
        Try
        DataSetKill(SourceDataSet14)

        ' Orders use a left outer join on the unit master, so lines whose unit code has no match
        ' are kept with a null UOM. The order number is the abbreviation plus up to 8 characters
        ' of OrdNo. The filters match the invoice query: the category is a lower bound on the
        ' sub-account code, and both dates are inclusive.
        _commandText = "SELECT   ORDMaster.OrdAbbr + ' ' + LEFT(CONVERT(varchar(8), ORDMaster.OrdNo), 8) AS [Order No], ORDMaster.OrdDate , " & _
            "PrtCustomerMaster.PrtCode AS Code, PrtCustomerMaster.PrtDesc AS Description, ORDTran.OrdQty AS Qty, " & _
            "PrtUnitMaster.PrtUnitDesc AS UOM, ORDTran.OrdRate AS Rate, cast(ORDTran.OrdQty as decimal)* ORDTran.OrdRate AS [Amount], " & _
            " PrtCustomerMaster.PrtSubAcCode AS [LedAcc Code], PrtCustomerMaster.PrtSubAcName AS [Led Account]  FROM PrtCustomerMaster INNER JOIN   ORDMaster INNER JOIN   " & _
            "ORDTran ON ORDMaster.OrdNo = ORDTran.OrdNo ON    PrtCustomerMaster.PrtCode = ORDTran.OrdPrtCode LEFT OUTER JOIN    PrtUnitMaster ON   " & _
            "ORDTran.OrdPrtUnitCode = PrtUnitMaster.PrtUnitCode" & _
            " where (PrtCustomerMaster.PrtSubAcCode >= '" & CategoryComboBox.Text.Replace("'", "''") & "')   AND (ORDMaster.OrdDate >= '" & Format(FromDatePicker.Value, AppSettings.DBDateStyle) & "') AND (ORDMaster.OrdDate <= '" & Format(ToDatePicker.Value, AppSettings.DBDateStyle) & "')  order by ORDMaster.Ordno"

        _queryExecutor.RepD(_commandText, SourceDataSet14)

        ' As in the invoice report, TAMOUNT sums Rate, while TVATAMT and TNETAMT both sum Amount.
        Dim TQTY, TAMOUNT, TVATAMT, TNETAMT As Double
        For I As Integer = 0 To SourceDataSet14.Tables(0).Rows.Count - 1

            If lilogic Then
                lnPageNo += 1
                PrintLine(lnfno, Chr(18))
                PrintLine(lnfno, AppSettings.rptline("", 166))
                PrintLine(lnfno, Space(15) & AppSettings.rptline("Page No", 136) & AppSettings.PadText("Page " & lnPageNo, 15, True))
                PrintLine(lnfno, AppSettings.rptline("", 166))
                PrintLine(lnfno, "Item Group" & CategoryComboBox.Text)
                PrintLine(lnfno, "")
                PrintLine(lnfno, "Detailed Purchase Cash Account ")
                PrintLine(lnfno, AppSettings.ReportCompName)
                PrintLine(lnfno, "Period " & FromDatePicker.Text & " to " & ToDatePicker.Text)
                PrintLine(lnfno, "")

                PrintLine(lnfno, "Report Date :" & Format(Now.Date, AppSettings.DBDateStyle))
                PrintLine(lnfno, StrDup(166, "="))
                PrintLine(lnfno, "")
                PrintLine(lnfno, "")
                PrintLine(lnfno, StrDup(166, "-"))
                PrintLine(lnfno, "Trans. Date")
                PrintLine(lnfno, "Order No ")
                PrintLine(lnfno, StrDup(166, "="))
                lilogic = False
                lnline = 16

            End If
            lilogic = False
            ' Here the ledger account name takes the 40-wide column and the item description takes
            ' the 26-wide one, the reverse of the invoice report. The order number is padded to
            ' 10.
            PrintLine(lnfno, AppSettings.PadText(I + 1, 3, True) & Chr(179) & AppSettings.PadText(SourceDataSet14.Tables(0).Rows(I)("Order No"), 10, False) & Chr(179) & AppSettings.PadText(SourceDataSet14.Tables(0).Rows(I)("OrdDate"), 10, True) & Chr(179) & _
                             AppSettings.PadText(Strings.Left(SourceDataSet14.Tables(0).Rows(I)("Led Account"), 40), 40, False) & Chr(179) & AppSettings.PadText(Strings.Left(SourceDataSet14.Tables(0).Rows(I)("Description"), 26), 26, False) & _
                             Space(12) & AppSettings.PadText(Format(Val(SourceDataSet14.Tables(0).Rows(I)("Qty")), "########.#0"), 14, True) & Chr(179) & AppSettings.PadText(Format(Val(SourceDataSet14.Tables(0).Rows(I)("Rate")), "########.#0"), 12, True) & Chr(179) & _
                             AppSettings.PadText(Format(Val(SourceDataSet14.Tables(0).Rows(I)("Amount")), "########.#0"), 12, True) & Chr(179) & AppSettings.PadText(Format(Val(SourceDataSet14.Tables(0).Rows(I)("Amount")), "########.#0"), 12, True))

            ' Only one line is written per row, so the counter grows by one.
            lnline = lnline + 1
            TQTY = TQTY + Val(SourceDataSet14.Tables(0).Rows(I)("Qty"))
            TAMOUNT = TAMOUNT + Val(SourceDataSet14.Tables(0).Rows(I)("Rate"))
            TVATAMT = TVATAMT + Val(SourceDataSet14.Tables(0).Rows(I)("Amount"))
            TNETAMT = TNETAMT + Val(SourceDataSet14.Tables(0).Rows(I)("Amount"))


            If lnline > 65 Then
                PrintLine(lnfno, StrDup(190, "-"))
                PrintLine(lnfno, Chr(12))
                lilogic = True
            End If
        Next
        PrintLine(lnfno, AppSettings.PadText("", 5, True) & Chr(179) & AppSettings.PadText("", 8, False) & Chr(179) & AppSettings.PadText("", 10, True) & Chr(179) & AppSettings.PadText("", 40, False) & Chr(179) & AppSettings.PadText("", 26, False) & Space(12) & AppSettings.PadText(StrDup(12, "-"), 14, True) & Chr(179) & AppSettings.PadText(StrDup(12, "-"), 12, True) & Chr(179) & AppSettings.PadText(StrDup(12, "-"), 12, True) & Chr(179) & AppSettings.PadText(StrDup(12, "-"), 12, True))
        PrintLine(lnfno, AppSettings.PadText("", 5, True) & Chr(179) & AppSettings.PadText("", 8, False) & Chr(179) & AppSettings.PadText("", 10, True) & Chr(179) & AppSettings.PadText("", 40, False) & Chr(179) & AppSettings.PadText("Total ", 38, True) _
                                  & AppSettings.PadText(Format(TQTY, "########.#0"), 14, True) & Chr(179) & AppSettings.PadText(Format(TAMOUNT, "########.#0"), 12, True) & Chr(179) & AppSettings.PadText(Format(TVATAMT, "########.#0"), 12, True) & Chr(179) & AppSettings.PadText(Format(TNETAMT, "########.#0"), 12, True))

        PrintLine(lnfno, AppSettings.PadText("", 5, True) & Chr(179) & AppSettings.PadText("", 8, False) & Chr(179) & AppSettings.PadText("", 10, True) & Chr(179) & AppSettings.PadText("", 40, False) & Chr(179) & AppSettings.PadText("", 26, False) & Space(12) & AppSettings.PadText(StrDup(12, "="), 14, True) & Chr(179) & AppSettings.PadText(StrDup(12, "="), 12, True) & Chr(179) & AppSettings.PadText(StrDup(12, "="), 12, True) & Chr(179) & AppSettings.PadText(StrDup(12, "="), 12, True))

        PrintLine(lnfno, "")
        PrintLine(lnfno, AppSettings.rptline("", 166))
        PrintLine(lnfno, "")
        PrintLine(lnfno, "NOTE:")
        PrintLine(lnfno, "")
        PrintLine(lnfno, "THE ABOVE STATEMENT SHOWS MOST UP TO QWRT")
        ' As in the invoice report, the end date text follows this label.
        PrintLine(lnfno, "Total Orders : " & ToDatePicker.Text & "")
        PrintLine(lnfno, "")
        Finally
            ' Closing here frees the file number even when the query or a write throws, and it
            ' skips the Notepad step that follows.
            FileClose(lnfno)
        End Try
        If OpenModeCombo.SelectedIndex = 0 Then
            Call Shell("notepad " & filename, vbMaximizedFocus)

        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Call Shell("notepad /P " & filename, vbNormalFocus)
        End If
    End Sub

End Class
