Partial Public Class ReportForm21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report in one pass. For each of 28 sections it loads a list of accounts
    ''' into _customersData and runs four scalar queries per account. It writes one padded row per
    ''' active account and closes the section with a rule, a subtotal row and a rule. Section
    ''' subtotals are cleared between sections, while six master totals run on to the grand total
    ''' row at the end. The line counter index and page_no carry across sections, so a section can
    ''' start partway down a sheet. After FileClose the method asks for a choice and hands the file
    ''' to Notepad to show or print.
    ''' </summary>
    Public Sub ExportAndOpenReport()
        ' index is the line position on the current sheet. It starts at 66, above the limit of 65,
        ' so the first row of the report calls WriteSheet before anything else is written and the
        ' sheet header comes first.
        Dim index As Integer = 66
        ' page_no counts WriteSheet calls and is passed before it is incremented, so the first
        ' call receives 0, the second 1, and so on. It is never reset between sections, so the
        ' numbering runs through the whole file; after three breaks it holds 3.
        Dim page_no As Integer = 0
        ' FreeFile returns a file number not in use, so this report does not clash with any other
        ' file open through the same runtime.
        Dim fileNum As Integer = FreeFile()
        ' The same filename string is passed to FileOpen and later to both Shell commands, so the
        ' file that is written is the one Notepad opens or prints. It is built by appending to
        ' Application.StartupPath and does not change between runs, so a second export writes over
        ' the first.
        Dim filename As String = Application.StartupPath & ""
        ' Output mode creates the file, or truncates it if it already exists, so a rerun replaces
        ' the earlier report.
        FileOpen(fileNum, filename, OpenMode.Output)
        Dim group_title As String = ""
        Dim section_title As String = ""
        ' The four closing flags are locals declared once for the whole method, not once per
        ' section. That is why the blocks between sections have to set them back before each new
        ' loop starts.
        Dim print_header_line As Boolean = False
        Dim print_sums As Boolean = False
        Dim print_footer_line As Boolean = False
        Dim print_blank_line As Boolean = False
        '=================================================
        _customersData.Clear()
        ' _currentQuery is not declared in this method, so it is class state shared with the rest
        ' of the form. Every query string built here passes through it, each assignment replaces
        ' the one before, and when the method ends it holds the last string assigned to it.
        _currentQuery = ""
        ' Clear empties the rows of _customersData before it is filled, so each section lists only
        ' its own accounts. Tables(0) must exist after the fill, even when it has no rows, because
        ' the row count is read from it.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' A For loop evaluates its bounds once, so rcount only fixes what the loop already does.
        ' The later sections read Rows.Count directly with the same effect.
        Dim rcount As Integer = _customersData.Tables(0).Rows.Count - 1
        '=============================================================
        Dim master_debit_total As Double = 0
        ' The six master totals live for the whole method and are the only accumulators that no
        ' block clears. They feed the grand total row after the last section. For example, if only
        ' two sections have rows and their debit subtotals are 1,500 and 2,250, master_debit_total
        ' ends at 3,750.
        Dim master_credit_total As Double = 0
        Dim master_opening_debit_total As Double = 0
        Dim master_opening_credit_total As Double = 0
        Dim master_debit_balance_total As Double = 0
        Dim master_credit_balance_total As Double = 0
        ' These four strings hold the text for the movement and balance cells of one account row.
        ' They are set from the current account's figures just before the row test and the
        ' PrintLine that read them.
        Dim print_detailed_debit_total As String
        Dim print_detailed_credit_total As String
        Dim print_detailed_debit_balance_total As String
        Dim print_detailed_credit_balance_total As String
        ' These four strings hold the cell text for a section subtotal row. They are set only
        ' inside the closing block, directly before the subtotal line is built from them.
        Dim print_grand_parent_debit_total As String
        Dim print_grand_parent_credit_total As String
        Dim print_grand_parent_debit_balance_total As String
        Dim print_grand_parent_credit_balance_total As String
        '=================================================
        Dim grand_parent_debit_total As Double = 0
        ' The grand_parent_* variables are the section subtotals. Every account of the section
        ' adds to them, whether its row is written or not, and the block after each loop sets them
        ' to zero. Opening amounts are summed as they come: opening debits of 120 and 80 give a
        ' subtotal of 200.
        Dim grand_parent_credit_total As Double = 0
        Dim grand_parent_opening_debit_total As Double = 0
        Dim grand_parent_opening_credit_total As Double = 0
        Dim grand_parent_debit_balance_total As Double = 0
        Dim grand_parent_credit_balance_total As Double = 0
        ' greater_amount1 holds an account's debit balance and smaller_amount1 its credit balance.
        ' At most one of them is non-zero for any account.
        Dim greater_amount1 As Double = 0
        Dim smaller_amount1 As Double = 0
        ' The four per-account figures come from separate scalar queries and are overwritten for
        ' each account, so they describe the current account only between the query lines and that
        ' account's PrintLine.
        Dim detailed_debit_value As Double
        Dim detailed_credit_value As Double
        Dim detailed_opening_debit_value As Double
        Dim detailed_opening_credit_value As Double
        '============================================================
        For i = 0 To rcount
            ' This check matters mainly on the first row, when index is still 66. Every write
            ' below performs its own check.
            If index > 65 Then
                ' On the very first account this call receives page_no 0 and the open fileNum, so
                ' WriteSheet's output goes into the same file ahead of any account row. Setting
                ' index to 13 then leaves room for 53 counted lines, written as index 14 up to 66;
                ' the write that reaches 66 triggers the next break.
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            ' A group title is written at a 30-space indent with an underline, then cleared so it
            ' prints only once.
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                ' Every written line is counted and then tested. A break therefore never falls
                ' inside a line, but a subtotal or rule can land at the top of the next sheet,
                ' apart from the rows it closes.
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            ' A section title is written at a 5-space indent with an underline, then cleared so it
            ' prints only once.
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' Each account costs four ExecuteScalar calls, made one after another before its row
            ' is written. A section of 40 accounts therefore makes 160 scalar calls after its
            ' single fill. Each query string is rebuilt from Rows(i), so all four figures belong
            ' to the same account.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            ' Val reads only the leading number of the scalar and yields 0 when there is none, so
            ' an account with no matching entries counts as zero. The result is then formatted to
            ' text and parsed back with CDbl.
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' The credit query is built from the same variables in the same order as the debit
            ' query on the line above. If the row column or _dateColumn changes for one of them,
            ' the other has to change with it, or debit and credit would describe different data.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Only the two opening queries include DatePicker.Value. Changing the picked date
            ' changes the opening columns, while the movement queries depend on _dateColumn.
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            ' The four scalars are read in a fixed order: debit, credit, opening debit, opening
            ' credit. Each result goes into its own variable, so swapping two query lines without
            ' swapping their targets would move figures into the wrong report columns.
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Each account gets one net balance: (debit + opening debit) − (credit + opening
            ' credit). Exactly one of these three tests is true. For example, debit 500, opening
            ' debit 200, credit 300 and opening credit 100 give 700 against 400, so
            ' greater_amount1 is 300 and smaller_amount1 is 0.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                ' Worked case with an opening credit: debit 1,000, opening debit 0, credit 250,
                ' opening credit 400. The debit side of 1,000 beats the credit side of 650, so
                ' this branch stores 350 in greater_amount1 and zeroes smaller_amount1.
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            ' A credit-heavy account stores the size of the excess as a positive number in
            ' smaller_amount1. For example, 400 against 700 stores 300 there and zeroes
            ' greater_amount1.
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                ' Worked case: debit 0, opening debit 900, credit 1,200, opening credit 0. The
                ' credit side of 1,200 beats 900, so 300 goes to smaller_amount1, greater_amount1
                ' is zeroed, and the row shows 300 in the credit balance cell.
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            ' On an exact tie both balance columns are zero. They are set here explicitly, so
            ' neither keeps the value left over from the previous account.
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                ' Worked tie: debit 600, opening debit 150, credit 500, opening credit 250. That
                ' gives 750 on both sides, so both balances are 0 and both balance cells print
                ' blank, while the movement and opening cells still show their figures.
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' The movement and opening subtotals take the raw figures, not the net. Accounts with
            ' credits of 300 and 700 give a credit subtotal of 1,000, even if both accounts end
            ' with a debit balance.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            ' Balance subtotals add each account's own balance, not a net of the whole section.
            ' For example, an account with a 300 debit balance and another with a 100 credit
            ' balance give 300 and 100 in the two columns, not 200.
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            ' The master totals take the same per-account values as the section totals but are
            ' never reset. After the last section they hold the figures for all 28 sections.
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            ' Across sections the balance totals do not offset each other either. A 300 debit
            ' balance in one section and a 300 credit balance in a later one leave 300 in both
            ' master balance columns, not zero.
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            ' A zero movement is shown as a blank cell rather than a figure.
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            ' Only one of the two balance columns is filled for an account, because the other is
            ' always zero from the tests above.
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' A row is written only if the account has a movement or a non-zero opening amount. A
            ' skipped account adds only zeros to the totals, so leaving it out changes no figure.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                ' The column widths add up to 156: 7 + 41 + 17 + 19 + 16 + 18 + 19 + 19. The name
                ' is cut to 41 characters with Strings.Left so it cannot push the amount columns
                ' out of line.
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                ' Only a written row moves index, so a skipped account takes no line. A section of
                ' 200 accounts with 10 active ones uses 10 lines. A row that takes index from 65
                ' to 66 runs the break, and the next line written becomes 14 on the new sheet.
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The closing lines are written only on the last row of the section. A section with no
            ' rows writes no rule and no subtotal, and adds nothing to the master totals.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                ' The closing lines are tested inside the loop, while i still equals the last
                ' index, and this test depends only on i. A section whose last account is dropped
                ' by the row test still gets its rule and subtotal, straight after that account's
                ' queries.
                If Not print_header_line Then
                    ' The rule starts at column 48, past the 7-character code and 41-character
                    ' name. It is 108 characters long, matching the amount columns: 17 + 19 + 16 +
                    ' 18 + 19 + 19 = 108.
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    ' Every closing line counts one line. In this first section a normal close
                    ' takes four lines (rule, subtotal, rule, blank), and three in the later
                    ' sections. With index at 62 before closing, the lines go to 63, 64, 65 and
                    ' 66, and the blank line triggers the break.
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    ' Each flag lets its closing line run once per section. The flags are set back
                    ' to False before the next section.
                    print_header_line = True
                End If
                ' The subtotal cells follow the accumulated figures. Debits of 0, 400 and 0 give a
                ' subtotal of 400, and the cell shows it. If every account had a zero debit, the
                ' subtotal is 0 and the cell is blank, but the subtotal row is still written.
                If Not print_sums Then
                    ' Blank cells in the subtotal follow the same zero-means-blank rule as the
                    ' account rows.
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row pads 48 characters in place of code and name, so each total
                    ' sits under its own amount column.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    ' The subtotal row counts one line like an account row. It is 156 characters
                    ' across: 48 padding characters in place of code and name, then the six amount
                    ' widths 17, 19, 16, 18, 19 and 19.
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    ' The closing rule uses the same Space(48) and StrDup(108, ...) arguments as
                    ' the rule above the subtotal, so the subtotal is framed above and below by
                    ' rules of equal width and position.
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
                ' Only this first section writes a blank line after its closing rule. The later
                ' sections end at the rule.
                If Not print_blank_line Then
                    PrintLine(fileNum, "")
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_blank_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The section totals are zeroed before the next fill, so each subtotal covers one section.
        ' If the first section's debit subtotal was 800 and these lines were removed, a second
        ' section whose own accounts total 500 would print 1,300.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 2 of 28 follows the same steps as the first: load the accounts, write one line
        ' per active account, then the rule, subtotal and rule.
        _customersData.Clear()
        _currentQuery = ""
        ' The loop below reads its bound from Tables(0) after this fill. A section that returns no
        ' rows runs zero iterations. Nothing is written for it, and index, page_no and the master
        ' totals pass unchanged to the next section.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' This section starts wherever the previous one left index. If the first section ended at
        ' index 30, the top-of-loop test does nothing, no WriteSheet call is made, and this
        ' section's first account is written as index 31 on the same sheet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Opening-only account: debit 0, credit 0, opening debit 0, opening credit 75. The
            ' credit side of 75 beats 0, so smaller_amount1 is 75. The row is written because the
            ' opening credit is not zero, even though both movement cells are blank.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            ' By this point the master totals already hold every account of the first section. An
            ' account here with debit 120 raises master_debit_total by the same 120 it adds to
            ' this section's subtotal, for example from 4,880 to 5,000.
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' Worked case: debit 250, credit 250, no opening amounts. Both movement cells are
            ' filled, so the row is written, but the net is a tie and both balance cells are
            ' blank. The account shows activity without a balance.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                ' Character positions of an account row: code 1–7, name 8–48, debit 49–65, credit
                ' 66–84, opening debit 85–100, opening credit 101–118, debit balance 119–137,
                ' credit balance 138–156. The subtotal and grand total rows use the same positions
                ' from 49 onward.
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' With three accounts in the section, this test is false at i = 0 and 1 and true at i
            ' = 2. The closing lines therefore come right after the third account's row, or right
            ' after its queries if the row test dropped it.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The two opening subtotals go through Format with no zero test, unlike the
                    ' other four subtotal cells, which are blank for a zero total. The same split
                    ' between opening cells and the rest holds on the account rows.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 3 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The loop body that follows matches the previous section's line for line. What sets one
        ' section apart from another is the account list this fill loads into _customersData.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' On a fresh sheet index is 13, so the sheet takes 53 counted lines before the next break.
        ' A section of 60 written rows that starts at 13 puts 53 rows on one sheet, breaks, and
        ' puts the other 7 on the next, ending at index 20.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 2,400, opening debit 0, credit 1,100, opening credit 600. The
            ' debit side of 2,400 exceeds 1,700, so greater_amount1 is 700. The row's debit
            ' balance cell shows 700 and its credit balance cell is blank.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' Three accounts with debits of 100, 0 and 350 leave grand_parent_debit_total at 450
            ' after the third account. The subtotal row is then built from that value in the
            ' closing block of the same iteration.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' A section with exactly one account reaches this test on its first and only
            ' iteration, where i = 0 and Rows.Count − 1 = 0. Its account row and its closing lines
            ' follow one another directly.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal line is 156 characters across, the same as an account row: 48
                    ' padding characters, then the six amount columns of 17, 19, 16, 18, 19 and
                    ' 19.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 4 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' Only Tables(0) of _customersData is read below. The loop bound, every Rows(i) lookup and
        ' the last-row test all use it, so the fill must put this section's accounts in the first
        ' table.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' page_no keeps rising across sections. If three breaks have happened so far, WriteSheet
        ' has received 0, 1 and 2, page_no is 3, and the next break in this section passes 3.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' Each account here costs four ExecuteScalar calls before its row is written. A
            ' section of 25 accounts makes 100 scalar calls after its one fill, whether or not any
            ' of those accounts gets a row.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 0, opening debit 1,500, credit 900, opening credit 0. The debit
            ' side of 1,500 beats 900, so 600 lands in greater_amount1. An opening debit on its
            ' own can make the balance a debit one.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            ' The master totals take the same six values in the same order as the section totals.
            ' Each master value therefore equals the sum of the matching subtotal over every
            ' section that had rows.
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' An account whose four figures are all 0 has blank debit and credit text and zero
            ' opening amounts. All three parts of this test fail, no row is written, and index
            ' does not move.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' Subtotal credit balance example: accounts with credit balances of 0, 220 and
                    ' 80 give 300 in the last cell, even when another account in the section has a
                    ' larger debit balance, because balances are summed per account.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The opening subtotals are reset along with the movement subtotals. They are summed the
        ' same way, so stale values would raise the next section's opening cells by the previous
        ' section's amounts.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 5 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' A fill that throws ends the method at this point, before FileClose is reached, so
        ' fileNum stays open. No line after this call runs in that case.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' index enters this loop somewhere from 13 to 65, because every write that reaches 66 is
        ' followed by a break that resets it to 13. The top-of-loop test can therefore only fire
        ' while index still holds its starting 66, before anything has been written.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The movement queries put _dateColumn before the row value. The opening queries put
            ' the row value first and add _errorMessage and the formatted DatePicker.Value. The
            ' strings are built by plain concatenation, so that order is part of the query text.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 40, opening debit 10, credit 50, opening credit 0. Both sides are
            ' 50, so neither strict test holds and the third test zeroes both balances. The row
            ' still prints, because its movement cells are not blank.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            ' The four print strings are set for this account before the row test below reads
            ' them. The test checks the debit and credit text rather than the numbers, so it
            ' depends on these assignments coming first.
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' Worked case: debit 0, credit 90, both opening amounts 0. The credit text is not
            ' blank, so the first part of the test is true and the row is written, and OrElse
            ' skips the opening checks.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                ' If the section's accounts all have zero debits but opening debits adding to 300,
                ' the subtotal row shows a blank debit cell next to an opening debit subtotal of
                ' 300.
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    ' The footer rule is the third closing line of this section. A closed section
                    ' adds 3 to index, so ten written rows plus the closing lines take 13 counted
                    ' lines.
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 6 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The DataSet is the same object in every section; only its rows change with each Clear
        ' and fill. Rows(i) below therefore always refers to this fill's list.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' A break can fall between two sections. If the previous section's closing rule took index
        ' to 66, WriteSheet has already run and index is 13 here, so this section starts at the
        ' top of a new sheet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' All four queries for an account read the same Rows(i), and i does not change inside
            ' the loop body. The code and name written later come from that same DataRow.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 5,000, opening debit 0, credit 3,000, opening credit 2,500. The
            ' debit side of 5,000 against 5,500 fails this test, and the next test stores 500 in
            ' smaller_amount1. A large debit movement can still end as a credit balance.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' A credit-balance account still adds its full debit movement here. With debit 5,000
            ' against a credit side of 5,500, this section's debit subtotal rises by 5,000 and its
            ' credit balance subtotal by 500.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' Worked case: no movements, opening debit 60. Both movement texts are blank, so the
            ' first part is false, but the opening debit is not zero. The row prints with blank
            ' movement cells and 60 as its debit balance.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                ' The subtotal cells are decided once per section, after the last account has been
                ' added. They reflect every account in the section, whether or not its row was
                ' written.
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The first PadColumn call here has width 48, the combined width of the code
                    ' and name columns (7 + 41) of an account row, so the subtotal figures start
                    ' at position 49.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The balance subtotals need resetting as much as the movement ones. They sum per-account
        ' balances, so a carried debit balance subtotal of 900 would appear under a section that
        ' has only credit-balance accounts.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 7 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The fill runs with the empty string assigned to _currentQuery on the line above. No
        ' other query is built between that assignment and this call.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' Because index is shared, the number of sheets depends on every section before this one.
        ' Adding rows to an earlier section can move this section's start onto another sheet with
        ' no change here.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' _currentQuery is reassigned before each ExecuteScalar call, and nothing reads it in
            ' between. Each call runs the string built on the line directly above it.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 700, opening debit 0, credit 300, opening credit 0. This test
            ' holds (700 > 300) and stores 400 as the debit balance, and the next two tests are
            ' false and leave it alone.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' Four accounts with credits of 50, 0, 0 and 25 leave grand_parent_credit_total at 75.
            ' Only one subtotal row is written for them, at the end of the section.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' The test mixes text and numbers. The movement parts look at the print strings set
            ' just above, the opening parts at the raw Doubles. Changing how a zero movement
            ' prints would therefore change which accounts get a row.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' Rows.Count − 1 is read again on every iteration. The table is not changed inside the
            ' loop, so it equals the bound the For statement fixed at its start.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The opening subtotal cells are taken straight from the running totals
                    ' through Format. The other four cells use the strings prepared just above, so
                    ' their blank-for-zero rule has to stay in step with that preparation.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The twelve assignments from here down bring the per-section state back to its starting
        ' values. Master totals, index, page_no and fileNum are not in this list, and that is what
        ' lets them run across sections.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 8 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' If this fill loads the same accounts as an earlier section, their figures are queried
        ' again and added to the master totals a second time. Nothing in the loop checks for
        ' accounts seen before.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' Example: entering at index 50 with 20 active accounts, 16 rows take index 51 to 66. The
        ' break runs after the 16th, and the other 4 rows land at 14 to 17 on the next sheet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' A zero from ExecuteScalar and a result with no leading number both end up as 0
            ' through Val. The report shows no difference between an account with no entries and
            ' one whose entries net to nothing.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 1,250, opening debit 250, credit 1,000, opening credit 0. The
            ' debit side of 1,500 beats 1,000, so greater_amount1 becomes 500, the amount shown in
            ' the debit balance cell.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' The subtotals grow account by account, so partway through the section they hold the
            ' figures of the accounts seen so far. Only the value after the last account is
            ' printed.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' An account skipped here still changed the subtotals and master totals a few lines
            ' above. Skipping affects only whether a line is written and whether index moves.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The closing test uses Rows.Count directly, while the For bound was fixed once. Both
            ' come from the same table, which nothing in this loop changes, so they agree on which
            ' iteration is last.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The grand_parent opening totals appear here exactly as accumulated. For
                    ' example, opening credits of 40, 60 and 0 give 100 in the opening credit
                    ' subtotal cell.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' Each section's six subtotals start from zero here. The subtotal row of the next section
        ' reflects only the accounts its own fill returns.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 9 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' Like every other fill, this one is followed by a For loop that reads
        ' Tables(0).Rows.Count. The table must exist after the call even if it has no rows.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' page_no is not shown in any row this method writes. It reaches the output only through
        ' WriteSheet, which receives it at each break.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The debit query for this section is built exactly like the one in every other
            ' section. A change in how debits are selected has to be made in all 28 places to keep
            ' the sections consistent.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 0, opening debit 0, credit 0, opening credit 0. The third test
            ' holds and both balances are 0, and the row test below then skips the account.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' Movement and opening amounts are summed separately, never netted, before the
            ' subtotal row. An account with debit 200 and credit 200 adds 200 to each movement
            ' subtotal.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            ' Master totals are added before the print strings and the row test, so they do not
            ' depend on whether the row is written. A skipped account adds its zeros here as well.
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' Worked case: debit 15, everything else 0. The debit text is not blank, so the row is
            ' written, with 15 in the debit cell and 15 as the debit balance.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                ' The name column goes through Strings.Left with 41. A 50-character name keeps its
                ' first 41 characters, while a 12-character name is passed whole and PadColumn
                ' receives it with width 41.
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' If the table has rows but every account is skipped by the row test, this block still
            ' runs on the last iteration. The section then shows its two rules and a subtotal row
            ' with no account rows above it.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The debit balance subtotal is the sum of greater_amount1 over the section.
                    ' With debit balances of 120 and 380, the cell shows 500 regardless of any
                    ' credit balances alongside.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' Example of what this reset protects: a section ends with a credit subtotal of 2,000.
        ' Without the reset, a next section with credits of 150 would print 2,150 as its credit
        ' subtotal.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 10 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' After this fill, the previous section's accounts are gone from _customersData. Any
        ' earlier reference to Rows(i) would now see this section's list.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' If the previous section ended with index at 65, the next written line takes 66 and
        ' triggers a break. A section can therefore start one line above the bottom and continue
        ' on the next sheet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' _dateColumn is read from the class each time the query is built. Changing it between
            ' sections would change the movement figures for later sections only.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 80, opening debit 20, credit 100, opening credit 0. Both sides
            ' are 100, so both balances are zeroed by the third test.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' Each subtotal line adds one account's figure. The order of these six additions does
            ' not matter, since each touches a different variable.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' The opening parts of the test use the raw Doubles, so an opening amount of 0.01 is
            ' enough to put the account on the report.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' This block writes at most three lines per section, and all of them come after the
            ' last account row. No closing line is written between accounts.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row is built in one expression from the six cell values and
                    ' written with one PrintLine, so a break can never split it.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' These resets apply whether or not the previous section wrote its subtotal row. A section
        ' with no rows added nothing, so clearing zero totals has no effect on the report.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 11 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' This fill is followed by a loop that may write both kinds of title. Both title variables
        ' are set just after the fill, before the loop reads them.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' Titles, account rows and closing lines all share the one index, so any line written for
        ' this section can fall on a sheet boundary.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' In this section the four queries come after any title lines. The figures are read
            ' only for rows that reach this point, which every row does.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 3,000, opening debit 0, credit 0, opening credit 3,200. The
            ' credit side is larger by 200, so smaller_amount1 is 200 and the debit cell still
            ' shows 3,000.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' In that case the section's debit subtotal rises by 3,000 and its credit balance
            ' subtotal by 200. The subtotal row shows both, since it sums raw movements and
            ' per-account balances separately.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            ' The debit text is rebuilt for every account here. A zero makes it blank and a
            ' positive figure is formatted, so no previous account's debit remains in it for zero
            ' or positive values.
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' Worked case: debit 0, credit 0, opening debit 500, opening credit 500. The movement
            ' texts are blank but the openings are not zero, so the row is written, with blank
            ' balance cells because the sides tie.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                ' Each account row is written with one PrintLine built from eight PadColumn calls,
                ' in the same column order as the subtotal row after it.
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The last-row test runs after the row test. The closing lines always come after the
            ' last account's row when that row is written.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                ' print_sums is False on entry to every section, so the subtotal cells are
                ' computed fresh for this section only.
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' A section with rows always reaches this line once. Its subtotal row appears
                    ' even when every cell is blank, because the row is written without a test on
                    ' the totals.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    ' After this rule, index holds the line count for the next section to continue
                    ' from. Nothing else is written until the next loop's first line.
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' Zeroing here completes the per-section state. After these lines the only figures from
        ' earlier sections that remain are in the six master totals.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 12 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' This section's fill can return a different number of accounts from the one before. The
        ' loop bound is taken fresh from this fill.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' Example: 3 sheets so far and index 40. With 30 active accounts this section writes rows
        ' at 41 to 66, breaks, then writes the last 4 at 14 to 17, and page_no goes from 3 to 4.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The section reuses the class fields _queryExecutor, _dateColumn and _errorMessage
            ' exactly as the others do. Any field changed by another part of the form before the
            ' export changes every section alike.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 10, opening debit 0, credit 0, opening credit 0. The debit side
            ' is 10 and the credit side 0, so greater_amount1 is 10.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' This section's subtotals start from zero and end at the sum over its accounts. Three
            ' debits of 10, 20 and 30 give 60.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            ' The master debit total after this section equals its value before plus 60 in that
            ' example, the same amount the section's debit subtotal shows.
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' An account with only a credit balance carried from opening, and no movements, is
            ' written because its opening credit is not zero.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The test compares i with the last index of the current table. After a section with 5
            ' rows it is true at i = 4, which is the fifth account.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The two balance subtotal cells are blank only when no account in the section
                    ' had a balance on that side. One account with a debit balance of 1 is enough
                    ' to fill the debit balance cell.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The subtotal for a section is never carried forward, only added into the master totals
        ' as each account is read. That is why zeroing here loses nothing from the grand total.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 13 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' Once this fill has loaded its accounts, the loop writes their rows in the order the
        ' table returns them. No sorting happens in this method.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' With a new sheet holding 53 counted lines, a section of 100 active accounts starting at
        ' index 13 fills one sheet, starts a second with 47 rows at 14 to 60, and its closing
        ' lines take 61 to 63.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The query strings are passed to _queryExecutor as built, with the row value placed
            ' straight into the text. What ExecuteScalar receives is exactly the concatenation on
            ' this line.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 999.50, opening debit 0.50, credit 1,000, opening credit 0. Both
            ' sides are 1,000, so both balances are zero.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' Amounts are Doubles here, so the subtotals carry fractions as the queries return
            ' them. For example 0.25 and 0.75 add to 1 in the subtotal.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' The row test is the only place where an account can be left out of the report. Every
            ' account in the fill passes through it once.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' This block runs once per section with rows, and never for a section without rows,
            ' since it sits inside the loop.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The opening subtotals show even when they are zero, since they skip the
                    ' blank-for-zero step. A section with no opening amounts still fills those two
                    ' cells with formatted text.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' After this block, the next section's subtotal row can only reflect accounts loaded by
        ' the next fill. A zero subtotal there means none of its accounts had that figure.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 14 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The next line reads Tables(0).Rows.Count, so if this fill fails to create a table, the
        ' loop statement throws before any row is written.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' Writing order inside a section is fixed: titles if any, then account rows in table
        ' order, then the three closing lines. Breaks can fall between any two of these lines.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' Each movement query includes _dateColumn. A change to that field changes the debit
            ' and credit cells of every account, but not the opening cells.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 0, opening debit 0, credit 1,800, opening credit 0. The credit
            ' side wins and smaller_amount1 is 1,800, the figure in the credit balance cell.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' This section's credit subtotal then rises by 1,800, and so does its credit balance
            ' subtotal, because the account has no debit side.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            ' The master credit total rises by the same 1,800 here. After the last section,
            ' master_credit_total equals the sum of every section's credit subtotal.
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' An account with debit 0 and credit 0 but opening debit −40 has a non-zero opening
            ' debit, so the row is written; the opening parts of the test check for non-zero, not
            ' for positive.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' If this section's table holds one account, the closing lines follow its row
            ' directly. Three rules and a subtotal are never written together in one section.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row never includes a code or name, which keeps it recognisable
                    ' as a total. Its first 48 characters come from PadColumn with width 48.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' A subtotal of 0 after this reset does not mean the next section is empty. It only means
        ' nothing has been added yet.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 15 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' Each fill can return any number of rows, including zero, and the rest of the method
        ' handles each case: rows are written, or the loop is skipped.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' The top-of-loop break test rarely fires after the first section. It fires only while
        ' nothing has been written, which can happen only if every earlier section was empty.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The order of the four queries is the same in every section, so the report columns
            ' mean the same thing on every sheet.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 3, opening debit 2, credit 1, opening credit 1. The debit side of
            ' 5 beats 2, so greater_amount1 is 3.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' The section subtotals are incremented here for every account, so a 200-account
            ' section makes 200 updates to each of the six subtotals.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' Two accounts with identical figures get identical rows apart from code and name. The
            ' row test looks only at the figures.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The last-row test is checked on every iteration, but only the last one enters the
            ' block. Skipped accounts before that have no effect on it.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' Because the subtotal row uses the grand_parent totals from this section
                    ' alone, it can be checked by hand against the account rows written just above
                    ' it.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The grand_parent totals go back to zero here, so a mistake in one section's subtotal
        ' cannot spread to the next.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 16 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The loop will use this fill's row count, so adding accounts to this section only changes
        ' this section's rows and subtotal, plus the master totals and paging after it.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' With index carried over, a section of 2 active rows starting at 64 writes them at 65 and
        ' 66, breaks, and its three closing lines go to 14 to 16 of the new sheet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The debit figure for each account is read before its credit figure, so the variables
            ' hold this account's debit while the credit query runs.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 100, opening debit 0, credit 0, opening credit 100. The sides tie
            ' at 100, so both balances are zero and the balance cells are blank.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' In that case the subtotal still gains 100 in debit and 100 in opening credit, so a
            ' tied account adds to both movement and opening subtotals.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' An account with debit 100 and opening credit 100 is written because its debit text
            ' is not blank, even though its balance is zero.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' This is the only block that writes a line containing subtotals. It runs after every
            ' account of the section has been read and added.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal debit cell is blank only if the section's debit subtotal is 0.
                    ' One account with debit 0.5 fills it.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' Setting the subtotals to zero here keeps the next subtotal row from including this
        ' section's figures.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 17 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' This fill replaces the previous rows. A different number of rows changes only how many
        ' iterations the next loop makes.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' page_no increases by one at each break, so the last value it holds after the method
        ' equals the number of WriteSheet calls made.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The movement queries of this section use _dateColumn like every other section, so
            ' all sections report movements on the same basis.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 0, opening debit 50, credit 0, opening credit 0. The debit side
            ' of 50 beats 0, so greater_amount1 is 50 and the account has a debit balance without
            ' any movement.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 50 to the opening debit subtotal and 50 to the debit balance
            ' subtotal, while its movement subtotals stay the same.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' The same account is written because its opening debit is not zero, with blank
            ' movement cells and 50 in the debit balance cell.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The closing block is entered on the last iteration whatever the account's figures
            ' are, so a zero last account does not stop the subtotal.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row for this section carries only its own figures. Summing the
                    ' subtotal rows of all sections by hand gives the grand total row.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The six subtotals are zero from here until the next section's first account adds to
        ' them.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 18 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' A section whose fill returns the same account twice would show it on two rows and add
        ' its figures twice, since the loop handles each row on its own.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' Index is compared with 65 after every write, so the break always falls between two whole
        ' lines, never inside one.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The scalar queries in this section are built after any title lines are written, so a
            ' break caused by a title happens before the first query runs.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 1,000, opening debit 1,000, credit 500, opening credit 0. The
            ' debit side of 2,000 beats 500, so greater_amount1 is 1,500.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 1,000 to the debit subtotal, 1,000 to the opening debit subtotal
            ' and 1,500 to the debit balance subtotal.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            ' The master totals grow by the same three amounts. No master total is ever decreased
            ' by any line of this method.
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account has a debit text, so it is written. Its debit balance of 1,500 appears
            ' in positions 119 to 137.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The test uses the row count of the current table, which is this section's, so it is
            ' unaffected by how many rows earlier sections had.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The opening debit subtotal is printed through Format directly from the
                    ' running total, for example 1,000 in the case above.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' These subtotals are now zero. The previous section's values remain only inside the
        ' master totals.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 19 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' This fill runs once, before the loop, so the loop works on a fixed list for the whole
        ' section.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' index is not reset between sections, so sheet breaks fall wherever the count of 53 lines
        ' per sheet runs out.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The debit query joins _dateColumn and the row value. An empty query result gives 0
            ' through Val, and the debit cell is then blank.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 250, opening debit 0, credit 0, opening credit 0. The debit side
            ' of 250 beats 0, so greater_amount1 is 250.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 250 to the debit subtotal and 250 to the debit balance subtotal.
            ' Nothing is added to the credit or opening subtotals.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' The row test checks text for movements and numbers for openings. This account is
            ' written because its debit text is not blank.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' On the last iteration the closing lines come after this account's row, and nothing
            ' else is written between them.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row shows 250 in both the debit cell and the debit balance cell
                    ' when that is the section's only account.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The subtotals are zero again. The next section's row for each account adds to them from
        ' scratch.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 20 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The list loaded here drives the next loop. If it is empty, the loop does nothing and the
        ' section has no subtotal.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' Titles in this section count against the sheet like any other line, so a section that
        ' starts at index 64 can have its title split from its first account.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The same five variables make up every movement query across the sections. A change
            ' to one of them alters the figures in every section.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 80, opening debit 0, credit 100, opening credit 0. The credit
            ' side of 100 beats 80, so smaller_amount1 is 20.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 80 to the debit subtotal, 100 to the credit subtotal and 20 to the
            ' credit balance subtotal.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account has both movement texts filled, so the row is written with debit 80,
            ' credit 100 and a credit balance of 20.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The closing block needs no count of written rows. It depends only on i reaching the
            ' last index of the table.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row of this section shows the 20 credit balance in positions
                    ' 138 to 156 when it is the only one.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' With the subtotals reset, the next section's subtotal row cannot include the 20 credit
        ' balance above.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 21 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' A fill that loads no rows leaves the next section's subtotals at the zero they were just
        ' set to.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The movement queries run for every account in the list, including those the row test
            ' later skips.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 10, opening debit 0, credit 10, opening credit 0. The sides tie,
            ' so both balances are zero.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 10 to both the debit and credit subtotals and nothing to the
            ' balance subtotals.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account is written, since its debit and credit texts are filled, with blank
            ' balance cells.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' If this account is the last one, the closing lines follow its row directly.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row shows debit 10 and credit 10 with blank balance cells when
                    ' that account is the section's only one.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The next section's subtotals start from zero here.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 22 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' After this fill, index still holds the line count carried from the previous section.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' A title block runs once per section if its text is not blank, and each of its lines
        ' counts against the sheet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' Each account's four queries are built from the same Rows(i), so all four figures
            ' belong to one account.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 0, opening debit 0, credit 0, opening credit 900. The credit side
            ' wins, so smaller_amount1 is 900.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 900 to the opening credit subtotal and 900 to the credit balance
            ' subtotal.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account is written because its opening credit is not zero, with blank movement
            ' cells and a credit balance of 900.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The closing block needs this section's table to have at least one row, and it runs
            ' once on the last one.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row for a section of that single account shows 900 in the
                    ' opening credit and credit balance cells.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The next section's subtotal row can only show its own accounts from here on.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 23 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The next loop's bound comes from this fill's Tables(0), so an empty list makes the
        ' section write nothing.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' index carries over from the previous section, so this section may start on the same
        ' sheet or on a new one.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' Each query string is built right before its ExecuteScalar call and is not used
            ' again.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 3,000, opening debit 0, credit 1,000, opening credit 500. The
            ' debit side of 3,000 beats 1,500, so greater_amount1 is 1,500.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 3,000 to the debit subtotal, 1,000 to credit, 500 to opening
            ' credit and 1,500 to the debit balance subtotal.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account is written with all four movement and balance cells as described, since
            ' both movement texts are filled.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' For a section with 4 rows the closing lines run at i = 3, after the fourth account's
            ' row.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row of that single-account section would show 3,000, 1,000,
                    ' opening 0 and 500, and a debit balance of 1,500.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The subtotals are zeroed here for the next section.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 24 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The list loaded here decides how many account rows the next loop can write.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' A section with 10 active accounts and its 3 closing lines moves index by 13 in total,
        ' possibly across a break.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The same query building as in every other section gives consistent figures across
            ' sections.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 0, opening debit 0, credit 0, opening credit 0. All zero gives a
            ' tie, so both balances are zero and the account is skipped.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' A skipped zero account still runs these six additions, each adding 0, which leaves
            ' the subtotals unchanged.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account is not written, so index does not move and the next account takes the
            ' next line.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' If that zero account is the last of the section, the closing lines still run, right
            ' after the previous written row.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row reflects all accounts, including the zero ones that were
                    ' not written, since they added 0.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The subtotals are set back to zero for the next section.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 25 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' This fill loads the next section's accounts. The previous accounts are gone from the
        ' DataSet.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' The title block below, if it writes, takes two lines, which can push the first account
        ' row onto the next sheet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' Each of the four scalars is read through Val, so any result with no leading number
            ' counts as 0.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 60, opening debit 40, credit 0, opening credit 0. The debit side
            ' of 100 beats 0, so greater_amount1 is 100.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 60 to the debit subtotal, 40 to the opening debit subtotal and 100
            ' to the debit balance subtotal.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account is written because its debit text is filled, with debit 60, opening
            ' debit 40 and a debit balance of 100.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The closing block runs on this section's last row, whatever that row's figures are.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row for that one account would show 60, opening 40 and a debit
                    ' balance of 100.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The subtotals go back to zero for the next section.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 26 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' The next loop reads its bound from this fill's table.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' With index shared, this section may continue the previous section's sheet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The four queries per account run here for every row of the table, written or not.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 0, opening debit 0, credit 45, opening credit 5. The credit side
            ' of 50 beats 0, so smaller_amount1 is 50.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 45 to the credit subtotal, 5 to the opening credit subtotal and 50
            ' to the credit balance subtotal.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account is written because its credit text is filled.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' For this section's last row, the closing lines come right after it.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' That account alone would give a subtotal row with credit 45, opening credit
                    ' 5 and a credit balance of 50.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The next section's subtotals start at zero here.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 27 of 28.
        _customersData.Clear()
        _currentQuery = ""
        ' This is the fill for the next-to-last section. The last section's fill follows after its
        ' reset block.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' The paging continues from the previous section, with index between 13 and 65 unless
        ' nothing has been written yet.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The queries here follow the same pattern as in every other section.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 400, opening debit 0, credit 400, opening credit 0. The sides
            ' tie, so both balances are zero.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' That account adds 400 to both the debit and credit subtotals and nothing to the
            ' balance subtotals.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' That account is written because both movement texts are filled, with blank balance
            ' cells.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The closing lines of this section come after its last row and before the reset
            ' block.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The subtotal row for that account shows 400 debit and 400 credit with blank
                    ' balance cells.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        print_header_line = False
        print_sums = False
        print_footer_line = False
        print_blank_line = False
        ' The subtotals are set to zero for the final section.
        grand_parent_debit_total = 0
        grand_parent_credit_total = 0
        grand_parent_opening_debit_total = 0
        grand_parent_opening_credit_total = 0
        grand_parent_debit_balance_total = 0
        grand_parent_credit_balance_total = 0
        detailed_debit_value = 0
        detailed_credit_value = 0
        detailed_opening_debit_value = 0
        detailed_opening_credit_value = 0
        greater_amount1 = 0
        smaller_amount1 = 0
        ' Section 28 of 28, the last one added into the master totals before the grand total is
        ' written.
        _customersData.Clear()
        _currentQuery = ""
        ' This fill loads the final section's accounts. After its loop the method writes the grand
        ' total.
        _queryExecutor.FillDataSet(_currentQuery, _customersData)
        group_title = ""
        section_title = ""
        ' The last section's lines continue the paging like the others, and the grand total
        ' follows on whatever sheet it ends.
        For i = 0 To _customersData.Tables(0).Rows.Count - 1
            If index > 65 Then
                WriteSheet(fileNum, page_no)
                page_no += 1
                index = 13
            End If
            If group_title <> "" Then
                PrintLine(fileNum, Space(30) & group_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(30) & StrDup(Len(group_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                group_title = ""
            End If
            If section_title <> "" Then
                PrintLine(fileNum, Space(5) & section_title)
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                PrintLine(fileNum, Space(5) & StrDup(Len(section_title), ""))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
                section_title = ""
            End If
            ' The last section's queries work exactly like the others.
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _dateColumn & "" & _customersData.Tables(0).Rows(i)("") & ""
            detailed_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_debit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            _currentQuery = "" & _customersData.Tables(0).Rows(i)("") & "" & _errorMessage & "" & Format(DatePicker.Value, "") & ""
            detailed_opening_credit_value = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_currentQuery)), ""))
            ' Worked case: debit 1, opening debit 0, credit 0, opening credit 0. The debit side of
            ' 1 beats 0, so greater_amount1 is 1.
            If (detailed_debit_value + detailed_opening_debit_value) > (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = detailed_debit_value + detailed_opening_debit_value - (detailed_credit_value + detailed_opening_credit_value)
                smaller_amount1 = 0
            End If
            If (detailed_credit_value + detailed_opening_credit_value) > (detailed_debit_value + detailed_opening_debit_value) Then
                smaller_amount1 = detailed_credit_value + detailed_opening_credit_value - (detailed_debit_value + detailed_opening_debit_value)
                greater_amount1 = 0
            End If
            If (detailed_debit_value + detailed_opening_debit_value) = (detailed_credit_value + detailed_opening_credit_value) Then
                greater_amount1 = 0
                smaller_amount1 = 0
            End If
            ' The last section's subtotals are built the same way, then shown in its subtotal row.
            grand_parent_debit_total += detailed_debit_value
            grand_parent_credit_total += detailed_credit_value
            grand_parent_opening_debit_total += detailed_opening_debit_value
            grand_parent_opening_credit_total += detailed_opening_credit_value
            grand_parent_debit_balance_total += greater_amount1
            grand_parent_credit_balance_total += smaller_amount1
            ' These are the last additions to the master totals before the grand total is written.
            master_debit_total += detailed_debit_value
            master_credit_total += detailed_credit_value
            master_opening_debit_total += detailed_opening_debit_value
            master_opening_credit_total += detailed_opening_credit_value
            master_debit_balance_total += greater_amount1
            master_credit_balance_total += smaller_amount1
            If detailed_debit_value = 0 Then
                print_detailed_debit_total = ""
            ElseIf detailed_debit_value > 0 Then
                print_detailed_debit_total = Format(detailed_debit_value, "")
            End If
            If detailed_credit_value = 0 Then
                print_detailed_credit_total = ""
            ElseIf detailed_credit_value > 0 Then
                print_detailed_credit_total = Format(detailed_credit_value, "")
            End If
            If greater_amount1 = 0 Then
                print_detailed_debit_balance_total = ""
            ElseIf greater_amount1 > 0 Then
                print_detailed_debit_balance_total = Format(greater_amount1, "")
            End If
            If smaller_amount1 = 0 Then
                print_detailed_credit_balance_total = ""
            ElseIf smaller_amount1 > 0 Then
                print_detailed_credit_balance_total = Format(smaller_amount1, "")
            End If
            ' The row test for the last section is the same as for all the others.
            If Not (print_detailed_debit_total = "" And print_detailed_credit_total = "") OrElse detailed_opening_debit_value <> 0 OrElse detailed_opening_credit_value <> 0 Then
                PrintLine(fileNum, AppSettings.PadColumn(_customersData.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadColumn(Strings.Left(_customersData.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadColumn(print_detailed_debit_total, 17, True) & AppSettings.PadColumn(print_detailed_credit_total, 19, True) & AppSettings.PadColumn(Format(detailed_opening_debit_value, ""), 16, True) & AppSettings.PadColumn(Format(detailed_opening_credit_value, ""), 18, True) & AppSettings.PadColumn(print_detailed_debit_balance_total, 19, True) & AppSettings.PadColumn(print_detailed_credit_balance_total, 19, True))
                index = index + 1
                If index > 65 Then
                    WriteSheet(fileNum, page_no)
                    page_no += 1
                    index = 13
                End If
            End If
            ' The last section's closing lines are the last section output before the grand total
            ' rule.
            If i = _customersData.Tables(0).Rows.Count - 1 Then
                If Not print_header_line Then
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_header_line = True
                End If
                If Not print_sums Then
                    If grand_parent_debit_total = 0 Then
                        print_grand_parent_debit_total = ""
                    ElseIf grand_parent_debit_total > 0 Then
                        print_grand_parent_debit_total = Format(grand_parent_debit_total, "")
                    End If
                    If grand_parent_credit_total = 0 Then
                        print_grand_parent_credit_total = ""
                    ElseIf grand_parent_credit_total > 0 Then
                        print_grand_parent_credit_total = Format(grand_parent_credit_total, "")
                    End If
                    If grand_parent_debit_balance_total = 0 Then
                        print_grand_parent_debit_balance_total = ""
                    ElseIf grand_parent_debit_balance_total > 0 Then
                        print_grand_parent_debit_balance_total = Format(grand_parent_debit_balance_total, "")
                    End If
                    If grand_parent_credit_balance_total = 0 Then
                        print_grand_parent_credit_balance_total = ""
                    ElseIf grand_parent_credit_balance_total > 0 Then
                        print_grand_parent_credit_balance_total = Format(grand_parent_credit_balance_total, "")
                    End If
                    ' The final subtotal row is written here. The next lines written are the grand
                    ' total rule and row.
                    PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_grand_parent_debit_total, 17, True) & AppSettings.PadColumn(print_grand_parent_credit_total, 19, True) & AppSettings.PadColumn(Format(grand_parent_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(grand_parent_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_grand_parent_debit_balance_total, 19, True) & AppSettings.PadColumn(print_grand_parent_credit_balance_total, 19, True))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_sums = True
                End If
                If Not print_footer_line Then
                    ' After this closing rule, the loop ends and the grand total is built from the
                    ' master totals.
                    PrintLine(fileNum, Space(48) & StrDup(108, ""))
                    index = index + 1
                    If index > 65 Then
                        WriteSheet(fileNum, page_no)
                        page_no += 1
                        index = 13
                    End If
                    print_footer_line = True
                End If
            End If
        Next
        '=================================================
        Dim print_master_debit_total As String = Nothing
        ' The grand total cells use the same zero-means-blank test as the subtotal cells, applied
        ' to the master totals. If no account in any section had a debit movement,
        ' master_debit_total is 0 and that cell of the grand total row is blank.
        If master_debit_total = 0 Then
            print_master_debit_total = ""
        ElseIf master_debit_total > 0 Then
            print_master_debit_total = Format(master_debit_total, "")
        End If
        ' print_master_credit_total starts as Nothing and gets its value from one of the two
        ' branches below. For a total of 0 or more it always has a value before the grand total
        ' row is built.
        Dim print_master_credit_total As String = Nothing
        If master_credit_total = 0 Then
            print_master_credit_total = ""
        ElseIf master_credit_total > 0 Then
            print_master_credit_total = Format(master_credit_total, "")
        End If
        ' The master debit balance is the sum of every account's own debit balance across all 28
        ' sections. Debit balances of 300, 450 and 250 in three different sections give 1,000
        ' here, whatever credit balances other accounts carry.
        Dim print_master_debit_balance_total As String = Nothing
        If master_debit_balance_total = 0 Then
            print_master_debit_balance_total = ""
        ElseIf master_debit_balance_total > 0 Then
            print_master_debit_balance_total = Format(master_debit_balance_total, "")
        End If
        ' With no credit-balance account anywhere in the report, this total stays 0 and the last
        ' cell of the grand total row is blank.
        Dim print_master_credit_balance_total As String = Nothing
        If master_credit_balance_total = 0 Then
            print_master_credit_balance_total = ""
        ElseIf master_credit_balance_total > 0 Then
            print_master_credit_balance_total = Format(master_credit_balance_total, "")
        End If
        ' This full-width rule is 170 characters, wider than the 156-character rows, so the grand
        ' total stands apart from the section subtotals.
        PrintLine(fileNum, StrDup(170, ""))
        ' The wide rule counts as one line. If no section wrote anything, index is still 66 from
        ' its start, so this increment makes it 67 and the break runs right after the rule, before
        ' the grand total row.
        index = index + 1
        If index > 65 Then
            WriteSheet(fileNum, page_no)
            page_no += 1
            index = 13
        End If
        ' The grand total row uses the same 48-character lead and column widths as the subtotal
        ' rows, so its figures line up under the amounts above.
        PrintLine(fileNum, AppSettings.PadColumn("", 48, False) & AppSettings.PadColumn(print_master_debit_total, 17, True) & AppSettings.PadColumn(print_master_credit_total, 19, True) & AppSettings.PadColumn(Format(master_opening_debit_total, ""), 16, True) & AppSettings.PadColumn(Format(master_opening_credit_total, ""), 18, True) & AppSettings.PadColumn(print_master_debit_balance_total, 19, True) & AppSettings.PadColumn(print_master_credit_balance_total, 19, True))
        ' One more break test runs after the grand total row. If the row took index to 66, a new
        ' sheet is started and the closing rule goes onto it after WriteSheet.
        index = index + 1
        If index > 65 Then
            WriteSheet(fileNum, page_no)
            page_no += 1
            index = 13
        End If
        ' The closing rule is not counted against the page, since nothing more is written after
        ' it.
        PrintLine(fileNum, StrDup(170, ""))
        ' The file is closed before Notepad is started, so Notepad reads the complete report.
        FileClose(fileNum)
        ' Val turns the typed text into a number, and an empty answer or Cancel gives 0, so
        ' neither case runs and nothing opens. CInt rounds the number, so typing 1.6 prints the
        ' report.
        Select Case CInt(Val(InputBox("", "", "")))
            ' The file name is wrapped in double quotes inside the command line, so a path
            ' containing spaces reaches Notepad as one argument.
            Case 1
                ' 1 opens the report in Notepad, maximized and focused.
                Shell("notepad """ & filename & """", AppWinStyle.MaximizedFocus)
                ' Return ends the method as soon as Shell has started Notepad. Shell does not wait
                ' for Notepad to close, so the form is free again while the report is open.
                Return
            ' Any number other than 1 or 2, including negative values, matches no case, and the
            ' method ends with the file written and closed but not shown.
            Case 2
                ' 2 sends the report to the printer through Notepad's /p switch.
                Shell("notepad /p """ & filename & """", AppWinStyle.NormalFocus)
                ' As with option 1, this Return is the last statement the method runs. The report
                ' file stays where it was written, so it can be opened again later without
                ' rerunning the export.
                Return
        End Select
    End Sub

End Class
