' Loads detail rows from a stored procedure chosen by the company setting, copies them into a
' local table bound to the grid, then hides and captions columns before applying a saved layout.
' Two recalculation methods keep the fee text boxes in step: RecalculateTotals sums a grid column
' over checked rows into BaseAmount, and RecalculateAmounts derives two percentage amounts from
' that base. Both then write a grand total into txtthanhtien and subtract and add further boxes to
' produce txtPHIV07. Amounts pass between steps as formatted text and are parsed back with CDbl,
' so each box must hold a number the current culture can parse.
Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    Friend Label121 As Label
    Friend txtPHIP04 As TextBox
    Friend txtPHIP05 As TextBox
    Friend txtPHIP06 As TextBox
    ''' <summary>
    ''' Written by both recalculation methods and read straight back as the starting value for
    ''' txtPHIV07, so it must stay parseable between the two statements.
    ''' </summary>
    Friend txtthanhtien As TextBox
    Friend txtPHIP01 As TextBox
    Friend lblRowCount As Label
    Friend lblRecordCount As Label
    Friend gridEX As DevExpress.XtraGrid.GridControl
    Friend txtPHIP20 As TextBox
    Friend txtPHIV03 As TextBox
    Friend txtPHIV07 As TextBox
    Friend txtPHIV05 As TextBox
    Friend txtPHIV01 As TextBox
    ''' <summary>
    ''' Holds the running sum of PHIP07 over checked grid rows in RecalculateTotals; it is reset to
    ''' "0" at the start of each run.
    ''' </summary>
    Friend txtDGGOC As TextBox

    ''' <summary>
    ''' Builds _resultTable from the procedure's first result table, one new row per source row,
    ''' binds it to the grid and then adjusts the grid's columns. The procedure gets the numeric
    ''' value of Label121 as its argument, so a non-numeric label makes CDbl throw
    ''' InvalidCastException before any query runs.
    ''' </summary>
    Public Sub BindReport()
        Dim ds As DataSet = CreateDataSet()
        ' Only the two listed company values set _commandText; any other value leaves the command
        ' text the field already held.
        Select Case AppSettings.gv_strDefaultCompany
            Case "RENDALOR"
                _commandText = "dp_AN_XML_Table " & CDbl(Label121.Text)
            Case "VELDEVIA"
                _commandText = "dp_AN_XML_Table_VELDEVIA " & CDbl(Label121.Text)
        End Select
        ' Only Tables(0) of the filled DataSet is read below.
        _database.FillDataSet(_commandText, ds)
        BuildDetailColumns()
        ' The loop writes _resultTable cells by column name; a name the table lacks makes the
        ' DataRow indexer throw ArgumentException.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Each pass appends one empty row and fills it through Rows.Count - 1, the index of
            ' the row just added; with zero source rows nothing is appended and the table is bound
            ' as it stands.
            _resultTable.Rows.Add()
            ' COL001 starts as True on every new row.
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL001") = True
            _resultTable.Rows(_resultTable.Rows.Count - 1)("ID") = ds.Tables(0).Rows(i)("ID")
            Select Case AppSettings.gv_strDefaultCompany
                Case "RENDALOR"
                    ' RENDALOR rows get fixed placeholders, zero for numeric cells and an empty
                    ' string for text cells, instead of values from the result set.
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL051") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL052") = ""
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL039") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL053") = ""
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL054") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL055") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL047") = 0
                Case "VELDEVIA"
                    ' VELDEVIA copies these cells from the result set, mostly from a differently
                    ' named source column, e.g. source COL003 lands in COL002; a source column the
                    ' procedure does not return throws ArgumentException.
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL002") = ds.Tables(0).Rows(i)("COL003")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL004") = ds.Tables(0).Rows(i)("COL004")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL005") = ds.Tables(0).Rows(i)("COL006")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL007") = ds.Tables(0).Rows(i)("COL008")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL009") = ds.Tables(0).Rows(i)("COL010")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL011") = ds.Tables(0).Rows(i)("COL012")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL013") = ds.Tables(0).Rows(i)("COL014")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL015") = ds.Tables(0).Rows(i)("COL015")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL016") = ds.Tables(0).Rows(i)("COL017")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL018") = ds.Tables(0).Rows(i)("COL018")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL019") = ds.Tables(0).Rows(i)("COL020")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL021") = ds.Tables(0).Rows(i)("COL022")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL023") = ds.Tables(0).Rows(i)("COL024")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL025") = ds.Tables(0).Rows(i)("COL026")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL027") = ds.Tables(0).Rows(i)("COL028")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL029") = ds.Tables(0).Rows(i)("COL029")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL030") = ds.Tables(0).Rows(i)("COL031")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL032") = ds.Tables(0).Rows(i)("COL033")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL034") = ds.Tables(0).Rows(i)("COL034")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL035") = ds.Tables(0).Rows(i)("COL036")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL037") = ds.Tables(0).Rows(i)("COL038")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL039") = ds.Tables(0).Rows(i)("COL040")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL041") = ds.Tables(0).Rows(i)("COL042")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL043") = ds.Tables(0).Rows(i)("COL044")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL045") = ds.Tables(0).Rows(i)("COL046")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL047") = ds.Tables(0).Rows(i)("COL048")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("COL049") = ds.Tables(0).Rows(i)("COL050")
            End Select


            ' These copies run for every company after the company block, so whichever procedure
            ' ran must return all of these source columns.
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL056") = ds.Tables(0).Rows(i).Item("COL057")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL058") = ds.Tables(0).Rows(i).Item("COL059")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL060") = ds.Tables(0).Rows(i).Item("COL061")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL062") = ds.Tables(0).Rows(i).Item("COL063")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL064") = ds.Tables(0).Rows(i).Item("COL065")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL066") = ds.Tables(0).Rows(i).Item("COL066")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL067") = ds.Tables(0).Rows(i).Item("COL067")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL068") = ds.Tables(0).Rows(i).Item("COL069")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL070") = ds.Tables(0).Rows(i).Item("COL071")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL072") = ds.Tables(0).Rows(i).Item("COL073")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL074") = ds.Tables(0).Rows(i).Item("COL075")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL076") = ds.Tables(0).Rows(i).Item("COL077")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL078") = ds.Tables(0).Rows(i).Item("COL079")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL080") = ds.Tables(0).Rows(i).Item("COL080")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL081") = ds.Tables(0).Rows(i).Item("COL082")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL083") = ds.Tables(0).Rows(i).Item("COL084")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL085") = ds.Tables(0).Rows(i).Item("COL086")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL087") = ds.Tables(0).Rows(i).Item("COL088")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL089") = ds.Tables(0).Rows(i).Item("COL090")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL091") = ds.Tables(0).Rows(i).Item("COL092")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL093") = ds.Tables(0).Rows(i).Item("COL094")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL095") = ds.Tables(0).Rows(i).Item("COL096")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL097") = ds.Tables(0).Rows(i).Item("COL098")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL099") = ds.Tables(0).Rows(i).Item("COL100")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL101") = ds.Tables(0).Rows(i).Item("COL102")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL103") = ds.Tables(0).Rows(i).Item("COL104")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL105") = ds.Tables(0).Rows(i).Item("COL106")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL107") = ds.Tables(0).Rows(i).Item("COL108")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL109") = ds.Tables(0).Rows(i).Item("COL110")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("COL111") = ds.Tables(0).Rows(i).Item("COL112")
        Next
        ' The counts are read from GridView2 after binding, and both labels receive the same
        ' number.
        gridEX.DataSource = _resultTable
        lblRowCount.Text = CStr(GridView2.RowCount)
        lblRecordCount.Text = CStr(GridView2.RowCount)
        ' Auto width is switched off first so BestFitColumns sizes each column to its content
        ' instead of fitting all columns into the grid's width.
        GridView2.OptionsView.ColumnAutoWidth = False
        GridView2.BestFitColumns()
        ' These columns are hidden for every company; RENDALOR hides a further set below, and
        ' COL049 appears in both lists.
        GridView2.Columns("COL113").Visible = False
        GridView2.Columns("COL114").Visible = False
        GridView2.Columns("COL115").Visible = False
        GridView2.Columns("COL064").Visible = False
        GridView2.Columns("COL116").Visible = False
        GridView2.Columns("COL117").Visible = False
        GridView2.Columns("COL118").Visible = False
        GridView2.Columns("COL119").Visible = False
        GridView2.Columns("COL120").Visible = False
        GridView2.Columns("COL049").Visible = False
        GridView2.Columns("COL085").Visible = False
        GridView2.Columns("COL121").Visible = False
        If AppSettings.gv_strDefaultCompany = "RENDALOR" Then
            GridView2.Columns("COL005").Visible = False
            GridView2.Columns("COL007").Visible = False
            GridView2.Columns("COL122").Visible = False
            GridView2.Columns("COL123").Visible = False
            GridView2.Columns("COL124").Visible = False
            GridView2.Columns("COL017").Visible = False
            GridView2.Columns("COL125").Visible = False
            GridView2.Columns("COL126").Visible = False
            GridView2.Columns("COL127").Visible = False
            GridView2.Columns("COL029").Visible = False
            GridView2.Columns("COL030").Visible = False
            GridView2.Columns("COL032").Visible = False
            GridView2.Columns("COL128").Visible = False
            GridView2.Columns("COL129").Visible = False
            GridView2.Columns("COL130").Visible = False
            GridView2.Columns("COL131").Visible = False
            GridView2.Columns("COL132").Visible = False
            GridView2.Columns("COL133").Visible = False
            GridView2.Columns("COL134").Visible = False
            GridView2.Columns("COL135").Visible = False
            GridView2.Columns("COL049").Visible = False
        End If
        ' Fee column captions come from AppSettings and are reapplied on every bind, after
        ' visibility has been set.
        GridView2.Columns("COL008").Caption = AppSettings.FeeCaption1
        GridView2.Columns("COL122").Caption = AppSettings.FeeCaption2
        GridView2.Columns("COL011").Caption = AppSettings.FeeCaption3
        GridView2.Columns("COL136").Caption = AppSettings.FeeCaption4
        GridView2.Columns("COL016").Caption = AppSettings.FeeCaption5
        GridView2.Columns("COL137").Caption = AppSettings.FeeCaption6
        GridView2.Columns("COL138").Caption = AppSettings.FeeCaption7
        GridView2.Columns("COL139").Caption = AppSettings.FeeCaption8
        GridView2.Columns("COL029").Caption = AppSettings.FeeCaption9
        GridView2.Columns("COL140").Caption = AppSettings.FeeCaption10
        ' The saved layout is loaded last, after visibility and captions have been set in code.
        AppSettings.LoadGridLayout(GridView2, "LAYOUT01")
    End Sub

    ''' <summary>
    ''' Derives the two percentage amounts from BaseAmount, then the total and the balance. Example:
    ''' BaseAmount "1,200,000" and PrimaryInfoBox 10 give 1,200,000 * 10 / 100 = 120,000, shown as
    ''' "120,000"; the format has no decimal places, so fractions are rounded away in the text.
    ''' </summary>
    Public Sub RecalculateAmounts()
        txtPHIP04.Text = Format(CDbl(BaseAmount.Text * PrimaryInfoBox.Text / 100), "#,###,##0")
        txtPHIP06.Text = Format(CDbl(BaseAmount.Text * txtPHIP05.Text / 100), "#,###,##0")
        ' For category "KG" the two percentage amounts are left out of the total; any other text,
        ' empty included, adds them in.
        If _categoryComboBox.Text = "KG" Then
            txtthanhtien.Text = Format(CDbl(BaseAmount.Text) + CDbl(txtPHIP01.Text) + CDbl(txtPHIP20.Text) + CDbl(Insurance.Text), "#,###,##0")
        Else
            txtthanhtien.Text = Format(CDbl(BaseAmount.Text) + CDbl(txtPHIP04.Text) + CDbl(txtPHIP06.Text) + CDbl(txtPHIP01.Text) + CDbl(txtPHIP20.Text) + CDbl(Insurance.Text), "#,###,##0")
        End If

        ' Balance = total - txtPHIV03 - PaidBox - txtPHIV05 + AdjustmentBox, evaluated left to
        ' right with late-bound string-to-number conversion. E.g. 1,320,000 - 20,000 - 300,000 - 0
        ' + 5,000 = 1005000; unlike the other amounts it is written with CStr, so it carries no
        ' thousands separators.
        txtPHIV07.Text = CStr(CDbl(txtthanhtien.Text - txtPHIV03.Text - PaidBox.Text - txtPHIV05.Text + AdjustmentBox.Text))
    End Sub
    ''' <summary>
    ''' Rebuilds BaseAmount from the grid and recomputes the total and balance, reusing whatever
    ''' txtPHIP04 and txtPHIP06 already hold; those two only follow the new base once
    ''' RecalculateAmounts runs.
    ''' </summary>
    Public Sub RecalculateTotals()
        ' Both boxes are reset to "0" so the running sum starts from zero and a grid with no rows
        ' yields 0.
        txtDGGOC.Text = CStr(0)
        BaseAmount.Text = CStr(0)
        For i As Integer = 0 To GridView2.RowCount - 1
            ' Only rows whose ISCHECK cell equals True add their PHIP07 value; the running sum is
            ' stored back as unformatted text after each row.
            If GridView2.GetRowCellValue(i, "ISCHECK") = True Then
                txtDGGOC.Text = CStr(CDbl(txtDGGOC.Text) + GridView2.GetRowCellValue(i, "PHIP07"))
            End If
        Next
        ' Grouping separators are applied once after the loop, so the sum is never re-parsed from
        ' a grouped string mid-loop.
        txtDGGOC.Text = Format(CDbl(txtDGGOC.Text), "#,###,##0")

        ' Base = checked sum + txtPHIV01 + FreightBox, e.g. 1,000,000 + 150,000 + 50,000 =
        ' "1,200,000".
        BaseAmount.Text = Format(CDbl(txtDGGOC.Text) + CDbl(txtPHIV01.Text) + CDbl(FreightBox.Text), "#,###,##0")

        ' Same KG rule and total formula as in RecalculateAmounts; the two copies have to change
        ' together for the totals to agree.
        If _categoryComboBox.Text = "KG" Then
            txtthanhtien.Text = Format(CDbl(BaseAmount.Text) + CDbl(txtPHIP01.Text) + CDbl(txtPHIP20.Text) + CDbl(Insurance.Text), "#,###,##0")
        Else
            txtthanhtien.Text = Format(CDbl(BaseAmount.Text) + CDbl(txtPHIP04.Text) + CDbl(txtPHIP06.Text) + CDbl(txtPHIP01.Text) + CDbl(txtPHIP20.Text) + CDbl(Insurance.Text), "#,###,##0")
        End If

        ' Same balance formula as in RecalculateAmounts, applied to the new total.
        txtPHIV07.Text = CStr(CDbl(txtthanhtien.Text - txtPHIV03.Text - PaidBox.Text - txtPHIV05.Text + AdjustmentBox.Text))
    End Sub

End Class
