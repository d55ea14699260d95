Imports DevExpress.LookAndFeel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraSplashScreen
Imports System.Globalization

Public Class ReportForm17
    ''' <summary>
    ''' Holds the stored procedure's result for the current report. LoadReportData clears it and
    ''' refills it on every run, and its first table drives one summary row per record.
    ''' </summary>
    Dim dsMain As New DataSet
    ''' <summary>
    ''' dsExtra1 to dsExtra4 are reused for every main record. LoadReportData clears all four before
    ''' each record's lookups, so a record's detail block only ever holds that record's own rows.
    ''' </summary>
    Dim dsExtra1 As New DataSet
    Dim dsExtra2 As New DataSet
    Dim dsExtra3 As New DataSet
    Dim dsExtra4 As New DataSet
    ''' <summary>
    ''' All database access goes through this one instance. subLoadDatatoReceiver fills a DataSet
    ''' from command text, and GetSingleValue returns a single scalar from a command.
    ''' </summary>
    Dim bnsFIN As New DataAccess3
    ''' <summary>
    ''' Shared command text. Every query overwrites it just before it runs, so after a call it only
    ''' holds the last command issued.
    ''' </summary>
    Dim bmySQL As String

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil. Other characters pass through unchanged.
    ''' </summary>
    Private Function SqlSafe(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the ProductComboBox list for the current TypeComboBox choice and clears the chosen
    ''' product. TypeComboBox_SelectedIndexChanged calls it, so the list follows every change of
    ''' type.
    ''' </summary>
    Public Sub LoadProducts()
        Dim strFilter1 As String = ""
        ' "All" adds no condition. "Cty" appends a fixed fragment. Any other text becomes a Branch
        ' equality with its quotes escaped, so "Hanoi" gives " AND Branch='Hanoi'".
        If TypeComboBox.Text <> "All" Then
            If TypeComboBox.Text = "Cty" Then
                strFilter1 = strFilter1 & "ut1045428721"
            Else
                strFilter1 = strFilter1 & " AND Branch='" & SqlSafe(TypeComboBox.Text) & "'"
            End If
        End If

        ' A new DataSet is made on each call, so the old product list is replaced rather than
        ' merged with the new rows.
        Dim tbH As DataSet = New DataSet
        ' The optional fragment sits between two fixed literals. With "All" selected, strFilter1
        ' is empty and the two literals are joined directly.
        bmySQL = "uq2207799995" & strFilter1 & "us3543108189"
        bnsFIN.subLoadDatatoReceiver(bmySQL, tbH)
        ' Only the first returned table is bound. Tables(0) is read directly, so the command must
        ' return at least one table.
        ProductComboBox.Properties.DataSource = tbH.Tables(0)
        ' ValueMember and DisplayMember must name columns that the product query returns.
        ' LoadReportData reads the ValueMember as the product key.
        ProductComboBox.Properties.ValueMember = "uq3405474820"
        ProductComboBox.Properties.DisplayMember = "us809988986"
        ' Setting an empty string, rather than Nothing, keeps EditValue non-null. LoadReportData
        ' calls ToString on it and treats an empty value as no product filter.
        ProductComboBox.SetEditValue("")
    End Sub

    ''' <summary>
    ''' Fills a plain ComboBox with "All" followed by one entry per row of the query result. Each
    ''' entry is the row's second column.
    ''' </summary>
    Public Sub FillComboBox(ByVal cboX As ComboBox, ByVal strSql As String)
        Dim tbH As New DataSet
        Dim rowX As Integer
        ' Clearing the new DataSet leaves it empty before the fill. tbH is local and is disposed
        ' at the end.
        tbH.Clear()
        bmySQL = strSql
        bnsFIN.subLoadDatatoReceiver(bmySQL, tbH)
        ' Old items are removed first, so repeated calls do not stack duplicate lists.
        cboX.Items.Clear()
        ' "All" is always inserted at index 0, ahead of the query rows. For three rows the box
        ' ends up with four entries.
        cboX.Items.Add("All")
        For rowX = 0 To tbH.Tables(0).Rows.Count - 1
            ' Item(1) takes the second column, so the query must return at least two columns. The
            ' first column is not used.
            cboX.Items.Add(tbH.Tables(0).Rows(rowX).Item(1))
        Next
        ' The values have already been copied into the ComboBox items, so the DataSet is no longer
        ' needed here.
        tbH.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the report grid. It runs the stored procedure with the form's filters, then writes
    ''' one summary row per returned record. Each summary row is followed by a block of detail rows
    ''' drawn from four side queries. It then binds the table and sets visibility, captions, order,
    ''' colours and footer sums for the chosen type and status.
    ''' </summary>
    Public Sub LoadReportData()
        ' The view's columns are cleared before binding, so the grid builds its columns from this
        ' table. Every name used later in ResultView.Columns(...) has to exist among the columns
        ' added here.
        Dim tblList As DataTable = New DataTable
        ' Column types are fixed here. Values assigned later are converted to Integer, String,
        ' Date or Decimal, and any cell left unassigned stays DBNull.
        tblList.Columns.Add("uq3325642783", GetType(Integer))
        tblList.Columns.Add("ut2644209551", GetType(Integer))
        tblList.Columns.Add("ur3736769888", GetType(String))
        tblList.Columns.Add("ur2193243343", GetType(Integer))
        tblList.Columns.Add("ut4013416009", GetType(Date))
        tblList.Columns.Add("ut4141420686", GetType(String))
        tblList.Columns.Add("up494403897", GetType(Integer))
        tblList.Columns.Add("us3357468650", GetType(String))
        tblList.Columns.Add("ut2980016521", GetType(Date))
        tblList.Columns.Add("uq3405474820", GetType(Integer))
        tblList.Columns.Add("us462334069", GetType(String))
        tblList.Columns.Add("ur4153872616", GetType(String))
        tblList.Columns.Add("us3208927986", GetType(String))
        tblList.Columns.Add("ut1620338898", GetType(Decimal))
        tblList.Columns.Add("ut2792633491", GetType(Decimal))
        tblList.Columns.Add("ut1423488472", GetType(Decimal))
        tblList.Columns.Add("up1623040405", GetType(Decimal))
        tblList.Columns.Add("up4053325825", GetType(Decimal))
        tblList.Columns.Add("uq3271888227", GetType(Decimal))
        tblList.Columns.Add("us2030961047", GetType(Decimal))
        tblList.Columns.Add("ur1812785954", GetType(Decimal))
        tblList.Columns.Add("ut189690334", GetType(Decimal))
        tblList.Columns.Add("us2930753539", GetType(Decimal))
        tblList.Columns.Add("uq3818270324", GetType(Decimal))
        tblList.Columns.Add("uq1569881799", GetType(String))
        tblList.Columns.Add("ur664665148", GetType(Integer))
        tblList.Columns.Add("us707500970", GetType(String))
        tblList.Columns.Add("us4102618719", GetType(Integer))
        tblList.Columns.Add("ur4183769316", GetType(String))
        tblList.Columns.Add("uq1447377688", GetType(String))
        tblList.Columns.Add("us4270742563", GetType(String))
        tblList.Columns.Add("ut70942405", GetType(Integer))
        tblList.Columns.Add("uq3287558707", GetType(String))
        tblList.Columns.Add("us4078400488", GetType(String))
        tblList.Columns.Add("us822799988", GetType(String))
        tblList.Columns.Add("up152223618", GetType(String))
        tblList.Columns.Add("ur2744881221", GetType(Decimal))
        tblList.Columns.Add("uq2996314071", GetType(Decimal))
        tblList.Columns.Add("up1585705138", GetType(Decimal))
        tblList.Columns.Add("uq1089816377", GetType(Decimal))
        tblList.Columns.Add("up3672536330", GetType(Decimal))
        tblList.Columns.Add("ut163702979", GetType(Decimal))
        tblList.Columns.Add("ur1134812637", GetType(Decimal))
        tblList.Columns.Add("ur2035560132", GetType(Decimal))
        tblList.Columns.Add("ut1429003902", GetType(Decimal))
        tblList.Columns.Add("ut2371495921", GetType(Decimal))
        tblList.Columns.Add("up1376227266", GetType(Decimal))
        tblList.Columns.Add("us1940613614", GetType(Decimal))
        tblList.Columns.Add("uq3393687727", GetType(Date))
        tblList.Columns.Add("ut4238361428", GetType(Integer))
        tblList.Columns.Add("ut3856174171", GetType(Date))
        tblList.Columns.Add("ut2177148098", GetType(String))
        tblList.Columns.Add("ur2259186647", GetType(Integer))
        tblList.Columns.Add("uq1375714503", GetType(String))
        tblList.Columns.Add("uq1080835112", GetType(Decimal))
        tblList.Columns.Add("uq155679983", GetType(String))
        tblList.Columns.Add("ur3094843175", GetType(String))
        tblList.Columns.Add("ur22738435", GetType(String))
        tblList.Columns.Add("ur328454074", GetType(Integer))
        tblList.Columns.Add("up2835646558", GetType(Date))
        tblList.Columns.Add("ur1566264980", GetType(String))
        tblList.Columns.Add("uq3618561787", GetType(Integer))
        tblList.Columns.Add("ur3721222803", GetType(String))
        tblList.Columns.Add("ur2132851208", GetType(Decimal))
        tblList.Columns.Add("uq3499692431", GetType(String))
        tblList.Columns.Add("ut295896601", GetType(String))
        tblList.Columns.Add("up3827377344", GetType(String))
        tblList.Columns.Add("up2186096051", GetType(Integer))
        tblList.Columns.Add("uq817296681", GetType(Date))
        tblList.Columns.Add("ut475858434", GetType(String))
        tblList.Columns.Add("uq2667606939", GetType(Integer))
        tblList.Columns.Add("uq2786476295", GetType(String))
        tblList.Columns.Add("ur3325817064", GetType(Integer))
        tblList.Columns.Add("up662320505", GetType(String))
        tblList.Columns.Add("uq104080545", GetType(Decimal))
        tblList.Columns.Add("ut2320003946", GetType(String))
        tblList.Columns.Add("ur2729334136", GetType(String))
        tblList.Columns.Add("uq3117284644", GetType(String))
        tblList.Columns.Add("ut2687348809", GetType(Integer))
        tblList.Columns.Add("ut4035969241", GetType(Decimal))
        tblList.Columns.Add("ut3100678994", GetType(Decimal))
        tblList.Columns.Add("us4067663678", GetType(Decimal))
        tblList.Columns.Add("us3048613416", GetType(Date))
        tblList.Columns.Add("up4161716803", GetType(Date))
        tblList.Columns.Add("ut1254618938", GetType(Date))
        tblList.Columns.Add("up2028516405", GetType(String))
        tblList.Columns.Add("us859215857", GetType(String))
        tblList.Columns.Add("us3874132636", GetType(String))

        ' Collects filter fragments that each begin with " AND" (or a fixed literal), so they can
        ' be chained in any combination after the procedure arguments.
        Dim strFilter As String = ""
        ' An empty document box adds no document condition.
        If DescriptionTextBox.Text <> "" Then
            ' Quotes are stripped here rather than doubled. DescriptionTextBox_Validating wraps
            ' the text in single quotes, so 'ABC' becomes ABC. It then becomes the clause " AND
            ' DocNo1 like''ABC''", with the pattern between doubled quotes.
            Dim strDocNo As String = Replace(DescriptionTextBox.Text, "'", "")
            strFilter = strFilter & " AND DocNo1 like''" & strDocNo & "''"
        End If
        ' MawbNo is matched exactly, with the text's quotes escaped by SqlSafe.
        If NoteTextBox.Text <> "" Then
            strFilter = strFilter & " AND MawbNo = '" & SqlSafe(NoteTextBox.Text) & "'"
        End If

        ' A second fragment list, kept separate so it is appended after strFilter in the procedure
        ' call.
        Dim strFilter1 As String = ""
        ' Whitespace-only input counts as empty, so typing only spaces adds no code condition.
        If Not String.IsNullOrWhiteSpace(CodeTextBox.Text) Then
            strFilter1 = strFilter1 & "us955968791" & SqlSafe(CodeTextBox.Text) & "'"
        End If
        ' This requires EditValue to be non-null. LoadProducts sets it to an empty string, which
        ' means no product filter. The chosen key is escaped and placed between two fixed
        ' literals.
        If ProductComboBox.EditValue.ToString().Trim() <> "" Then
            strFilter1 = strFilter1 & "ur3922299992" & SqlSafe(CStr(ProductComboBox.EditValue)) & "ur872122437"
        End If

        ' Clears the rows of the previous run so the procedure's new result does not mix with old
        ' records.
        dsMain.Clear()
        ' Removing the columns and group summaries drops every caption, visibility, order and
        ' summary set on the previous run. The next binding rebuilds columns from tblList, and the
        ' Select Case below applies settings for the current mode only.
        ResultView.Columns.Clear()
        ResultView.GroupSummary.Clear()

        ' When the type text differs from this fixed literal, the escaped type text is added as
        ' one more fragment, closed with a quote.
        If TypeComboBox.Text <> "ur3145215988" Then
            strFilter = strFilter & "ut2885868023" & SqlSafe(TypeComboBox.Text) & "'"
        End If

        ' The arguments are, in order: the start and end dates formatted with
        ' AppSettings.vgDateFormat, the trimmed and escaped LastCodeTextBox, then
        ' FirstCodeTextBox. A fixed literal follows, then strFilter, strFilter1 and a closing
        ' literal. Swapping the two code boxes would swap the procedure's arguments.
        bmySQL = "spFIN_r101 '" & Format(StartDatePicker.Value, AppSettings.vgDateFormat) & "', '" & Format(EndDatePicker.Value, AppSettings.vgDateFormat) & "' , '" & SqlSafe(Trim(LastCodeTextBox.Text)) & "', '" & SqlSafe(Trim(FirstCodeTextBox.Text)) & "up99814534" & strFilter & strFilter1 & "ut1199236436"
        ' The rest of the method reads dsMain.Tables(0), so the procedure must return at least one
        ' table.
        bnsFIN.subLoadDatatoReceiver(bmySQL, dsMain)

        ' intNo counts only summary rows. The detail rows added for a record get no number, so the
        ' numbering runs 1, 2, 3 across records whatever the block sizes.
        Dim intNo As Integer = 0
        Dim dateEdit As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Dim dblValue As Double
        ' intCount1 to intCount3 hold the side-query row counts for the current record. intMax is
        ' the size of its detail block, and intRow is the write cursor within that block.
        Dim intCount1, intCount2, intCount3, intMax, intRow As Integer
        ' Each record becomes one summary row followed by its detail block, so rows are written
        ' strictly in order and never inserted.
        For iacct As Integer = 0 To dsMain.Tables(0).Rows.Count - 1
            intNo = intNo + 1
            ' Rows.Add() with no arguments appends an empty row. Each following line writes into
            ' that last row by index, so the appends must stay in this order.
            tblList.Rows.Add()
            tblList.Rows(tblList.Rows.Count - 1)("up2095116568") = intNo
            ' Most cells are copied straight from the current dsMain row. Where the source and
            ' target column names differ, the value moves to another column. The table's column
            ' types decide how each value is converted.
            tblList.Rows(tblList.Rows.Count - 1)("ur2178294993") = dsMain.Tables(0).Rows(iacct)("ut2644209551")
            tblList.Rows(tblList.Rows.Count - 1)("us1254516827") = dsMain.Tables(0).Rows(iacct)("ur2193243343")
            tblList.Rows(tblList.Rows.Count - 1)("ut4013416009") = dsMain.Tables(0).Rows(iacct)("ur3324964727")
            tblList.Rows(tblList.Rows.Count - 1)("us2384351046") = dsMain.Tables(0).Rows(iacct)("ut78363602")
            tblList.Rows(tblList.Rows.Count - 1)("ut453129662") = dsMain.Tables(0).Rows(iacct)("us3357468650")
            tblList.Rows(tblList.Rows.Count - 1)("uq2526626520") = dsMain.Tables(0).Rows(iacct)("uq2526626520")
            tblList.Rows(tblList.Rows.Count - 1)("ut2980016521") = dsMain.Tables(0).Rows(iacct)("us4000744067")
            tblList.Rows(tblList.Rows.Count - 1)("us4131838678") = dsMain.Tables(0).Rows(iacct)("ut2636788354")
            tblList.Rows(tblList.Rows.Count - 1)("us809988986") = dsMain.Tables(0).Rows(iacct)("ut3011554414")
            tblList.Rows(tblList.Rows.Count - 1)("up1448586000") = dsMain.Tables(0).Rows(iacct)("us3668884743")
            tblList.Rows(tblList.Rows.Count - 1)("ut3386320474") = dsMain.Tables(0).Rows(iacct)("ur664665148")
            tblList.Rows(tblList.Rows.Count - 1)("up2844518837") = dsMain.Tables(0).Rows(iacct)("uq3921469200")
            tblList.Rows(tblList.Rows.Count - 1)("us4102618719") = dsMain.Tables(0).Rows(iacct)("ut1712862493")
            tblList.Rows(tblList.Rows.Count - 1)("ut4141420686") = dsMain.Tables(0).Rows(iacct)("ut4141420686")
            tblList.Rows(tblList.Rows.Count - 1)("ur4183769316") = dsMain.Tables(0).Rows(iacct)("up3807977369")
            tblList.Rows(tblList.Rows.Count - 1)("ur2364423832") = dsMain.Tables(0).Rows(iacct)("us4228711602")
            tblList.Rows(tblList.Rows.Count - 1)("uq165614491") = dsMain.Tables(0).Rows(iacct)("ur224414359")
            tblList.Rows(tblList.Rows.Count - 1)("up2104674304") = dsMain.Tables(0).Rows(iacct)("ur611620387")
            tblList.Rows(tblList.Rows.Count - 1)("ut1742547281") = dsMain.Tables(0).Rows(iacct)("uq3287558707")
            tblList.Rows(tblList.Rows.Count - 1)("us4078400488") = dsMain.Tables(0).Rows(iacct)("us4078400488")
            tblList.Rows(tblList.Rows.Count - 1)("ut783368540") = dsMain.Tables(0).Rows(iacct)("up3818314331")
            tblList.Rows(tblList.Rows.Count - 1)("uq3917834445") = dsMain.Tables(0).Rows(iacct)("ut3774075823")
            tblList.Rows(tblList.Rows.Count - 1)("ut978172767") = dsMain.Tables(0).Rows(iacct)("up3179100786")
            tblList.Rows(tblList.Rows.Count - 1)("ur4153872616") = dsMain.Tables(0).Rows(iacct)("ut3189663142")
            tblList.Rows(tblList.Rows.Count - 1)("ut3738822943") = dsMain.Tables(0).Rows(iacct)("us1002331061")
            tblList.Rows(tblList.Rows.Count - 1)("up2915817038") = dsMain.Tables(0).Rows(iacct)("ut3709138155")
            tblList.Rows(tblList.Rows.Count - 1)("us1068580253") = dsMain.Tables(0).Rows(iacct)("uq1208685733")
            tblList.Rows(tblList.Rows.Count - 1)("ut163702979") = dsMain.Tables(0).Rows(iacct)("up134288326")
            tblList.Rows(tblList.Rows.Count - 1)("us973111102") = dsMain.Tables(0).Rows(iacct)("uq377553484")
            tblList.Rows(tblList.Rows.Count - 1)("us960300100") = dsMain.Tables(0).Rows(iacct)("uq3710483450")
            tblList.Rows(tblList.Rows.Count - 1)("ut189690334") = dsMain.Tables(0).Rows(iacct)("up3048519445")
            tblList.Rows(tblList.Rows.Count - 1)("ur1134812637") = dsMain.Tables(0).Rows(iacct)("ut2210073915")
            tblList.Rows(tblList.Rows.Count - 1)("uq2309850897") = dsMain.Tables(0).Rows(iacct)("up828985846")
            tblList.Rows(tblList.Rows.Count - 1)("ut3146989065") = dsMain.Tables(0).Rows(iacct)("ut3146989065")
            tblList.Rows(tblList.Rows.Count - 1)("ur2035560132") = dsMain.Tables(0).Rows(iacct)("uq108473812")
            tblList.Rows(tblList.Rows.Count - 1)("ut1429003902") = dsMain.Tables(0).Rows(iacct)("up843121973")
            tblList.Rows(tblList.Rows.Count - 1)("uq3271888227") = dsMain.Tables(0).Rows(iacct)("up1389302860")
            tblList.Rows(tblList.Rows.Count - 1)("us1554525691") = dsMain.Tables(0).Rows(iacct)("ur1952618671")
            tblList.Rows(tblList.Rows.Count - 1)("uq2996314071") = dsMain.Tables(0).Rows(iacct)("us4071381623")
            tblList.Rows(tblList.Rows.Count - 1)("up2291800153") = dsMain.Tables(0).Rows(iacct)("up2291800153")
            tblList.Rows(tblList.Rows.Count - 1)("us1429836581") = dsMain.Tables(0).Rows(iacct)("us1429836581")
            tblList.Rows(tblList.Rows.Count - 1)("ur303002604") = dsMain.Tables(0).Rows(iacct)("ut564456394")
            tblList.Rows(tblList.Rows.Count - 1)("uq3393687727") = dsMain.Tables(0).Rows(iacct)("ut1423602573")
            ' Four scalar lookups follow. Each joins a fixed literal with one value from the
            ' current record and stores the single result. Every lookup is a separate round trip
            ' for every record.
            bmySQL = "ut2290319158" & dsMain.Tables(0).Rows(iacct)("ut78363602")
            tblList.Rows(tblList.Rows.Count - 1)("up3091451623") = bnsFIN.GetSingleValue(bmySQL)
            bmySQL = "us896125100" & dsMain.Tables(0).Rows(iacct)("us2384351046")
            tblList.Rows(tblList.Rows.Count - 1)("ur2549953936") = bnsFIN.GetSingleValue(bmySQL)
            bmySQL = "up1971758481" & dsMain.Tables(0).Rows(iacct)("uq3483827220")
            tblList.Rows(tblList.Rows.Count - 1)("us934608454") = bnsFIN.GetSingleValue(bmySQL)
            bmySQL = "uq2295328391" & dsMain.Tables(0).Rows(iacct)("up494403897")
            tblList.Rows(tblList.Rows.Count - 1)("ut2792633491") = bnsFIN.GetSingleValue(bmySQL)
            ' Reset before the lookup so the value from the previous record cannot leak in. The
            ' next line assigns it anyway.
            dblValue = 0
            bmySQL = "ut2650242824" & dsMain.Tables(0).Rows(iacct)("ur2178294993")
            ' CDbl needs a numeric result. A DBNull or non-numeric scalar would stop the whole
            ' report, and dblValue is used twice below.
            dblValue = CDbl(bnsFIN.GetSingleValue(bmySQL))
            ' Stores a difference: the record's value minus the looked-up amount. For example,
            ' 1500 - 200 gives 1300.
            tblList.Rows(tblList.Rows.Count - 1)("us3634403782") = dsMain.Tables(0).Rows(iacct)("uq4046833040") - dblValue
            tblList.Rows(tblList.Rows.Count - 1)("us4067663678") = dsMain.Tables(0).Rows(iacct)("ur303002604")
            ' Only one of these two cells is filled per summary row. When the type equals the
            ' fixed literal, the looked-up amount is stored as is. Otherwise two record values are
            ' subtracted, for example 900 - 250 = 650.
            If TypeComboBox.Text = "ut583215646" Then
                tblList.Rows(tblList.Rows.Count - 1)("ur1516905287") = dblValue
            Else
                tblList.Rows(tblList.Rows.Count - 1)("uq4009486603") = dsMain.Tables(0).Rows(iacct)("us2930753539") - dsMain.Tables(0).Rows(iacct)("ur2748727716")
            End If
            tblList.Rows(tblList.Rows.Count - 1)("uq2468532598") = dsMain.Tables(0).Rows(iacct)("up3404997511")
            tblList.Rows(tblList.Rows.Count - 1)("ur3282353834") = dsMain.Tables(0).Rows(iacct)("uq2587401954")
            tblList.Rows(tblList.Rows.Count - 1)("uq3564861132") = dsMain.Tables(0).Rows(iacct)("uq3564861132")
            tblList.Rows(tblList.Rows.Count - 1)("ur1708147504") = dsMain.Tables(0).Rows(iacct)("us3892463914")
            tblList.Rows(tblList.Rows.Count - 1)("uq1296214129") = dsMain.Tables(0).Rows(iacct)("ur2979701605")
            tblList.Rows(tblList.Rows.Count - 1)("ut2944789972") = dsMain.Tables(0).Rows(iacct)("up3291210099")

            ' All four detail DataSets are emptied before the record's lookups, so counts and rows
            ' below belong to this record only.
            dsExtra2.Clear()
            dsExtra1.Clear()
            dsExtra3.Clear()
            dsExtra4.Clear()
            ' The numeric key is converted to Double and then turned into text by String.Concat.
            ' That conversion uses the current culture, so 12.5 can appear as "12,5" in the
            ' command text under a comma-decimal culture.
            bmySQL = String.Concat("up1450050683", Convert.ToDouble(dsMain.Tables(0).Rows(iacct)("us3231375767")), "ur1865370001", dsMain.Tables(0).Rows(iacct)("up1095008226"), "ur614269090")
            bnsFIN.subLoadDatatoReceiver(bmySQL, dsExtra2)
            ' Fills dsExtra4 from the same pattern with another key pair. Its rows are later
            ' stacked under the dsExtra2 rows in the same block.
            bmySQL = String.Concat("ut2657664021", Convert.ToDouble(dsMain.Tables(0).Rows(iacct)("uq3644166775")), "ut2542420431", dsMain.Tables(0).Rows(iacct)("us3284813957"), "ur614269090")
            bnsFIN.subLoadDatatoReceiver(bmySQL, dsExtra4)
            ' Fills dsExtra1. Its rows occupy their own set of columns, starting again from the
            ' top of the block.
            bmySQL = String.Concat("ur1587961969", Convert.ToDouble(dsMain.Tables(0).Rows(iacct)("ut1712862493")), "ut2880080506", dsMain.Tables(0).Rows(iacct)("us3284813957"), "us3135672516")
            bnsFIN.subLoadDatatoReceiver(bmySQL, dsExtra1)
            ' Fills dsExtra3 using only one key from the record. Like dsExtra1, it writes from the
            ' top of the block.
            bmySQL = String.Concat("ut1143757387", dsMain.Tables(0).Rows(iacct)("up1095008226"), "ur614269090")
            bnsFIN.subLoadDatatoReceiver(bmySQL, dsExtra3)

            ' The block height is the largest of three runs. dsExtra2 and dsExtra4 share one run,
            ' so their counts are added. For example, with 2 and 1 rows for those two, 4 for
            ' dsExtra1 and 3 for dsExtra3, the heights are 3, 4 and 3, so intMax is 4.
            intCount1 = dsExtra1.Tables(0).Rows.Count
            intCount2 = dsExtra2.Tables(0).Rows.Count
            intCount2 = intCount2 + dsExtra4.Tables(0).Rows.Count
            intCount3 = dsExtra3.Tables(0).Rows.Count
            ' Picks the larger of the first two runs. The If below then raises it to the third run
            ' when that one is longer.
            intMax = If(intCount1 <= intCount2, intCount2, intCount1)
            If intCount3 > intMax Then
                intMax = intCount3
            End If
            ' Appends intMax empty rows after the summary row. When all four queries return
            ' nothing, intMax is 0 and the record has no detail rows.
            For i As Integer = 0 To intMax - 1
                tblList.Rows.Add()
            Next

            ' The block starts intMax rows from the end of the table, which is the first detail
            ' row of the current record.
            intRow = tblList.Rows.Count - intMax
            ' dsExtra2 rows fill the block from the top. intRow keeps moving after this loop, so
            ' dsExtra4 continues directly below them without a reset.
            For i As Integer = 0 To dsExtra2.Tables(0).Rows.Count - 1
                tblList.Rows(intRow)("ut4238361428") = dsExtra2.Tables(0).Rows(i)("ur3046750365")
                tblList.Rows(intRow)("ur1021375741") = dsExtra2.Tables(0).Rows(i)("up2404446202")
                tblList.Rows(intRow)("uq2657477700") = dsExtra2.Tables(0).Rows(i)("up1392041492")
                tblList.Rows(intRow)("ut498122025") = dsExtra2.Tables(0).Rows(i)("us2850289572")
                tblList.Rows(intRow)("up2763287824") = dsExtra2.Tables(0).Rows(i)("uq135226774")
                tblList.Rows(intRow)("uq1080835112") = dsExtra2.Tables(0).Rows(i)("us660468281")
                tblList.Rows(intRow)("us2499707119") = dsExtra2.Tables(0).Rows(i)("us1072178208")
                tblList.Rows(intRow)("uq4094039211") = dsExtra2.Tables(0).Rows(i)("up3250398987")
                tblList.Rows(intRow)("uq4212908567") = dsExtra2.Tables(0).Rows(i)("uq3270934984")
                intRow = intRow + 1
            Next
            ' Continues from the row after the last dsExtra2 row. With 2 and 1 rows, dsExtra2
            ' fills block rows 0 and 1 and dsExtra4 fills row 2. Their combined count is why
            ' intCount2 adds the two.
            For i As Integer = 0 To dsExtra4.Tables(0).Rows.Count - 1
                tblList.Rows(intRow)("up4148883699") = dsExtra4.Tables(0).Rows(i)("uq3623908297")
                tblList.Rows(intRow)("us3322513609") = dsExtra4.Tables(0).Rows(i)("ur3550641049")
                tblList.Rows(intRow)("ut2177148098") = dsExtra4.Tables(0).Rows(i)("uq1513694363")
                tblList.Rows(intRow)("ur2259186647") = dsExtra4.Tables(0).Rows(i)("us2850289572")
                tblList.Rows(intRow)("us2433457927") = dsExtra4.Tables(0).Rows(i)("uq135226774")
                tblList.Rows(intRow)("ut2896995430") = dsExtra4.Tables(0).Rows(i)("uq2991726073")
                tblList.Rows(intRow)("ut1217969357") = dsExtra4.Tables(0).Rows(i)("uq3716977934")
                tblList.Rows(intRow)("ur3094843175") = dsExtra4.Tables(0).Rows(i)("uq3835847290")
                tblList.Rows(intRow)("up2068590304") = dsExtra4.Tables(0).Rows(i)("us1681231938")
                intRow = intRow + 1
            Next

            ' The cursor goes back to the top of the block. dsExtra1 values sit in the same rows
            ' as the dsExtra2 and dsExtra4 values, but in different columns.
            intRow = tblList.Rows.Count - intMax
            For i As Integer = 0 To dsExtra1.Tables(0).Rows.Count - 1
                tblList.Rows(intRow)("up427309011") = dsExtra1.Tables(0).Rows(i)("up4145297950")
                tblList.Rows(intRow)("ut3451723323") = dsExtra1.Tables(0).Rows(i)("us666083373")
                tblList.Rows(intRow)("up2707803849") = dsExtra1.Tables(0).Rows(i)("up1392041492")
                tblList.Rows(intRow)("uq3618561787") = dsExtra1.Tables(0).Rows(i)("ut377064587")
                tblList.Rows(intRow)("ut468437237") = dsExtra1.Tables(0).Rows(i)("us4033561981")
                tblList.Rows(intRow)("ut1600156614") = dsExtra1.Tables(0).Rows(i)("uq2991726073")
                tblList.Rows(intRow)("up2313938760") = dsExtra1.Tables(0).Rows(i)("uq3716977934")
                tblList.Rows(intRow)("ut295896601") = dsExtra1.Tables(0).Rows(i)("up3250398987")
                tblList.Rows(intRow)("us3640948567") = dsExtra1.Tables(0).Rows(i)("us1681231938")
                intRow = intRow + 1
            Next

            ' The cursor is reset again so dsExtra3 fills its own columns from the block's first
            ' row, side by side with the other runs.
            intRow = tblList.Rows.Count - intMax
            For i As Integer = 0 To dsExtra3.Tables(0).Rows.Count - 1
                tblList.Rows(intRow)("ur1521419930") = dsExtra3.Tables(0).Rows(i)("ur3046750365")
                tblList.Rows(intRow)("ur2453515197") = dsExtra3.Tables(0).Rows(i)("uq4077220757")
                tblList.Rows(intRow)("ut475858434") = dsExtra3.Tables(0).Rows(i)("ur3565589399")
                tblList.Rows(intRow)("ur3691326103") = dsExtra3.Tables(0).Rows(i)("ur541231853")
                tblList.Rows(intRow)("us4043445447") = dsExtra3.Tables(0).Rows(i)("up1097746858")
                tblList.Rows(intRow)("ut1195705766") = dsExtra3.Tables(0).Rows(i)("ur3963897282")
                tblList.Rows(intRow)("up662320505") = dsExtra3.Tables(0).Rows(i)("uq135226774")
                tblList.Rows(intRow)("ur1797238869") = dsExtra3.Tables(0).Rows(i)("uq1866667676")
                tblList.Rows(intRow)("us3665166798") = dsExtra3.Tables(0).Rows(i)("uq3716977934")
                tblList.Rows(intRow)("us1148310866") = dsExtra3.Tables(0).Rows(i)("uq3835847290")
                tblList.Rows(intRow)("uq3117284644") = dsExtra3.Tables(0).Rows(i)("up3790042077")
                tblList.Rows(intRow)("us1190341827") = dsExtra3.Tables(0).Rows(i)("ur3841408338")
                intRow = intRow + 1
            Next
        Next

        ' Binding happens only after every row is written. The column settings below rely on the
        ' columns the grid creates from tblList.
        ResultGrid.DataSource = tblList

        ' The green, yellow and pink colours apply to whole columns, so summary and detail rows in
        ' those columns share the same background.
        ResultView.Columns("ur1021375741").AppearanceCell.BackColor = Color.LightGreen
        ResultView.Columns("uq1375714503").AppearanceCell.BackColor = Color.LightGreen
        ResultView.Columns("uq1080835112").AppearanceCell.BackColor = Color.LightGreen
        ResultView.Columns("uq4094039211").AppearanceCell.BackColor = Color.LightGreen

        ResultView.Columns("ur1260549341").AppearanceCell.BackColor = Color.LightYellow
        ResultView.Columns("uq3737431143").AppearanceCell.BackColor = Color.LightYellow
        ResultView.Columns("ur2132851208").AppearanceCell.BackColor = Color.LightYellow
        ResultView.Columns("uq3143084363").AppearanceCell.BackColor = Color.LightYellow

        ResultView.Columns("ur2453515197").AppearanceCell.BackColor = Color.LightPink
        ResultView.Columns("us1718931590").AppearanceCell.BackColor = Color.LightPink
        ResultView.Columns("uq2786476295").AppearanceCell.BackColor = Color.LightPink
        ResultView.Columns("us301286145").AppearanceCell.BackColor = Color.LightPink
        ResultView.Columns("ut3991608822").AppearanceCell.BackColor = Color.LightPink

        ' These columns are hidden in every mode. The Select Case below may show some of them
        ' again or move them for specific type and status pairs.
        ResultView.Columns("ur2178294993").Visible = False
        ResultView.Columns("up494403897").Visible = False
        ResultView.Columns("ur462136887").Visible = False
        ResultView.Columns("uq3405474820").Visible = False
        ResultView.Columns("uq1569881799").Visible = False
        ResultView.Columns("ur664665148").Visible = False
        ResultView.Columns("ut2378917118").Visible = False
        ResultView.Columns("up2432718456").Visible = False
        ResultView.Columns("us504365030").Visible = False
        ResultView.Columns("ut2095049750").Visible = False
        ResultView.Columns("ur224414359").Visible = False
        ResultView.Columns("up2104674304").Visible = False
        ResultView.Columns("us4078400488").Visible = False
        ResultView.Columns("ut783368540").Visible = False
        ResultView.Columns("ut3774075823").Visible = False
        ResultView.Columns("us3448606492").Visible = False
        ResultView.Columns("uq3168884082").Visible = False
        ResultView.Columns("us763626716").Visible = False
        ResultView.Columns("up2006568532").Visible = False
        ResultView.Columns("up2068590304").Visible = False
        ResultView.Columns("ur1215704291").Visible = False
        ResultView.Columns("us2121428470").Visible = False
        ResultView.Columns("up2579961140").Visible = False
        ResultView.Columns("ut3091799657").Visible = False
        ResultView.Columns("up4200568509").Visible = False
        ResultView.Columns("ut71407586").Visible = False
        ResultView.Columns("up1802567924").Visible = False
        ResultView.Columns("up1495197696").Visible = False
        ResultView.Columns("ur2744881221").Visible = False
        ResultView.Columns("ut699891045").Visible = False
        ResultView.Columns("ur1134812637").Visible = False
        ResultView.Columns("ut2371495921").Visible = False
        ResultView.Columns("uq2428720253").Visible = False
        ResultView.Columns("uq1089816377").Visible = False
        ResultView.Columns("ut4083904215").Visible = False
        ResultView.Columns("ur3580537749").Visible = False
        ResultView.Columns("ur2035560132").Visible = False
        ResultView.Columns("ur2661939760").Visible = False
        ' Captions set here hold for every mode unless a case below overrides them.
        ResultView.Columns("up3179100786").Caption = "ut837222686"
        ResultView.Columns("ur4153872616").Caption = "uq2932028198"
        ResultView.Columns("up662320505").Visible = False
        ResultView.Columns("ur2102954508").Visible = False
        ResultView.Columns("ut475858434").Visible = False
        ResultView.Columns("us2499707119").Visible = False
        ResultView.Columns("ur1327091380").Visible = False
        ResultView.Columns("uq3499692431").Visible = False
        ResultView.Columns("ur2759230836").Visible = False
        ResultView.Columns("up1376227266").Visible = False
        ResultView.Columns("up3805238737").Visible = False
        ResultView.Columns("ur1566264980").Visible = False
        ResultView.Columns("uq3499692431").Visible = False

        ' Centres the text of three columns for all modes.
        ResultView.Columns("uq3325642783").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ResultView.Columns("us1254516827").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ResultView.Columns("ut453129662").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ResultView.Columns("uq2242580979").Caption = "ur2468532477"
        ResultView.Columns("us3357468650").Caption = "up1361541464"
        ResultView.Columns("ut4013416009").Caption = "uq1264524992"

        ' The layout depends on the pair of TypeComboBox and StatusComboBox values. A pair that
        ' matches no case keeps only the common settings above.
        Select Case TypeComboBox.Text
            ' The first group covers "Cty" and one other fixed type value. Each inner case shows
            ' or hides columns, renames some and fixes an order.
            Case "Cty", "ur3044769488"
                Select Case StatusComboBox.Text
                    Case "ur1126014191"
                        ResultView.Columns("up3928221748").Visible = True
                        ResultView.Columns("ur1812785954").Visible = True
                        ResultView.Columns("ut3100678994").Visible = True
                        ResultView.Columns("ut2814897082").Visible = True
                        ResultView.Columns("ut2814897082").Caption = "us1364871172"
                        ResultView.Columns("us2930753539").Caption = "ut323500082"
                        ResultView.Columns("ut748115660").Caption = "us960407503"
                        ResultView.Columns("uq2879545932").Visible = False
                        ResultView.Columns("us967496010").Visible = False
                        ResultView.Columns("ut4109891570").Visible = False
                        ResultView.Columns("up1389302860").Visible = False
                        ResultView.Columns("up2040773956").Visible = False
                        ResultView.Columns("uq3701502185").Visible = True
                        ResultView.Columns("uq1375714503").Visible = True
                        ResultView.Columns("us3430793762").Visible = True
                        ResultView.Columns("ur3094843175").Visible = True
                        ResultView.Columns("ut3856174171").Caption = "uq1447572419"
                        ResultView.Columns("up2763287824").Caption = "ut2844652086"
                        ResultView.Columns("ur939885352").Caption = "uq2991726073"
                        ResultView.Columns("us3472824723").Caption = "ur2979701605"
                        ResultView.Columns("uq1768251529").Visible = False
                        ResultView.Columns("uq3737431143").Visible = False
                        ResultView.Columns("ur2132851208").Visible = False
                        ResultView.Columns("ut295896601").Visible = False
                        ResultView.Columns("ut2154884507").Visible = False
                        ResultView.Columns("up800500176").Visible = False
                        ResultView.Columns("ut3999030019").Visible = False
                        ResultView.Columns("ut3991608822").Visible = False
                        ' Places the listed columns at display positions 12 to 19 in this order.
                        ' Assigning a non-negative VisibleIndex also shows a column.
                        ResultView.Columns("uq377553484").VisibleIndex = 12
                        ResultView.Columns("uq3710483450").VisibleIndex = 13
                        ResultView.Columns("ur2372623543").VisibleIndex = 14
                        ResultView.Columns("ut3856174171").VisibleIndex = 15
                        ResultView.Columns("ut872888085").VisibleIndex = 16
                        ResultView.Columns("us3430793762").VisibleIndex = 17
                        ResultView.Columns("ut1592735417").VisibleIndex = 18
                        ResultView.Columns("us3634403782").VisibleIndex = 19
                    ' The "All" status in this group shows the wider set of columns and places
                    ' them at positions 12 to 25.
                    Case "All"
                        ResultView.Columns("up3928221748").Visible = True
                        ResultView.Columns("uq3710483450").Visible = True
                        ResultView.Columns("ur2071836932").Visible = True
                        ResultView.Columns("us973111102").Visible = True
                        ResultView.Columns("uq377553484").Caption = "uq997894714"
                        ResultView.Columns("up3928221748").Caption = "us129614694"
                        ResultView.Columns("uq3710483450").Caption = "up501452552"
                        ResultView.Columns("ut4035969241").Caption = "us2337988776"
                        ResultView.Columns("us4067663678").Visible = False
                        ResultView.Columns("up3048519445").Visible = False
                        ResultView.Columns("ur2748727716").Visible = False
                        ResultView.Columns("uq3271888227").Visible = False
                        ResultView.Columns("uq3701502185").Visible = True
                        ResultView.Columns("up2763287824").Visible = True
                        ResultView.Columns("uq1080835112").Visible = True
                        ResultView.Columns("ut1592735417").Visible = True
                        ResultView.Columns("uq3701502185").Caption = "uq1447572419"
                        ResultView.Columns("uq1375714503").Caption = "ur4070562616"
                        ResultView.Columns("ur939885352").Caption = "ur773150093"
                        ResultView.Columns("ur3094843175").Caption = "uq1296214129"
                        ResultView.Columns("up2835646558").Visible = False
                        ResultView.Columns("uq3737431143").Visible = False
                        ResultView.Columns("ur2132851208").Visible = False
                        ResultView.Columns("ut295896601").Visible = False
                        ResultView.Columns("uq817296681").Visible = True
                        ResultView.Columns("ur619221363").Visible = True
                        ResultView.Columns("ur1797238869").Visible = True
                        ResultView.Columns("us1148310866").Visible = True
                        ResultView.Columns("ut2154884507").Caption = "us1959710127"
                        ResultView.Columns("ur619221363").Caption = "uq1972734538"
                        ResultView.Columns("ur1797238869").Caption = "up291463822"
                        ResultView.Columns("us1148310866").Caption = "uq1296214129"
                        ResultView.Columns("us1718931590").Visible = True
                        ResultView.Columns("uq3592762068").Caption = "ut3562777968"
                        ResultView.Columns("up4053325825").VisibleIndex = 12
                        ResultView.Columns("up956828555").VisibleIndex = 13
                        ResultView.Columns("ut3146989065").VisibleIndex = 14
                        ResultView.Columns("up2262253950").VisibleIndex = 15
                        ResultView.Columns("ut872888085").VisibleIndex = 16
                        ResultView.Columns("ur939885352").VisibleIndex = 17
                        ResultView.Columns("uq4094039211").VisibleIndex = 18
                        ResultView.Columns("up299466302").VisibleIndex = 19
                        ResultView.Columns("ut1570471826").VisibleIndex = 20
                        ResultView.Columns("uq2786476295").VisibleIndex = 21
                        ResultView.Columns("us301286145").VisibleIndex = 22
                        ResultView.Columns("ut3991608822").VisibleIndex = 23
                        ResultView.Columns("ut4035969241").VisibleIndex = 24
                        ResultView.Columns("uq3119717524").VisibleIndex = 25
                End Select
            ' For "Hanoi", the inner cases choose between a sales-team layout, a second
            ' fixed-status layout and the "All" layout.
            Case "Hanoi"
                Select Case StatusComboBox.Text
                    Case "Sales team"
                        ResultView.Columns("us2930753539").Visible = True
                        ResultView.Columns("us960300100").Visible = True
                        ResultView.Columns("ur2071836932").Visible = True
                        ResultView.Columns("us973111102").Visible = True
                        ResultView.Columns("us973111102").Caption = "up755353163"
                        ResultView.Columns("uq2464649211").Caption = "ut323500082"
                        ResultView.Columns("us960300100").Caption = "uq28223183"
                        ResultView.Columns("up2040773956").Caption = "ut2448017400"
                        ResultView.Columns("ur1506471580").Visible = False
                        ResultView.Columns("ur3375107344").Visible = False
                        ResultView.Columns("uq3818270324").Visible = False
                        ResultView.Columns("uq3271888227").Visible = False
                        ResultView.Columns("ut3856174171").Visible = True
                        ResultView.Columns("uq1375714503").Visible = True
                        ResultView.Columns("ut2896995430").Visible = True
                        ResultView.Columns("ut1592735417").Visible = True
                        ResultView.Columns("ut3856174171").Caption = "ut926689569"
                        ResultView.Columns("us2433457927").Caption = "uq3998814456"
                        ResultView.Columns("uq1080835112").Caption = "uq2991726073"
                        ResultView.Columns("ut1592735417").Caption = "us859215857"
                        ResultView.Columns("us1442527593").Visible = False
                        ResultView.Columns("ur3721222803").Visible = False
                        ResultView.Columns("us2625800002").Visible = False
                        ResultView.Columns("uq3143084363").Visible = False
                        ResultView.Columns("uq817296681").Visible = False
                        ResultView.Columns("ur619221363").Visible = False
                        ResultView.Columns("ur1797238869").Visible = False
                        ResultView.Columns("ur2729334136").Visible = False
                        ResultView.Columns("up4053325825").VisibleIndex = 12
                        ResultView.Columns("uq3710483450").VisibleIndex = 13
                        ResultView.Columns("up3928221748").VisibleIndex = 14
                        ResultView.Columns("us3322513609").VisibleIndex = 15
                        ResultView.Columns("us2433457927").VisibleIndex = 16
                        ResultView.Columns("uq1080835112").VisibleIndex = 17
                        ResultView.Columns("ut1592735417").VisibleIndex = 18
                        ResultView.Columns("ut3100678994").VisibleIndex = 19
                    ' This layout hides several columns that the sales-team layout shows, and
                    ' positions columns at gaps (11, 13, 15, 22–26) rather than in a continuous
                    ' run.
                    Case "up268455416"
                        ResultView.Columns("uq377553484").Visible = False
                        ResultView.Columns("ut3146989065").Visible = False
                        ResultView.Columns("uq3710483450").Visible = False
                        ResultView.Columns("ut3100678994").Visible = False
                        ResultView.Columns("up3048519445").Visible = True
                        ResultView.Columns("ur2748727716").Visible = True
                        ResultView.Columns("up3443849217").Visible = True
                        ResultView.Columns("us3531997995").Visible = True
                        ResultView.Columns("uq3461662256").Caption = "ut1676221689"
                        ResultView.Columns("uq3271888227").Caption = "ur2445315486"
                        ResultView.Columns("ut4109891570").Caption = "uq284678578"
                        ResultView.Columns("us3108551923").Caption = "ut4035969241"
                        ResultView.Columns("ur1260549341").Visible = True
                        ResultView.Columns("up3336680432").Visible = True
                        ResultView.Columns("us2625800002").Visible = True
                        ResultView.Columns("ur4287809031").Visible = True
                        ResultView.Columns("uq1768251529").Caption = "ut1294034432"
                        ResultView.Columns("us553471911").Caption = "us1993792530"
                        ResultView.Columns("ur2132851208").Caption = "up291463822"
                        ResultView.Columns("ut295896601").Caption = "us859215857"
                        ResultView.Columns("ur1021375741").Visible = False
                        ResultView.Columns("us2433457927").Visible = False
                        ResultView.Columns("us3430793762").Visible = False
                        ResultView.Columns("ut1592735417").Visible = False
                        ResultView.Columns("ur2453515197").Visible = False
                        ResultView.Columns("uq2786476295").Visible = False
                        ResultView.Columns("uq104080545").Visible = False
                        ResultView.Columns("up1173691341").Visible = False
                        ResultView.Columns("ut4133999489").VisibleIndex = 11
                        ResultView.Columns("ut189690334").VisibleIndex = 13
                        ResultView.Columns("up2291800153").VisibleIndex = 15
                        ResultView.Columns("ur1260549341").VisibleIndex = 22
                        ResultView.Columns("ut468437237").VisibleIndex = 23
                        ResultView.Columns("us2625800002").VisibleIndex = 24
                        ResultView.Columns("ut295896601").VisibleIndex = 25
                        ResultView.Columns("ut820939706").VisibleIndex = 26
                    ' Shows the widest Hanoi set and orders the columns at positions 11 to 26.
                    Case "All"
                        ResultView.Columns("ur2334527132").Visible = True
                        ResultView.Columns("ur2372623543").Visible = True
                        ResultView.Columns("us960300100").Visible = True
                        ResultView.Columns("uq3119717524").Visible = True
                        ResultView.Columns("up3048519445").Visible = True
                        ResultView.Columns("us4289345702").Visible = True
                        ResultView.Columns("uq2879545932").Visible = True
                        ResultView.Columns("uq3271888227").Visible = True
                        ResultView.Columns("us973111102").Caption = "us1364871172"
                        ResultView.Columns("uq2464649211").Caption = "uq2754352052"
                        ResultView.Columns("up956828555").Caption = "ur3199550555"
                        ResultView.Columns("ur3375107344").Caption = "uq1209833707"
                        ResultView.Columns("ut4133999489").Caption = "uq165809222"
                        ResultView.Columns("uq3818270324").Caption = "ut3917396852"
                        ResultView.Columns("ur1516905287").Caption = "up2040773956"
                        ResultView.Columns("ut3451723323").Visible = True
                        ResultView.Columns("us553471911").Visible = True
                        ResultView.Columns("up2441781469").Visible = True
                        ResultView.Columns("uq3143084363").Visible = True
                        ResultView.Columns("us3322513609").Caption = "ur290357663"
                        ResultView.Columns("ut872888085").Caption = "uq3998814456"
                        ResultView.Columns("up682994429").Caption = "uq2991726073"
                        ResultView.Columns("ut1592735417").Caption = "ut1148869075"
                        ResultView.Columns("ur1260549341").Caption = "ut1294034432"
                        ResultView.Columns("us553471911").Caption = "ur4070562616"
                        ResultView.Columns("uq129880264").Caption = "up291463822"
                        ResultView.Columns("us2667830963").Caption = "uq1296214129"
                        ResultView.Columns("up2262253950").Visible = True
                        ResultView.Columns("ut872888085").Visible = True
                        ResultView.Columns("uq1080835112").Visible = True
                        ResultView.Columns("uq4094039211").Visible = True
                        ResultView.Columns("uq817296681").Visible = False
                        ResultView.Columns("ut3466565717").Visible = False
                        ResultView.Columns("uq104080545").Visible = False
                        ResultView.Columns("us1148310866").Visible = False
                        ResultView.Columns("up4053325825").VisibleIndex = 11
                        ResultView.Columns("uq3271888227").VisibleIndex = 12
                        ResultView.Columns("ut748115660").VisibleIndex = 13
                        ResultView.Columns("ut189690334").VisibleIndex = 14
                        ResultView.Columns("us2930753539").VisibleIndex = 15
                        ResultView.Columns("uq3818270324").VisibleIndex = 16
                        ResultView.Columns("us3322513609").VisibleIndex = 17
                        ResultView.Columns("ur3482049203").VisibleIndex = 18
                        ResultView.Columns("ur939885352").VisibleIndex = 19
                        ResultView.Columns("uq4094039211").VisibleIndex = 20
                        ResultView.Columns("ur1260549341").VisibleIndex = 21
                        ResultView.Columns("uq3737431143").VisibleIndex = 22
                        ResultView.Columns("ut1600156614").VisibleIndex = 23
                        ResultView.Columns("ut295896601").VisibleIndex = 24
                        ResultView.Columns("up3201184441").VisibleIndex = 25
                        ResultView.Columns("up3443849217").VisibleIndex = 26
                End Select
        End Select

        ' Footer sums are added after the mode settings. Each call shows the sum of one field
        ' under a given column, with a fixed display format. For example, here the field
        ' uq2879545932 is summed but shown under up3443849217.
        ResultView.Columns("up3443849217").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "uq2879545932", "uq46939866")
        ResultView.Columns("uq3119717524").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ut3100678994", "ur1222452930")
        ResultView.Columns("ut1600156614").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "up2441781469", "us3779852452")
        ResultView.Columns("ut2896995430").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ut2896995430", "uq46939866")
        ResultView.Columns("ur2748727716").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ut4109891570", "ut1668800492")
        ResultView.Columns("us2930753539").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ut3146989065", "ur1222452930")
        ResultView.Columns("ur3375107344").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "up3048519445", "up2514140203")
        ResultView.Columns("ut748115660").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "up956828555", "up2514140203")
        ResultView.Columns("uq3271888227").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ur1357586815", "ur1222452930")
        ResultView.Columns("ut2814897082").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ut2814897082", "uq46939866")
        ResultView.Columns("up2040773956").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ur1516905287", "ur1222452930")
        ' This column shows a row count instead of a sum. Detail rows count too, since every table
        ' row is a grid row.
        ResultView.Columns("ur2193243343").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        ResultView.Columns("uq2242580979").SummaryItem.DisplayFormat = "up95759940"

        ' Auto width is turned off so BestFitColumns can size each column to its content. With
        ' auto width on, all columns would be squeezed into the view's width.
        ResultView.OptionsView.ColumnAutoWidth = False
        ' One date editor is shared by two columns. Its mask is the current culture's short date
        ' pattern followed by a fixed suffix, and it also serves as the display format.
        dateEdit = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        dateEdit.Mask.EditMask = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & "ut2158292299"
        dateEdit.Mask.UseMaskAsDisplayFormat = True
        ResultView.Columns("ur2059491278").ColumnEdit = dateEdit
        ResultView.Columns("us4021731020").ColumnEdit = dateEdit
        ' Sorting is turned off because each record's detail rows are linked to it only by
        ' position. Sorting would move them away from their summary row.
        ResultView.OptionsCustomization.AllowSort = False
        ResultView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Sends a component to a print preview with a page header. The link is landscape on Tabloid
    ''' paper, with zero side and bottom margins and a 60 top margin. Margins are in hundredths of
    ''' an inch, so 60 is 0.6 inch, which leaves room for the header.
    ''' </summary>
    Private Sub Print(ByVal link As IPrintable, ByVal lookAndFeel As UserLookAndFeel, ByVal title As String)

        Dim head As PageHeaderArea = New PageHeaderArea
        ' The company name, fixed text and title are joined with no separators, so any spacing
        ' must come from the parts themselves.
        head.Content.AddRange(New String() {AppSettings.vgCompanyName & "Performance of Sales Team" & title})

        ' A new PrintingSystem is created for each call, so one preview does not share pages with
        ' another.
        Dim composite As PrintableComponentLink = New PrintableComponentLink With {.PrintingSystemBase = New PrintingSystem(), .Component = link, .Landscape = True, .PaperKind = Drawing.Printing.PaperKind.Tabloid, .Margins = New Drawing.Printing.Margins(0, 0, 60, 0), .PageHeaderFooter = New PageHeaderFooter(head, Nothing)}
        composite.ShowRibbonPreview(lookAndFeel)
    End Sub

    ''' <summary>
    ''' Sets the form's starting state. Moving TypeComboBox to index 0 raises SelectedIndexChanged
    ''' when the index actually changes, which runs LoadProducts. ProductComboBox therefore gets a
    ''' data source and an empty EditValue before the first report.
    ''' </summary>
    Private Sub FORM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TypeComboBox.SelectedIndex = 0
        StatusComboBox.SelectedIndex = 0
        StartDatePicker.Value = AppSettings.vgFromDate
        EndDatePicker.Value = AppSettings.vgToDate
    End Sub

    ''' <summary>
    ''' The wait form stays up while the report loads, and Finally closes it even when loading
    ''' fails. The exception then skips the PrintGrid call, so PrintGrid only runs after a
    ''' successful load.
    ''' </summary>
    Private Sub ReportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportButton.Click
        SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
        Try
            ' Refreshes the current binding before LoadReportData clears and rebuilds it.
            ResultGrid.RefreshDataSource()
            ResultGrid.Refresh()
            LoadReportData()
        Finally
            SplashScreenManager.CloseForm()
        End Try
        ' The title passed to PrintGrid names the chosen branch and activity, for example
        ' Branch=Hanoi & Activity=All.
        AppSettings.PrintGrid(ResultView, "RTA Invoice History" & "Branch=" & TypeComboBox.Text & " & " & "Activity=" & StatusComboBox.Text)
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the grid to one .xlsx file chosen by the user. The grid is wrapped in a component
    ''' link inside a composite link on its own printing system. Cancelling the dialog writes
    ''' nothing. The dialog is disposed in Finally whatever happens.
    ''' </summary>
    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        Dim dlg = New SaveFileDialog
        Try
            dlg.Filter = "Excel Files|*.xlsx"
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The Using blocks dispose the printing system and both links once the export
                ' returns, including when the export throws.
                Using ps As PrintingSystemBase = New PrintingSystemBase
                    Using link As CompositeLinkBase = New CompositeLinkBase
                        link.PrintingSystemBase = ps
                        Using link1 As PrintableComponentLinkBase = New PrintableComponentLinkBase
                            link1.Component = ResultGrid
                            link.Links.Add(link1)
                            ' SingleFilePageByPage writes the pages built from the composite link
                            ' into one file.
                            Dim Options = New XlsxExportOptions With {.ExportMode = XlsxExportMode.SingleFilePageByPage}
                            ' Pages must be created from the links before the export, since the
                            ' export writes those pages.
                            link.CreatePageForEachLink()
                            link.ExportToXlsx(dlg.FileName, Options)
                        End Using
                    End Using
                End Using
            End If
        Finally
            If dlg IsNot Nothing Then dlg.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each type change reloads products for that type and clears the chosen product, so a product
    ''' from another type is not kept as a filter.
    ''' </summary>
    Private Sub TypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeComboBox.SelectedIndexChanged
        LoadProducts()
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Prints the grid with its own look and feel and a fixed title through Print.
        Print(ResultGrid, ResultGrid.LookAndFeel, "up4027578787")
    End Sub

    Private Sub DetailMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailMenuItem.Click
        ' The detail title joins fixed text with the current type and status selections.
        AppSettings.ShowDetail(ResultView, "us2848765809" & TypeComboBox.Text & "up2620005965" & StatusComboBox.Text, Me)
    End Sub

    Private Sub ProductComboBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductComboBox.Enter
        ' Opening the popup on entry lets the user pick a product without clicking the drop-down
        ' button.
        ProductComboBox.ShowPopup()
    End Sub

    ''' <summary>
    ''' Normalises the document text when the box loses focus. Quotes are stripped, "[" is replaced
    ''' with a fixed literal, and non-empty text is wrapped in single quotes. For example, O'Brien
    ''' becomes 'OBrien'. LoadReportData strips those quotes again before building its LIKE clause.
    ''' </summary>
    Private Sub DescriptionTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DescriptionTextBox.Validating
        DescriptionTextBox.Text = Replace(DescriptionTextBox.Text, "'", "")
        DescriptionTextBox.Text = Replace(DescriptionTextBox.Text, "[", "up3215669766")
        ' Empty text stays empty, so an unused box adds no document filter in LoadReportData.
        If DescriptionTextBox.Text <> "" Then
            DescriptionTextBox.Text = "'" & DescriptionTextBox.Text & "'"
        End If
    End Sub

    ''' <summary>
    ''' F2 renames the caption of the focused column. The prompt starts with the field name, not the
    ''' current caption.
    ''' </summary>
    Private Sub ResultView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ResultView.KeyDown
        If (e.KeyCode = Keys.F2) Then
            Dim newCaption As String = InputBox("Change field name:", "Rename field", ResultView.FocusedColumn.FieldName)
            ' InputBox returns an empty string on Cancel, so cancelling or clearing the text
            ' leaves the caption as it was. The new caption lasts until the next report run clears
            ' the columns.
            If newCaption <> "" Then ResultView.FocusedColumn.Caption = newCaption
        End If
    End Sub
End Class
