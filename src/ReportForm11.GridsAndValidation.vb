' Builds, fills and relabels the form's two grids, and checks permissions and input before records
' are written. BuildPrimaryGrid and BuildSecondaryGrid each replace a DataTable (_gridTable or
' _gridTable2), bind it, and then hide, caption and lock view columns by name. LoadEntries chooses
' a query from ModeCombo and FilterBox, rebuilds the primary grid, copies the result rows into
' _gridTable by position, and only then calls ApplyTypeRules, so the rules always act on a fresh
' layout. ValidateAndSave checks the fields and compares the entered amount with a total taken
' from both grids. It then calls SaveRecord or SaveEditedRows, chosen by _currentState. The add,
' edit and delete handlers first pass role and permission checks.
Partial Public Class ReportForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new 21-column table, binds it to PrimaryGrid, then configures ItemsGridView
    ''' columns by name. Columns added with only a name hold String values. Any change to the order
    ''' of the Add calls moves positions that LoadEntries writes by index (0 to 13 and 19).
    ''' </summary>
    Public Sub BuildPrimaryGrid()
        ' A new table on each call drops every earlier row and column. LoadEntries relies on this,
        ' calling this method before each load so rows from an earlier query do not remain.
        _gridTable = New DataTable
        _gridTable.Columns.Add([Module].us(Of String)(1057716746UI))
        _gridTable.Columns.Add([Module].uq(Of String)(3812140531UI))
        _gridTable.Columns.Add([Module].ut(Of String)(772486889UI))
        _gridTable.Columns.Add([Module].ur(Of String)(504125800UI))
        _gridTable.Columns.Add([Module].us(Of String)(3761299661UI))
        _gridTable.Columns.Add([Module].uq(Of String)(3546873831UI))
        _gridTable.Columns.Add([Module].uq(Of String)(3190265763UI))
        _gridTable.Columns.Add([Module].uq(Of String)(1367483493UI))
        _gridTable.Columns.Add([Module].ut(Of String)(2241866341UI))
        _gridTable.Columns.Add([Module].up(Of String)(3771382511UI))
        _gridTable.Columns.Add([Module].us(Of String)(1970990659UI))
        _gridTable.Columns.Add([Module].ur(Of String)(126132925UI))
        _gridTable.Columns.Add([Module].uq(Of String)(3548602100UI))
        _gridTable.Columns.Add([Module].us(Of String)(1444146172UI))
        _gridTable.Columns.Add([Module].uq(Of String)(3241865201UI))
        _gridTable.Columns.Add([Module].us(Of String)(3316771820UI))
        _gridTable.Columns.Add([Module].uq(Of String)(3121677911UI))
        _gridTable.Columns.Add([Module].up(Of String)(2707910557UI))
        _gridTable.Columns.Add([Module].us(Of String)(3040367823UI))
        _gridTable.Columns.Add([Module].up(Of String)(1663434428UI))
        _gridTable.Columns.Add([Module].ur(Of String)(198916882UI))

        ' Binding comes before the column settings below because those settings look up view
        ' columns by name after the data source is set.
        PrimaryGrid.DataSource = _gridTable

        ' Hidden columns stay in _gridTable, and code can still read their values through
        ' GetRowCellValue.
        ItemsGridView.Columns([Module].ur(Of String)(1160402128UI)).Visible = False
        ItemsGridView.Columns([Module].ur(Of String)(3010151033UI)).Visible = False
        ItemsGridView.Columns([Module].uq(Of String)(1367483493UI)).Visible = False
        ItemsGridView.Columns([Module].us(Of String)(1694586662UI)).Visible = False
        ItemsGridView.Columns([Module].us(Of String)(1444146172UI)).Visible = False
        ItemsGridView.Columns([Module].ur(Of String)(3636530661UI)).Visible = False
        ItemsGridView.Columns([Module].ut(Of String)(542412228UI)).Visible = False
        ItemsGridView.Columns([Module].us(Of String)(811392759UI)).Visible = False
        ItemsGridView.Columns([Module].ut(Of String)(4102689798UI)).Visible = False
        ItemsGridView.Columns([Module].us(Of String)(3040367823UI)).Visible = False
        ' Captions change only the header text. Code elsewhere still addresses these columns by
        ' their field names.
        ItemsGridView.Columns([Module].up(Of String)(3371503422UI)).Caption = [Module].us(Of String)(1541385773UI)
        ItemsGridView.Columns([Module].ut(Of String)(22954769UI)).Caption = [Module].up(Of String)(810943846UI)
        ItemsGridView.Columns([Module].up(Of String)(872348052UI)).Caption = [Module].uq(Of String)(3931009887UI)
        ItemsGridView.Columns([Module].ur(Of String)(504125800UI)).Caption = [Module].ut(Of String)(959869919UI)
        ItemsGridView.Columns([Module].ur(Of String)(2338926355UI)).Caption = [Module].ur(Of String)(1436727788UI)
        ItemsGridView.Columns([Module].uq(Of String)(3190265763UI)).Caption = [Module].up(Of String)(3976000685UI)
        ItemsGridView.Columns([Module].ur(Of String)(3881946179UI)).Caption = [Module].ut(Of String)(3920892414UI)
        ItemsGridView.Columns([Module].ut(Of String)(368036041UI)).Visible = False
        ItemsGridView.Columns([Module].up(Of String)(1663434428UI)).Caption = [Module].ut(Of String)(113625259UI)
        ItemsGridView.Columns([Module].ur(Of String)(198916882UI)).Caption = [Module].up(Of String)(3201184441UI)
        ' One column is made editable and the listed ones are locked. Columns not named here keep
        ' the view's default edit setting.
        ItemsGridView.Columns([Module].us(Of String)(1674756795UI)).OptionsColumn.AllowEdit = True
        ItemsGridView.Columns([Module].us(Of String)(1904741467UI)).OptionsColumn.AllowEdit = False
        ItemsGridView.Columns([Module].ur(Of String)(869634839UI)).OptionsColumn.AllowEdit = False
        ItemsGridView.Columns([Module].uq(Of String)(85720296UI)).OptionsColumn.AllowEdit = False
        ItemsGridView.Columns([Module].up(Of String)(2825416304UI)).OptionsColumn.AllowEdit = False
        ItemsGridView.Columns([Module].us(Of String)(1532254955UI)).OptionsColumn.AllowEdit = False
        ItemsGridView.Columns([Module].ut(Of String)(2241866341UI)).OptionsColumn.AllowEdit = False
        ItemsGridView.Columns([Module].ur(Of String)(2062600695UI)).OptionsColumn.AllowEdit = False
        ItemsGridView.Columns([Module].ur(Of String)(126132925UI)).OptionsColumn.AllowEdit = False
        ItemsGridView.Columns([Module].ut(Of String)(4290072828UI)).OptionsColumn.AllowEdit = False
    End Sub

    ''' <summary>
    ''' Follows the same pattern as BuildPrimaryGrid for the detail side. It makes a fresh 21-column
    ''' _gridTable2, binds it to MainGrid and sets DetailGridView columns by name. No rows are added
    ''' to this table in this file.
    ''' </summary>
    Public Sub BuildSecondaryGrid()
        _gridTable2 = New DataTable
        _gridTable2.Columns.Add([Module].uq(Of String)(2979280013UI))
        _gridTable2.Columns.Add([Module].up(Of String)(3316113216UI))
        _gridTable2.Columns.Add([Module].ur(Of String)(765503110UI))
        _gridTable2.Columns.Add([Module].ur(Of String)(3531892211UI))
        _gridTable2.Columns.Add([Module].ur(Of String)(3285969972UI))
        _gridTable2.Columns.Add([Module].up(Of String)(1802674632UI))
        _gridTable2.Columns.Add([Module].ur(Of String)(2905512583UI))
        _gridTable2.Columns.Add([Module].ur(Of String)(616019610UI))
        _gridTable2.Columns.Add([Module].up(Of String)(1194471973UI))
        _gridTable2.Columns.Add([Module].us(Of String)(607573813UI))
        _gridTable2.Columns.Add([Module].up(Of String)(3689304381UI))
        _gridTable2.Columns.Add([Module].ut(Of String)(1714996462UI))
        _gridTable2.Columns.Add([Module].ut(Of String)(3340185943UI))
        _gridTable2.Columns.Add([Module].uq(Of String)(83395218UI))
        _gridTable2.Columns.Add([Module].uq(Of String)(4116374135UI))
        _gridTable2.Columns.Add([Module].ut(Of String)(1473776840UI))
        _gridTable2.Columns.Add([Module].ur(Of String)(201266298UI))
        _gridTable2.Columns.Add([Module].up(Of String)(2149714609UI))
        _gridTable2.Columns.Add([Module].up(Of String)(263084860UI))
        _gridTable2.Columns.Add([Module].ur(Of String)(1063019038UI))
        _gridTable2.Columns.Add([Module].ur(Of String)(46531238UI))

        ' The table is bound before the DetailGridView column lookups that follow, for the same
        ' reason as in the primary grid.
        MainGrid.DataSource = _gridTable2

        DetailGridView.Columns([Module].us(Of String)(4230045733UI)).Visible = False
        DetailGridView.Columns([Module].us(Of String)(1052101654UI)).Visible = False
        DetailGridView.Columns([Module].ur(Of String)(616019610UI)).Visible = False
        DetailGridView.Columns([Module].ur(Of String)(2171592361UI)).Visible = False
        DetailGridView.Columns([Module].us(Of String)(3324132188UI)).Visible = False
        DetailGridView.Columns([Module].us(Of String)(3911610775UI)).Visible = False
        DetailGridView.Columns([Module].uq(Of String)(1877161606UI)).Visible = False
        DetailGridView.Columns([Module].ut(Of String)(1616386932UI)).Visible = False
        DetailGridView.Columns([Module].us(Of String)(745864334UI)).Visible = False
        DetailGridView.Columns([Module].up(Of String)(263084860UI)).Visible = False
        DetailGridView.Columns([Module].uq(Of String)(1128016512UI)).Visible = False
        DetailGridView.Columns([Module].ur(Of String)(1943520616UI)).Visible = False
        ' These captions use the same keys as columns added above. Changing a key in the Add calls
        ' also requires changing it in these lookups.
        DetailGridView.Columns([Module].up(Of String)(3316113216UI)).Caption = [Module].ut(Of String)(2611046755UI)
        DetailGridView.Columns([Module].ur(Of String)(765503110UI)).Caption = [Module].ur(Of String)(243255211UI)
        DetailGridView.Columns([Module].up(Of String)(289236048UI)).Caption = [Module].ut(Of String)(959869919UI)
        DetailGridView.Columns([Module].up(Of String)(1802674632UI)).Caption = [Module].uq(Of String)(1722363292UI)
        DetailGridView.Columns([Module].ur(Of String)(2905512583UI)).Caption = [Module].us(Of String)(78984050UI)
        DetailGridView.Columns([Module].uq(Of String)(3904435142UI)).Caption = [Module].uq(Of String)(2991726073UI)
        DetailGridView.Columns([Module].ur(Of String)(46531238UI)).Caption = [Module].ur(Of String)(2071836932UI)
        DetailGridView.Columns([Module].uq(Of String)(1171757888UI)).Caption = [Module].up(Of String)(4128222714UI)
        ' Locked columns can still be changed in code, for example by LoadEntries-style row
        ' filling. Only grid editing is blocked.
        DetailGridView.Columns([Module].up(Of String)(1938115671UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].ut(Of String)(3982097541UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].ut(Of String)(3225144224UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].up(Of String)(289236048UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].up(Of String)(1802674632UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].uq(Of String)(2952527051UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].ut(Of String)(3353157678UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].ur(Of String)(1943520616UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].ur(Of String)(1058228192UI)).OptionsColumn.AllowEdit = False
        DetailGridView.Columns([Module].uq(Of String)(1639422894UI)).OptionsColumn.AllowEdit = False
    End Sub

    ''' <summary>
    ''' Adjusts captions and visibility of both views to match FilterBox.Text, using exact text
    ''' matching. Text that matches no Case leaves the layout as the Build methods set it. Nothing
    ''' here undoes an earlier branch. LoadEntries rebuilds only the primary grid before calling
    ''' this, so DetailGridView changes from an earlier call carry over until BuildSecondaryGrid
    ''' runs again.
    ''' </summary>
    Public Sub ApplyTypeRules()
        Select Case FilterBox.Text
            Case [Module].ut(Of String)(3677881126UI)
                ItemsGridView.Columns([Module].ur(Of String)(869634839UI)).Caption = [Module].us(Of String)(767958025UI)
                ItemsGridView.Columns([Module].ut(Of String)(3171360294UI)).Caption = [Module].ur(Of String)(1939674121UI)
                ItemsGridView.Columns([Module].uq(Of String)(1817161198UI)).Caption = [Module].ur(Of String)(1575109433UI)
                DetailGridView.Columns([Module].ur(Of String)(765503110UI)).Caption = [Module].ur(Of String)(2804674621UI)
                DetailGridView.Columns([Module].us(Of String)(559137351UI)).Caption = [Module].uq(Of String)(1346449989UI)
                DetailGridView.Columns([Module].ur(Of String)(1757391777UI)).Caption = [Module].uq(Of String)(714267765UI)
                ' This branch shows columns that the other branches hide. For example, the column
                ' shown on the next line is hidden again by the second branch.
                ItemsGridView.Columns([Module].ur(Of String)(2338926355UI)).Visible = True
                ItemsGridView.Columns([Module].uq(Of String)(3190265763UI)).Visible = True
                DetailGridView.Columns([Module].ur(Of String)(2279132955UI)).Visible = True
                DetailGridView.Columns([Module].ut(Of String)(3607331481UI)).Visible = True

            ' The second filter value hides columns instead and relabels a different set of
            ' headers, including a column captioned in BuildPrimaryGrid.
            Case [Module].ur(Of String)(1520175970UI)
                ItemsGridView.Columns([Module].ut(Of String)(3779872117UI)).Visible = False
                ItemsGridView.Columns([Module].uq(Of String)(3190265763UI)).Visible = False
                ItemsGridView.Columns([Module].us(Of String)(1904741467UI)).Visible = False
                DetailGridView.Columns([Module].ur(Of String)(2279132955UI)).Visible = False
                DetailGridView.Columns([Module].up(Of String)(2559393924UI)).Visible = False
                DetailGridView.Columns([Module].ur(Of String)(4128375139UI)).Visible = False
                ItemsGridView.Columns([Module].us(Of String)(3850976675UI)).Caption = [Module].us(Of String)(751479426UI)
                ItemsGridView.Columns([Module].ur(Of String)(504125800UI)).Caption = [Module].up(Of String)(2666562709UI)
                ItemsGridView.Columns([Module].ur(Of String)(519074150UI)).Caption = [Module].ut(Of String)(1841121703UI)
                DetailGridView.Columns([Module].us(Of String)(3352397280UI)).Caption = [Module].uq(Of String)(2332380552UI)
                DetailGridView.Columns([Module].uq(Of String)(2595918983UI)).Caption = [Module].uq(Of String)(2094641840UI)
                DetailGridView.Columns([Module].uq(Of String)(2409779709UI)).Caption = [Module].up(Of String)(2788928154UI)

            ' Any of these three filter texts applies the same set of hidden columns and captions.
            Case [Module].uq(Of String)(3689226085UI), [Module].uq(Of String)(1094358731UI), [Module].ut(Of String)(2509055764UI)
                ItemsGridView.Columns([Module].us(Of String)(1364131111UI)).Visible = False
                ItemsGridView.Columns([Module].us(Of String)(1532254955UI)).Visible = False
                DetailGridView.Columns([Module].ur(Of String)(2279132955UI)).Visible = False
                DetailGridView.Columns([Module].uq(Of String)(2952527051UI)).Visible = False
                ItemsGridView.Columns([Module].uq(Of String)(3574401819UI)).Caption = [Module].up(Of String)(115628760UI)
                ItemsGridView.Columns([Module].uq(Of String)(85720296UI)).Caption = [Module].ut(Of String)(1572096729UI)
                ItemsGridView.Columns([Module].ut(Of String)(1484913024UI)).Caption = [Module].us(Of String)(1106330253UI)
                DetailGridView.Columns([Module].up(Of String)(672764175UI)).Caption = [Module].uq(Of String)(3931009887UI)
                DetailGridView.Columns([Module].ur(Of String)(3531892211UI)).Caption = [Module].ur(Of String)(522483015UI)
                DetailGridView.Columns([Module].ur(Of String)(1757391777UI)).Caption = [Module].ur(Of String)(1575109433UI)
        End Select
    End Sub

    ''' <summary>
    ''' Two-level selection: ModeCombo.Text picks one of two groups, and FilterBox.Text inside it
    ''' picks the query. Each matching branch clears the view columns, rebuilds _gridTable, runs one
    ''' query and copies each result row by position. If no branch matches, no query runs. The steps
    ''' after the Select, starting with ApplyTypeRules, still run on whatever grid is present.
    ''' </summary>
    Public Sub LoadEntries()
        Select Case ModeCombo.Text
            Case [Module].uq(Of String)(216215042UI)
                Select Case FilterBox.Text
                    Case [Module].us(Of String)(3901525090UI)
                        ' Clearing the view columns before the rebuild lets the new binding supply
                        ' a full fresh set of columns.
                        ItemsGridView.Columns.Clear()
                        BuildPrimaryGrid()   ' Load Proper Structure
                        Dim DSP As Integer = 0
                        ' DataSet.Clear removes the rows of every table in _lookupData before this
                        ' query fills it.
                        _lookupData.Clear()
                        ' Val reads only a leading number, so the query text always gets a number.
                        ' For example, "12 abc" becomes "12", and text with no leading digits
                        ' becomes "0".
                        _commandText = [Module].up(Of String)(413279592UI) & CStr(Val(CaptionLabel.Text)) & [Module].up(Of String)(3233323751UI)
                        _queryRunner.GetDataSet(_commandText, _lookupData)
                        ' The loop assumes the query produced at least one table. With zero rows
                        ' the loop body never runs and the grid stays empty but laid out.
                        For DSP = 0 To _lookupData.Tables(0).Rows.Count - 1
                            ' NewRow takes the table's schema. Positions not set below (9, 12, 14
                            ' to 18 and 20 in this branch) stay DBNull.
                            Dim newrow As DataRow = _gridTable.NewRow
                            newrow(0) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(2644209551UI))
                            newrow(1) = _lookupData.Tables(0).Rows(DSP).Item([Module].us(Of String)(1254516827UI))
                            newrow(2) = _lookupData.Tables(0).Rows(DSP).Item([Module].uq(Of String)(1910819387UI))
                            newrow(3) = _lookupData.Tables(0).Rows(DSP).Item([Module].uq(Of String)(3127219152UI))
                            newrow(4) = _lookupData.Tables(0).Rows(DSP).Item([Module].up(Of String)(4260065065UI))
                            newrow(5) = _lookupData.Tables(0).Rows(DSP).Item([Module].up(Of String)(721817061UI))
                            newrow(6) = _lookupData.Tables(0).Rows(DSP).Item([Module].uq(Of String)(1569881799UI))
                            newrow(7) = _lookupData.Tables(0).Rows(DSP).Item([Module].uq(Of String)(3627543052UI))
                            newrow(8) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(2372623543UI))
                            newrow(10) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(1054237842UI))
                            newrow(11) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(1429003902UI))
                            newrow(13) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(611620387UI))
                            ' Every branch writes 0 to position 19, so each loaded row starts with
                            ' the same value there.
                            newrow(19) = 0
                            _gridTable.Rows.Add(newrow)
                            PrimaryGrid.DataSource = _gridTable
                        Next

                    ' This filter value copies fewer source fields (positions 0 to 3, 7, 8, 10, 11
                    ' and 13), so positions 4 to 6 stay empty in this mode.
                    Case [Module].ut(Of String)(260459404UI)
                        ItemsGridView.Columns.Clear()
                        BuildPrimaryGrid()   ' Load Proper Structure
                        Dim DSP As Integer = 0
                        _lookupData.Clear()
                        Dim BrokerNameCondition As String = ""
                        _commandText = [Module].uq(Of String)(1093994040UI) & CStr(Val(CaptionLabel.Text)) & [Module].ur(Of String)(1319098781UI) & BrokerNameCondition & [Module].us(Of String)(1232423136UI)
                        _queryRunner.GetDataSet(_commandText, _lookupData)
                        For DSP = 0 To _lookupData.Tables(0).Rows.Count - 1
                            Dim newrow As DataRow = _gridTable.NewRow
                            newrow(0) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(2948860554UI))
                            newrow(1) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(3153784238UI))
                            newrow(2) = _lookupData.Tables(0).Rows(DSP).Item([Module].us(Of String)(3201542444UI))
                            newrow(3) = _lookupData.Tables(0).Rows(DSP).Item([Module].us(Of String)(1372800436UI))
                            newrow(7) = _lookupData.Tables(0).Rows(DSP).Item([Module].uq(Of String)(3627543052UI))
                            newrow(8) = _lookupData.Tables(0).Rows(DSP).Item([Module].up(Of String)(3664938000UI))
                            newrow(10) = _lookupData.Tables(0).Rows(DSP).Item([Module].up(Of String)(86402681UI))
                            newrow(11) = _lookupData.Tables(0).Rows(DSP).Item([Module].uq(Of String)(4046833040UI))
                            newrow(13) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(4247170549UI))
                            newrow(19) = 0
                            _gridTable.Rows.Add(newrow)
                            PrimaryGrid.DataSource = _gridTable
                        Next
                End Select

            ' The second mode group uses the same row-copy pattern with its own queries and source
            ' field names.
            Case [Module].us(Of String)(2553726792UI)
                Select Case FilterBox.Text
                    Case [Module].ur(Of String)(521538664UI)
                        ItemsGridView.Columns.Clear()
                        BuildPrimaryGrid()   ' Load Proper Structure
                        Dim DSP As Integer = 0
                        _lookupData.Clear()
                        _commandText = [Module].ur(Of String)(3464336730UI) & CStr(Val(CaptionLabel.Text)) & [Module].uq(Of String)(1290627244UI)
                        _queryRunner.GetDataSet(_commandText, _lookupData)
                        For DSP = 0 To _lookupData.Tables(0).Rows.Count - 1
                            Dim newrow As DataRow = _gridTable.NewRow
                            newrow(0) = _lookupData.Tables(0).Rows(DSP).Item([Module].uq(Of String)(511140077UI))
                            newrow(1) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(208230161UI))
                            newrow(2) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(3324964727UI))
                            newrow(3) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(453129662UI))
                            newrow(4) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(3110390260UI))
                            newrow(5) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(3736769888UI))
                            newrow(6) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(2198955285UI))
                            newrow(7) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(3289770460UI))
                            newrow(8) = _lookupData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(2748727716UI))
                            newrow(10) = _lookupData.Tables(0).Rows(DSP).Item([Module].us(Of String)(1429836581UI))
                            newrow(11) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(564456394UI))
                            newrow(13) = _lookupData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(1712862493UI))
                            newrow(19) = 0
                            _gridTable.Rows.Add(newrow)
                            PrimaryGrid.DataSource = _gridTable
                        Next

                    ' Three filter texts share one query. Its result goes into _exportData, not
                    ' _lookupData, and this branch is the only one that also fills positions 9 and
                    ' 12.
                    Case [Module].ut(Of String)(1811472023UI), [Module].ut(Of String)(267880601UI), [Module].up(Of String)(3703346739UI)
                        ItemsGridView.Columns.Clear()
                        BuildPrimaryGrid()   ' Load Proper Structure
                        Dim DSP As Integer = 0
                        _exportData.Clear()
                        _commandText = [Module].ur(Of String)(1587662360UI) & CStr(Val(CaptionLabel.Text)) & [Module].up(Of String)(1208514331UI)
                        _queryRunner.GetDataSet(_commandText, _exportData)
                        For DSP = 0 To _exportData.Tables(0).Rows.Count - 1
                            Dim newrow As DataRow = _gridTable.NewRow
                            newrow(0) = _exportData.Tables(0).Rows(DSP).Item([Module].up(Of String)(684268378UI))
                            newrow(1) = _exportData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(3153784238UI))
                            newrow(2) = _exportData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(54255683UI))
                            newrow(3) = _exportData.Tables(0).Rows(DSP).Item([Module].us(Of String)(2135763235UI))
                            newrow(7) = _exportData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(3289770460UI))
                            newrow(8) = _exportData.Tables(0).Rows(DSP).Item([Module].us(Of String)(1063578525UI))
                            newrow(9) = _exportData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(3333164438UI))
                            newrow(10) = _exportData.Tables(0).Rows(DSP).Item([Module].ur(Of String)(504079793UI))
                            newrow(11) = _exportData.Tables(0).Rows(DSP).Item([Module].up(Of String)(3273193977UI))
                            newrow(12) = _exportData.Tables(0).Rows(DSP).Item([Module].up(Of String)(139148024UI))
                            newrow(13) = _exportData.Tables(0).Rows(DSP).Item([Module].ut(Of String)(4247170549UI))
                            newrow(19) = 0
                            _gridTable.Rows.Add(newrow)
                            PrimaryGrid.DataSource = _gridTable
                        Next
                End Select
        End Select

        ' ApplyTypeRules must run after BuildPrimaryGrid, because the rebuild restores the default
        ' captions and visibility that these rules then adjust.
        ApplyTypeRules()

        ItemsGridView.OptionsSelection.MultiSelect = True
        DetailGridView.OptionsSelection.MultiSelect = True
        ' With auto width off, BestFitColumns sizes each column to its content instead of
        ' squeezing all columns into the grid width.
        ItemsGridView.OptionsView.ColumnAutoWidth = False
        ItemsGridView.BestFitColumns()

        ' Focus is moved only when rows exist. The focused column is the same one ValidateAndSave
        ' reads on each row to decide whether that row's amount counts.
        If ItemsGridView.RowCount > 0 Then
            PrimaryGrid.Focus()
            ItemsGridView.FocusedColumn = ItemsGridView.Columns([Module].ur(Of String)(3564691055UI))
        End If
    End Sub

    ''' <summary>
    ''' Writes one record only when _currentState is 0, the total label parses above zero, and the
    ''' caller passes the EntryDatePicker instance itself. A blank or "0" total does nothing. The
    ''' command joins the picker date in two formats, the trimmed reference, the category and the
    ''' total. Single quotes are doubled, so O'Neil becomes O''Neil inside a quoted literal.
    ''' </summary>
    Public Sub SubmitEntry(source As Object)
        If _currentState = 0 And Val(_totalLabel.Text) > 0 AndAlso source Is EntryDatePicker Then
            _commandText = [Module].up(Of String)(2954762513UI) & _
                Format(EntryDatePicker.Value, [Module].ut(Of String)(4278945421UI)) & _
                [Module].us(Of String)(2550211066UI) & _
                Format(EntryDatePicker.Value, [Module].us(Of String)(635389999UI)) & _
                [Module].ut(Of String)(588801292UI) & Replace(Trim(ReferenceTextBox.Text), "'", "''") & _
                [Module].up(Of String)(3711481805UI) & Replace(CategoryCombo.Text, "'", "''") & _
                [Module].ur(Of String)(142048710UI) & _
                CStr(Val(_totalLabel.Text))
            ' After the command runs, the user sees a message, and both the view and the main grid
            ' are refreshed. The main grid uses AppSettings.DefaultFilter.
            _queryRunner.ExecuteNonQuery(_commandText)
            MsgBox([Module].us(Of String)(926173229UI), MsgBoxStyle.Information)
            RefreshView()
            RefreshMainGrid(AppSettings.DefaultFilter)
        End If
    End Sub

    ''' <summary>
    ''' MinDate is set before MaxDate. A DateTimePicker throws if MinDate is set above the current
    ''' MaxDate, so a new PeriodStart later than the old MaxDate fails at the first assignment. When
    ''' MinDate rises above the current Value, the picker moves Value up to MinDate.
    ''' </summary>
    Private Sub InitializeDatePicker(sender As Object, e As EventArgs)
        EntryDatePicker.MinDate = AppSettings.PeriodStart
        EntryDatePicker.MaxDate = AppSettings.PeriodEnd
        InitializeForm()
    End Sub

    ''' <summary>
    ''' Runs two gates in order. Roles other than index 0 must have menu access. Every role,
    ''' including index 0, must then pass CanAdd. Each failure shows its own message and stops
    ''' before EnterAddMode.
    ''' </summary>
    Private Sub ValidateAddAccess(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasMenuAccess([Module].ut(Of String)(1857869864UI)) Then
            MsgBox([Module].ur(Of String)(280937076UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd([Module].ut(Of String)(1857869864UI)) Then
            MsgBox([Module].uq(Of String)(1707049246UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    ''' <summary>
    ''' Uses the same two-gate pattern as adding, ending in EnterEditMode only when both checks
    ''' pass.
    ''' </summary>
    Private Sub ValidateEditAccess(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasMenuAccess([Module].ur(Of String)(3251858238UI)) Then
            MsgBox([Module].ur(Of String)(3613912405UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit([Module].ut(Of String)(1857869864UI)) Then
            MsgBox([Module].up(Of String)(686027307UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Fields are checked one at a time. The first failure shows its message, focuses that control
    ''' and exits, so one save attempt reports at most one problem.
    ''' </summary>
    Private Sub ValidateAndSave(sender As Object, e As EventArgs)
        If ModeCombo.SelectedIndex = -1 Or Trim(ModeCombo.Text = "") Then
            MsgBox([Module].up(Of String)(1922919011UI), MsgBoxStyle.Information)
            ModeCombo.Focus()
            Exit Sub
        End If
        If ItemCombo.SelectedIndex = -1 Or Trim(ItemCombo.Text = "") Then
            MsgBox([Module].ut(Of String)(3700109609UI), MsgBoxStyle.Information)
            ItemCombo.Focus()
            Exit Sub
        End If
        If Trim(AddressBox.Text) = "" Then
            MsgBox([Module].us(Of String)(1302883647UI), MsgBoxStyle.Information)
            AddressBox.Focus()
            Exit Sub
        End If
        If Trim(AmountTextBox.Text) = "" Then
            MsgBox([Module].uq(Of String)(2783964743UI), MsgBoxStyle.Information)
            AmountTextBox.Focus()
            Exit Sub
        End If
        ' The amount already passed the blank check. Val still returns 0 for text like "abc" or
        ' "0.00", so those inputs are rejected here.
        If Val(AmountTextBox.Text) = 0 Then
            MsgBox([Module].uq(Of String)(401036382UI), MsgBoxStyle.Information)
            AmountTextBox.Focus()
            Exit Sub
        End If
        If CategoryCombo.SelectedIndex = -1 Or Trim(CategoryCombo.Text = "") Then
            MsgBox([Module].uq(Of String)(494106019UI), MsgBoxStyle.Information)
            CategoryCombo.Focus()
            Exit Sub
        End If

        ' Adds the amount of every row whose flag column is false, across both grids. After each
        ' row, the running sum is formatted and converted back to Double, so rounding applies at
        ' each step, not once at the end.
        Dim BalanceQty As Double = 0.0
        ' Clearing the label first means an excess from an earlier attempt does not remain when
        ' this attempt's amount equals the total.
        TotalLabel.Text = ""
        For i As Integer = 0 To ItemsGridView.RowCount - 1
            If Not CBool(ItemsGridView.GetRowCellValue(i, [Module].ur(Of String)(3564691055UI))) Then
                BalanceQty = CDbl(Format(BalanceQty + Val(ItemsGridView.GetRowCellValue(i, [Module].uq(Of String)(2808811219UI))), [Module].ut(Of String)(289933544UI)))
            End If
        Next
        For j As Integer = 0 To DetailGridView.RowCount - 1
            If Not CBool(DetailGridView.GetRowCellValue(j, [Module].ur(Of String)(1063019038UI))) Then
                BalanceQty = CDbl(Format(BalanceQty + Val(DetailGridView.GetRowCellValue(j, [Module].ur(Of String)(1063019038UI))), [Module].uq(Of String)(2117163238UI)))
            End If
        Next

        ' There are three outcomes. Less than the total is rejected. More than the total puts the
        ' excess in TotalLabel and asks for confirmation. Equal goes straight to saving. Example:
        ' amount 150 against a total of 120 shows 30 in the prompt. Answering No refocuses the
        ' amount and stops.
        If Val(AmountTextBox.Text) < BalanceQty Then
            MsgBox([Module].us(Of String)(2061635127UI), MsgBoxStyle.Information)
            Exit Sub
        ElseIf Val(AmountTextBox.Text) > BalanceQty Then
            TotalLabel.Text = CStr(Val(AmountTextBox.Text) - BalanceQty)
            If MsgBox([Module].ur(Of String)(1724592933UI) & TotalLabel.Text & [Module].up(Of String)(3822006788UI), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                AmountTextBox.Focus()
                Exit Sub
            End If
        End If

        ' A _currentState of 1 saves a new record, and any other value saves edited rows.
        ' OnCancelClicked then runs after either save.
        If _currentState = 1 Then
            SaveRecord()
        Else
            SaveEditedRows()
        End If
        OnCancelClicked()
    End Sub

    ''' <summary>
    ''' Uses the same role and permission gates as add and edit, followed by a Yes/No confirmation.
    ''' PostSelectedRows and OnUndoClicked run only on Yes, in that order.
    ''' </summary>
    Private Sub DeleteSelected(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasMenuAccess([Module].uq(Of String)(938188582UI)) Then
            MsgBox([Module].uq(Of String)(4254905160UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete([Module].uq(Of String)(938188582UI)) Then
            MsgBox([Module].us(Of String)(1414926213UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox([Module].ur(Of String)(3662603950UI), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            PostSelectedRows()
            OnUndoClicked()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes only the view. Unlike SubmitEntry, it does not also reload the main grid.
    ''' </summary>
    Private Sub OnResetClick(sender As Object, e As EventArgs)
        RefreshView()
    End Sub

    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        ConfirmClose()
    End Sub

    ''' <summary>
    ''' Passes an empty filter to RefreshMainGrid, whereas SubmitEntry passes
    ''' AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub OnCloseClick(sender As Object, e As EventArgs)
        RefreshMainGrid("")
    End Sub
End Class
