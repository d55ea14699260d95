Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query in this file runs through this single DataAccess3 instance, using either
    ''' Get_Grid to fill a data set or Execute_Query to run a statement.
    ''' </summary>
    Private _classAccess As New DataAccess3
    ''' <summary>
    ''' Holds the query text of the most recent call. Each method overwrites it before running its
    ''' query, so after a call it reflects only that last query.
    ''' </summary>
    Private _gridCatalog As String
    ''' <summary>
    ''' Shared by every BindComboFirstRow call. Each call clears this data set and refills it, so a
    ''' combo bound through an earlier call points at the same data set and loses its previous rows.
    ''' </summary>
    Private _comboDataSet As DataSet
    ''' <summary>
    ''' Each Bind method below has its own data set here. The method clears it before Get_Grid runs,
    ''' so old rows are removed before the new query fills it.
    ''' </summary>
    Private _dsGzz As DataSet
    Private _dsKoz As DataSet
    Private _dsTr As DataSet
    Private _dsGeZ As DataSet
    ''' <summary>
    ''' Shared by every BindLookUp call, whichever LookUpEdit is passed in. Binding a second edit
    ''' clears the rows the first one was showing.
    ''' </summary>
    Private _dsKxProductList As DataSet

    ''' <summary>
    ''' Backs GrRemains. ConfigureSummaryGrid and ConfigureSummaryGridAlt each replace it with a new
    ''' table, so whichever runs last decides what that grid shows.
    ''' </summary>
    Private _dtKx As DataTable
    ''' <summary>
    ''' Backs GrControlKx. ConfigureDetailGrid and ConfigureDetailGridAlt each replace it, so the
    ''' last one called wins.
    ''' </summary>
    Private _dtTr As DataTable

    Friend GridView2 As GridView
    Friend cbKxGeaService As System.Windows.Forms.ComboBox
    Friend cbKxGzzService As System.Windows.Forms.ComboBox
    Friend GrControlKx As GridControl
    Friend TlKx As GridView
    Friend GrRemains As GridControl
    Friend TlRemains As GridView
    Friend cbKxTrType As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Runs the caller's query into _dsKxProductList and binds its first table to the edit. The
    ''' result must contain columns named DisplayColumn5 and ValueColumn3 for display and value, and
    ''' a column named LookUpColumn1 for the caption step to find.
    ''' </summary>
    Public Sub BindLookUp(ByVal lookUpEdit As LookUpEdit, ByVal query As String, ByVal caption As String)
        ' Clear removes the rows of every table in the shared data set, so nothing from a previous
        ' lookup stays in the list.
        _dsKxProductList.Clear()
        _gridCatalog = query
        _classAccess.Get_Grid(_gridCatalog, _dsKxProductList)
        With lookUpEdit
            .Properties.DataSource = _dsKxProductList.Tables(0)
            .Properties.DisplayMember = "DisplayColumn5"
            .Properties.ValueMember = "ValueColumn3"
            ' PopulateColumns builds one popup column for each column in the bound table. It has
            ' to run after DataSource is set, and the caption line that follows depends on the
            ' columns it creates.
            .Properties.PopulateColumns()
            .Properties.Columns("LookUpColumn1").Caption = caption
            ' The popup is fixed at 300 pixels wide, whatever the edit's own width is.
            .Properties.PopupWidth = 300
        End With
    End Sub

    ''' <summary>
    ''' Builds the query from fixed text joined with the channel source, database and schema
    ''' settings. Changing any of those settings changes what the query reads. The result is bound
    ''' to ChannelComboBox.
    ''' </summary>
    Public Sub BindLookupGroup()
        _dsKoz.Clear()
        _gridCatalog = "QueryPart1" & AppSettings.ChannelSource & "QueryPart2" & AppSettings.SourceDatabase & "QueryPart3" & AppSettings.SourceSchema & "QueryPart4"
        _classAccess.Get_Grid(_gridCatalog, _dsKoz)
        With ChannelComboBox
            ' Binding to DefaultView makes the combo list the rows of table 0 that Get_Grid
            ' filled. SelectedValue then comes from ValueColumn1.
            .DataSource = _dsKoz.Tables(0).DefaultView
            .DisplayMember = "DisplayColumn1"
            .ValueMember = "ValueColumn1"
        End With
    End Sub

    ''' <summary>
    ''' The filter is inserted as raw text between the schema setting and the closing fixed part, so
    ''' the caller must pass text that is valid at that point in the query. With an empty filter,
    ''' the query is just the fixed parts plus the settings.
    ''' </summary>
    Public Sub BindCategoryCombo(ByVal filter As String)
        _dsTr.Clear()
        _gridCatalog = "QueryPart5" & AppSettings.CategorySource & "QueryPart6" & AppSettings.SourceDatabase & "QueryPart7" & AppSettings.SourceSchema & filter & "QueryPart8"
        _classAccess.Get_Grid(_gridCatalog, _dsTr)
        With cbKxTrType
            ' cbKxTrType shows DisplayColumn2 and returns ValueColumn1 as SelectedValue. The
            ' result must contain both column names.
            .DataSource = _dsTr.Tables(0).DefaultView
            .DisplayMember = "DisplayColumn2"
            .ValueMember = "ValueColumn1"
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as BindFilterCombo, but reads from the sort source setting and fills
    ''' cbKxGeaService through _dsGeZ.
    ''' </summary>
    Public Sub BindSortCombo()
        _dsGeZ.Clear()
        _gridCatalog = "QueryPart9" & AppSettings.SortSource & "QueryPart6" & AppSettings.SourceDatabase & "QueryPart10" & AppSettings.SourceSchema & "QueryPart11"
        _classAccess.Get_Grid(_gridCatalog, _dsGeZ)
        With cbKxGeaService
            .DataSource = _dsGeZ.Tables(0).DefaultView
            .DisplayMember = "DisplayColumn3"
            .ValueMember = "ValueColumn2"
        End With
    End Sub

    ''' <summary>
    ''' Same pattern, reading the filter source setting into _dsGzz for cbKxGzzService. This combo
    ''' uses ValueColumn2 as its value, the same value column as the sort combo.
    ''' </summary>
    Public Sub BindFilterCombo()
        _dsGzz.Clear()
        _gridCatalog = "QueryPart12" & AppSettings.FilterSource & "QueryPart6" & AppSettings.SourceDatabase & "QueryPart7" & AppSettings.SourceSchema & "QueryPart13"
        _classAccess.Get_Grid(_gridCatalog, _dsGzz)
        With cbKxGzzService
            .DataSource = _dsGzz.Tables(0).DefaultView
            .DisplayMember = "DisplayColumn4"
            .ValueMember = "ValueColumn2"
        End With
    End Sub

    ''' <summary>
    ''' Inserts name and value as text between fixed parts and runs the statement without reading
    ''' any rows back. The F2 handler in LookupHotKeys calls it with an edit's Tag and its trimmed
    ''' text, but only after Column_ValueExists reports that the value is not already present.
    ''' </summary>
    Public Sub RunNamedQuery(ByVal name As String, ByVal value As String)
        _gridCatalog = "QueryPart14" & name & "QueryPart15" & value & "QueryPart16"
        _classAccess.Execute_Query(_gridCatalog)
    End Sub

    ''' <summary>
    ''' Builds a new three-column table with four rows and binds it to GrRemains. Each row's name
    ''' comes from an AppSettings caption, and its count and price start at zero. The view's column
    ''' settings come after binding because they look the columns up by the table's field names.
    ''' </summary>
    Public Sub ConfigureSummaryGrid()
        _dtKx = New DataTable
        ' These DefaultValue settings apply to any row created later with NewRow, including rows
        ' added through the grid. Such a row starts with an empty name and zero numbers.
        _dtKx.Columns.Add("Name", GetType(String)).DefaultValue = ""
        _dtKx.Columns.Add("Col", GetType(Integer)).DefaultValue = 0
        _dtKx.Columns.Add("Price", GetType(Integer)).DefaultValue = 0
        ' Rows are added in caption order 1 to 4, and that is the order they appear in the grid.
        Dim row As DataRow = _dtKx.NewRow
        row.Item("Name") = AppSettings.SummaryRowCaption1
        row.Item("Col") = 0
        row.Item("Price") = 0
        _dtKx.Rows.Add(row)
        Dim row1 As DataRow = _dtKx.NewRow
        row1.Item("Name") = AppSettings.SummaryRowCaption2
        row1.Item("Col") = 0
        row1.Item("Price") = 0
        _dtKx.Rows.Add(row1)
        Dim row2 As DataRow = _dtKx.NewRow
        row2.Item("Name") = AppSettings.SummaryRowCaption3
        row2.Item("Col") = 0
        row2.Item("Price") = 0
        _dtKx.Rows.Add(row2)
        Dim row3 As DataRow = _dtKx.NewRow
        row3.Item("Name") = AppSettings.SummaryRowCaption4
        row3.Item("Col") = 0
        row3.Item("Price") = 0
        _dtKx.Rows.Add(row3)
        ' Setting DataSource replaces whatever table GrRemains showed before, including one from
        ' ConfigureSummaryGridAlt.
        GrRemains.DataSource = _dtKx
        ' With auto width off, the fixed widths of 140, 55 and 55 (250 in total) are kept instead
        ' of being stretched to fill the grid.
        TlRemains.OptionsView.ColumnAutoWidth = False
        ' The name column is both read-only and not editable, so users can change only Col and
        ' Price. The four row labels stay as set above.
        TlRemains.Columns("Name").OptionsColumn.ReadOnly = True
        TlRemains.Columns("Name").OptionsColumn.AllowEdit = False
        TlRemains.Columns("Name").Width = 140
        TlRemains.Columns("Col").Width = 55
        TlRemains.Columns("Price").Width = 55
        TlRemains.Columns("Name").Caption = "Caption1"
        TlRemains.Columns("Col").Caption = "Caption2"
        TlRemains.Columns("Price").Caption = "Caption3"
    End Sub

    ''' <summary>
    ''' Same layout as ConfigureSummaryGrid, but it has five rows with detail captions and is bound
    ''' to GrControlKx and TlKx.
    ''' </summary>
    Public Sub ConfigureDetailGrid()
        _dtTr = New DataTable
        _dtTr.Columns.Add("Name", GetType(String)).DefaultValue = ""
        _dtTr.Columns.Add("Col", GetType(Integer)).DefaultValue = 0
        _dtTr.Columns.Add("Price", GetType(Integer)).DefaultValue = 0
        Dim row As DataRow = _dtTr.NewRow
        row.Item("Name") = AppSettings.DetailRowCaption1
        row.Item("Col") = 0
        row.Item("Price") = 0
        _dtTr.Rows.Add(row)
        Dim row1 As DataRow = _dtTr.NewRow
        row1.Item("Name") = AppSettings.DetailRowCaption2
        row1.Item("Col") = 0
        row1.Item("Price") = 0
        _dtTr.Rows.Add(row1)
        Dim row2 As DataRow = _dtTr.NewRow
        row2.Item("Name") = AppSettings.DetailRowCaption3
        row2.Item("Col") = 0
        row2.Item("Price") = 0
        _dtTr.Rows.Add(row2)
        Dim row3 As DataRow = _dtTr.NewRow
        row3.Item("Name") = AppSettings.DetailRowCaption4
        row3.Item("Col") = 0
        row3.Item("Price") = 0
        _dtTr.Rows.Add(row3)
        ' The fifth row exists only here; ConfigureDetailGridAlt builds four.
        Dim row4 As DataRow = _dtTr.NewRow
        row4.Item("Name") = AppSettings.DetailRowCaption5
        row4.Item("Col") = 0
        row4.Item("Price") = 0
        _dtTr.Rows.Add(row4)
        ' Replaces any table that ConfigureDetailGridAlt bound to this grid earlier.
        GrControlKx.DataSource = _dtTr
        TlKx.OptionsView.ColumnAutoWidth = False
        TlKx.Columns("Name").OptionsColumn.ReadOnly = True
        TlKx.Columns("Name").OptionsColumn.AllowEdit = False
        TlKx.Columns("Name").Width = 140
        TlKx.Columns("Col").Width = 55
        TlKx.Columns("Price").Width = 55
        TlKx.Columns("Name").Caption = "Caption6"
        TlKx.Columns("Col").Caption = "Caption7"
        TlKx.Columns("Price").Caption = "Caption8"
    End Sub

    ''' <summary>
    ''' Same shape as ConfigureSummaryGrid, with alternate row captions. It reuses _dtKx and
    ''' GrRemains, so it fully replaces the table that method built.
    ''' </summary>
    Public Sub ConfigureSummaryGridAlt()
        _dtKx = New DataTable
        _dtKx.Columns.Add("Name", GetType(String)).DefaultValue = ""
        _dtKx.Columns.Add("Col", GetType(Integer)).DefaultValue = 0
        _dtKx.Columns.Add("Price", GetType(Integer)).DefaultValue = 0
        Dim row As DataRow = _dtKx.NewRow
        row.Item("Name") = AppSettings.SummaryAltRowCaption1
        row.Item("Col") = 0
        row.Item("Price") = 0
        _dtKx.Rows.Add(row)
        Dim row1 As DataRow = _dtKx.NewRow
        row1.Item("Name") = AppSettings.SummaryAltRowCaption2
        row1.Item("Col") = 0
        row1.Item("Price") = 0
        _dtKx.Rows.Add(row1)
        Dim row2 As DataRow = _dtKx.NewRow
        row2.Item("Name") = AppSettings.SummaryAltRowCaption3
        row2.Item("Col") = 0
        row2.Item("Price") = 0
        _dtKx.Rows.Add(row2)
        Dim row3 As DataRow = _dtKx.NewRow
        row3.Item("Name") = AppSettings.SummaryAltRowCaption4
        row3.Item("Col") = 0
        row3.Item("Price") = 0
        _dtKx.Rows.Add(row3)
        ' The widths below are 110, 60 and 60 (230 in total), which differ from the 140/55/55 used
        ' by ConfigureSummaryGrid.
        GrRemains.DataSource = _dtKx
        TlRemains.OptionsView.ColumnAutoWidth = False
        TlRemains.Columns("Name").OptionsColumn.ReadOnly = True
        TlRemains.Columns("Name").OptionsColumn.AllowEdit = False
        TlRemains.Columns("Name").Width = 110
        TlRemains.Columns("Col").Width = 60
        TlRemains.Columns("Price").Width = 60
        TlRemains.Columns("Name").Caption = "Caption4"
        TlRemains.Columns("Col").Caption = "Caption5"
        ' The Price column keeps the same caption text as in ConfigureSummaryGrid; only the other
        ' two captions change.
        TlRemains.Columns("Price").Caption = "Caption3"
    End Sub

    ''' <summary>
    ''' Alternate detail layout with four rows instead of five. It reuses _dtTr and GrControlKx, so
    ''' it replaces the table from ConfigureDetailGrid.
    ''' </summary>
    Public Sub ConfigureDetailGridAlt()
        _dtTr = New DataTable
        _dtTr.Columns.Add("Name", GetType(String)).DefaultValue = ""
        _dtTr.Columns.Add("Col", GetType(Integer)).DefaultValue = 0
        _dtTr.Columns.Add("Price", GetType(Integer)).DefaultValue = 0
        Dim row As DataRow = _dtTr.NewRow
        row.Item("Name") = AppSettings.DetailAltRowCaption1
        row.Item("Col") = 0
        row.Item("Price") = 0
        _dtTr.Rows.Add(row)
        Dim row1 As DataRow = _dtTr.NewRow
        row1.Item("Name") = AppSettings.DetailAltRowCaption2
        row1.Item("Col") = 0
        row1.Item("Price") = 0
        _dtTr.Rows.Add(row1)
        Dim row2 As DataRow = _dtTr.NewRow
        row2.Item("Name") = AppSettings.DetailAltRowCaption3
        row2.Item("Col") = 0
        row2.Item("Price") = 0
        _dtTr.Rows.Add(row2)
        Dim row3 As DataRow = _dtTr.NewRow
        row3.Item("Name") = AppSettings.DetailAltRowCaption4
        row3.Item("Col") = 0
        row3.Item("Price") = 0
        _dtTr.Rows.Add(row3)
        GrControlKx.DataSource = _dtTr
        TlKx.OptionsView.ColumnAutoWidth = False
        TlKx.Columns("Name").OptionsColumn.ReadOnly = True
        TlKx.Columns("Name").OptionsColumn.AllowEdit = False
        ' Same 110/60/60 widths as ConfigureSummaryGridAlt, so both alternate grids share one
        ' column layout.
        TlKx.Columns("Name").Width = 110
        TlKx.Columns("Col").Width = 60
        TlKx.Columns("Price").Width = 60
        TlKx.Columns("Name").Caption = "Caption9"
        TlKx.Columns("Col").Caption = "Caption10"
        TlKx.Columns("Price").Caption = "Caption11"
    End Sub

    ''' <summary>
    ''' Fills the combo's Items list directly instead of binding a data source. Only the second
    ''' column of each row is kept, so any key in column 0 is lost. Item k (k ≥ 1) comes from row
    ''' k−1. For example, three rows give four items, and SelectedIndex 2 is row 1.
    ''' </summary>
    Public Sub FillComboFromRows(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal query As String)
        ' A new local data set is used on each call, so this method does not disturb the shared
        ' data sets the Bind methods use.
        Dim ds As DataSet = New DataSet
        ds.Clear()
        _gridCatalog = query
        _classAccess.Get_Grid(_gridCatalog, ds)
        ' Existing items are removed first, so calling this again replaces the list rather than
        ' adding to it.
        comboBox.Items.Clear()
        ' The fixed first item sits at index 0 ahead of the query rows. When the query returns no
        ' rows, it is the only item.
        comboBox.Items.Add("FirstItemText")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            comboBox.Items.Add(ds.Tables(0).Rows(i).Item(1))
        Next
        ' The combo keeps the cell values it was given, so the data set can be disposed once they
        ' are copied.
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the combo to the first table of the shared _comboDataSet. The first column's name
    ''' becomes ValueMember and the second column's name becomes DisplayMember, so the query must
    ''' return at least two columns in that order.
    ''' </summary>
    Public Sub BindComboFirstRow(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal query As String)
        _comboDataSet.Clear()
        _gridCatalog = query
        _classAccess.Get_Grid(_gridCatalog, _comboDataSet)
        comboBox.DataSource = _comboDataSet.Tables(0).DefaultView
        ' ToString on a DataColumn yields its name, so the mapping follows column position and not
        ' any fixed name.
        comboBox.ValueMember = _comboDataSet.Tables(0).Columns(0).ToString
        comboBox.DisplayMember = _comboDataSet.Tables(0).Columns(1).ToString
    End Sub

    ''' <summary>
    ''' Same as BindComboFirstRow, but it uses a separate data set. A combo bound here is not
    ''' affected when BindComboFirstRow clears _comboDataSet.
    ''' </summary>
    Public Sub BindComboSecondRow(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal query As String)
        _comboDataSetAlt.Clear()
        _gridCatalog = query
        _classAccess.Get_Grid(_gridCatalog, _comboDataSetAlt)
        comboBox.DataSource = _comboDataSetAlt.Tables(0).DefaultView
        comboBox.ValueMember = _comboDataSetAlt.Tables(0).Columns(0).ToString
        comboBox.DisplayMember = _comboDataSetAlt.Tables(0).Columns(1).ToString
    End Sub

    ''' <summary>
    ''' Sets up GridView2 by field name. It hides most columns, gives a few visible ones captions
    ''' and sets alignment on three. The grid must already hold columns with these names. Hidden
    ''' columns stay in the rows, so their values can still be read through the view.
    ''' </summary>
    Public Sub ConfigureMainGridColumns()
        GridView2.Columns("Column1").Visible = False
        GridView2.Columns("Column2").Caption = "Caption12"
        ' Column3 is centred; Column45 and Column47 below are right-aligned (HorzAlignment.Far).
        GridView2.Columns("Column3").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        GridView2.Columns("Column4").Visible = False
        GridView2.Columns("Column5").Visible = False
        GridView2.Columns("Column6").Visible = False
        GridView2.Columns("Column7").Caption = "Caption13"
        GridView2.Columns("Column8").Visible = False
        GridView2.Columns("Column9").Caption = "Caption14"
        GridView2.Columns("Column10").Visible = False
        GridView2.Columns("Column11").Visible = False
        GridView2.Columns("Column12").Visible = False
        GridView2.Columns("Column13").Visible = False
        GridView2.Columns("Column14").Caption = "Caption15"
        GridView2.Columns("Column15").Visible = False
        GridView2.Columns("Column16").Caption = "Caption16"
        GridView2.Columns("Column17").Visible = False
        GridView2.Columns("Column18").Visible = False
        GridView2.Columns("Column19").Visible = False
        GridView2.Columns("Column20").Visible = False
        GridView2.Columns("Column21").Visible = False
        GridView2.Columns("Column22").Visible = False
        GridView2.Columns("Column23").Visible = False
        GridView2.Columns("Column24").Visible = False
        GridView2.Columns("Column25").Visible = False
        GridView2.Columns("Column26").Visible = False
        GridView2.Columns("Column27").Visible = False
        GridView2.Columns("Column28").Visible = False
        GridView2.Columns("Column29").Caption = "Caption17"
        GridView2.Columns("Column30").Visible = False
        GridView2.Columns("Column31").Visible = False
        GridView2.Columns("Column32").Visible = False
        GridView2.Columns("Column33").Visible = False
        GridView2.Columns("Column34").Visible = False
        GridView2.Columns("Column35").Visible = False
        GridView2.Columns("Column36").Visible = False
        GridView2.Columns("Column37").Visible = False
        GridView2.Columns("Column38").Visible = False
        GridView2.Columns("Column39").Visible = False
        GridView2.Columns("Column40").Visible = False
        GridView2.Columns("Column41").Caption = "Caption18"
        GridView2.Columns("Column42").Visible = False
        GridView2.Columns("Column43").Visible = False
        GridView2.Columns("Column44").Caption = "Caption19"
        GridView2.Columns("Column45").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView2.Columns("Column46").Caption = "Caption20"
        GridView2.Columns("Column47").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView2.Columns("Column48").Visible = False
        GridView2.Columns("Column49").Visible = False
        GridView2.Columns("Column50").Visible = False
        GridView2.Columns("Column51").Visible = False
        GridView2.Columns("Column52").Visible = False
        GridView2.Columns("Column53").Visible = False
        GridView2.Columns("Column54").Visible = False
        GridView2.Columns("Column55").Visible = False
        GridView2.Columns("Column56").Visible = False
        GridView2.Columns("Column57").Visible = False
        GridView2.Columns("Column58").Visible = False
        GridView2.Columns("Column59").Visible = False
        GridView2.Columns("Column60").Visible = False
        GridView2.Columns("Column61").Caption = "Caption21"
        GridView2.Columns("Column62").Visible = False
        GridView2.Columns("Column63").Visible = False
        GridView2.Columns("Column64").Visible = False
        GridView2.Columns("Column65").Visible = False
        GridView2.Columns("Column66").Visible = False
        GridView2.Columns("Column67").Visible = False
        GridView2.Columns("Column68").Visible = False
        GridView2.Columns("Column69").Visible = False
        GridView2.Columns("Column70").Visible = False
        GridView2.Columns("Column71").Visible = False
        GridView2.Columns("Column72").Visible = False
        GridView2.Columns("Column73").Visible = False
        GridView2.Columns("Column74").Visible = False
        GridView2.Columns("Column75").Visible = False
        GridView2.Columns("Column76").Visible = False
        GridView2.Columns("Column77").Visible = False
        GridView2.Columns("Column78").Visible = False
        GridView2.Columns("Column79").Visible = False
        GridView2.Columns("Column80").Visible = False
        GridView2.Columns("Column81").Visible = False
        GridView2.Columns("Column82").Visible = False
        GridView2.Columns("Column83").Visible = False
        GridView2.Columns("Column84").Visible = False
        GridView2.Columns("Column85").Visible = False
        GridView2.Columns("Column86").Visible = False
        GridView2.Columns("Column87").Visible = False
        GridView2.Columns("Column88").Visible = False
        GridView2.Columns("Column89").Visible = False
        GridView2.Columns("Column90").Visible = False
        GridView2.Columns("Column91").Visible = False
        GridView2.Columns("Column92").Visible = False
        GridView2.Columns("Column93").Visible = False
        GridView2.Columns("Column94").Visible = False
        GridView2.Columns("Column95").Visible = False
        GridView2.Columns("Column96").Visible = False
        GridView2.Columns("Column97").Visible = False
        GridView2.Columns("Column98").Visible = False
        GridView2.Columns("Column99").Visible = False
        GridView2.Columns("Column100").Visible = False
        GridView2.Columns("Column101").Visible = False
        GridView2.Columns("Column102").Visible = False
        GridView2.Columns("Column103").Visible = False
        GridView2.Columns("Column104").Visible = False
        GridView2.Columns("Column105").Visible = False
        GridView2.Columns("Column106").Visible = False
        GridView2.Columns("Column107").Visible = False
        GridView2.Columns("Column108").Visible = False
        GridView2.Columns("Column109").Visible = False
        GridView2.Columns("Column110").Visible = False
        GridView2.Columns("Column111").Visible = False
        GridView2.Columns("Column112").Visible = False
        GridView2.Columns("Column113").Visible = False
        GridView2.Columns("Column114").Visible = False
        GridView2.Columns("Column115").Visible = False
        GridView2.Columns("Column116").Visible = False
        GridView2.Columns("Column117").Visible = False
        GridView2.Columns("Column118").Visible = False
        GridView2.Columns("Column119").Visible = False
        GridView2.Columns("Column120").Visible = False
        GridView2.Columns("Column121").Visible = False
        GridView2.Columns("Column122").Visible = False
        GridView2.Columns("Column123").Visible = False
        GridView2.Columns("Column124").Visible = False
        GridView2.Columns("Column125").Visible = False
        GridView2.Columns("Column126").Visible = False
        GridView2.Columns("Column127").Visible = False
        GridView2.Columns("Column128").Visible = False
        GridView2.Columns("Column129").Visible = False
        GridView2.Columns("Column130").Visible = False
        GridView2.Columns("Column131").Visible = False
        ' Column132 is one of the few columns between Column62 and Column193 left visible. The
        ' others in that range are hidden.
        GridView2.Columns("Column132").Caption = "Caption22"
        GridView2.Columns("Column133").Visible = False
        GridView2.Columns("Column134").Visible = False
        GridView2.Columns("Column135").Visible = False
        GridView2.Columns("Column136").Visible = False
        GridView2.Columns("Column137").Visible = False
        GridView2.Columns("Column138").Visible = False
        GridView2.Columns("Column139").Visible = False
        GridView2.Columns("Column140").Visible = False
        GridView2.Columns("Column141").Visible = False
        GridView2.Columns("Column142").Visible = False
        GridView2.Columns("Column143").Visible = False
        GridView2.Columns("Column144").Visible = False
        GridView2.Columns("Column145").Visible = False
        GridView2.Columns("Column146").Visible = False
        GridView2.Columns("Column147").Visible = False
        GridView2.Columns("Column148").Visible = False
        GridView2.Columns("Column149").Visible = False
        GridView2.Columns("Column150").Visible = False
        GridView2.Columns("Column151").Visible = False
        GridView2.Columns("Column152").Visible = False
        GridView2.Columns("Column153").Visible = False
        GridView2.Columns("Column154").Visible = False
        GridView2.Columns("Column155").Visible = False
        GridView2.Columns("Column156").Visible = False
        GridView2.Columns("Column157").Visible = False
        GridView2.Columns("Column158").Visible = False
        GridView2.Columns("Column159").Visible = False
        GridView2.Columns("Column160").Visible = False
        GridView2.Columns("Column161").Visible = False
        GridView2.Columns("Column162").Visible = False
        GridView2.Columns("Column163").Visible = False
        GridView2.Columns("Column164").Visible = False
        GridView2.Columns("Column165").Visible = False
        GridView2.Columns("Column166").Visible = False
        GridView2.Columns("Column167").Visible = False
        GridView2.Columns("Column168").Visible = False
        GridView2.Columns("Column169").Visible = False
        GridView2.Columns("Column170").Visible = False
        GridView2.Columns("Column171").Visible = False
        GridView2.Columns("Column172").Visible = False
        GridView2.Columns("Column173").Visible = False
        GridView2.Columns("Column174").Visible = False
        GridView2.Columns("Column175").Visible = False
        GridView2.Columns("Column176").Visible = False
        GridView2.Columns("Column177").Visible = False
        GridView2.Columns("Column178").Visible = False
        GridView2.Columns("Column179").Visible = False
        GridView2.Columns("Column180").Visible = False
        GridView2.Columns("Column181").Visible = False
        GridView2.Columns("Column182").Visible = False
        GridView2.Columns("Column183").Visible = False
        GridView2.Columns("Column184").Visible = False
        GridView2.Columns("Column185").Visible = False
        GridView2.Columns("Column186").Visible = False
        GridView2.Columns("Column187").Visible = False
        GridView2.Columns("Column188").Visible = False
        GridView2.Columns("Column189").Visible = False
        GridView2.Columns("Column190").Visible = False
        GridView2.Columns("Column191").Visible = False
        GridView2.Columns("Column192").Visible = False
        GridView2.Columns("Column193").Visible = False
        ' When ReportMode equals ModeValue, Column194 is shown. In every other mode, Column195 is
        ' hidden. Each branch changes a different column, so the one not named in a branch keeps
        ' its current visibility.
        If AppSettings.ReportMode = "ModeValue" Then
            GridView2.Columns("Column194").Visible = True
        Else
            GridView2.Columns("Column195").Visible = False
        End If
    End Sub
End Class
