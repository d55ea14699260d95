Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class EntryForm
    Inherits System.Windows.Forms.Form

    Dim _searchDataSet As New DataSet
    Dim _sql As String
    Dim _sourceDataSet As New DataSet
    Dim _lineDataSet As New DataSet
    Dim _stopDataSet As New DataSet

    Friend _toDatePicker As System.Windows.Forms.DateTimePicker
    Friend _printButton As System.Windows.Forms.Button
    Friend _exportButton As System.Windows.Forms.Button
    Friend _lineCombo As System.Windows.Forms.ComboBox
    Friend _mainGrid As DevExpress.XtraGrid.GridControl
    Friend _stopCombo As System.Windows.Forms.ComboBox
    Friend _resultGrid As DevExpress.XtraGrid.GridControl
    Friend _resultGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _primaryFilterLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _secondaryFilterLookUp As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Builds a new empty result table with a fixed schema and binds it to the result grid. The
    ''' alignment lines at the end look up view columns by the same DataAccess3 constants after
    ''' DataSource is assigned, so each constant used there must also be a column added here.
    ''' </summary>
    Public Sub InitializeGrid()
        ' The field now points to a new table rather than a cleared one, so anything still holding
        ' the previous table keeps its rows, while the grid sees only the new one.
        _resultTable = New DataTable()
        ' Each column gets a DefaultValue, so a new row starts with 0 in Integer and Double
        ' columns and an empty string in String columns instead of DBNull. DateTime columns are
        ' set to DBNull explicitly because they have no neutral value.
        _resultTable.Columns.Add(DataAccess3.bqfm, GetType(Integer)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqfl, GetType(Integer)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqfq, GetType(Integer)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqfk, GetType(Integer)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqfn, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqfu, GetType(DateTime)).DefaultValue = DBNull.Value
        _resultTable.Columns.Add(DataAccess3.bqfo, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqgq, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqge, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqid, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqgz, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqja, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqir, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqld, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqhw, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqio, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqhm, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqkh, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqih, GetType(DateTime)).DefaultValue = DBNull.Value
        _resultTable.Columns.Add(DataAccess3.bqib, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqle, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqji, GetType(DateTime)).DefaultValue = DBNull.Value
        _resultTable.Columns.Add(DataAccess3.bqlf, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqlg, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqlh, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqli, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqlj, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqlk, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqll, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqlm, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqln, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqju, GetType(Integer)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqks, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqgw, GetType(Integer)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqgs, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqjm, GetType(Integer)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqha, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqhh, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqjo, GetType(String)).DefaultValue = ""
        _resultTable.Columns.Add(DataAccess3.bqfz, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqic, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqiy, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqje, GetType(Double)).DefaultValue = 0
        _resultTable.Columns.Add(DataAccess3.bqim, GetType(Double)).DefaultValue = 0
        ' Binding happens only once the schema is complete, and the view column lookups below
        ' depend on it.
        _resultGrid.DataSource = _resultTable
        ' With auto width off, each column keeps its own width and the grid scrolls sideways
        ' instead of squeezing all 44 columns into the visible area.
        _resultGridView.OptionsView.ColumnAutoWidth = False
        ' Six columns are centred. A name that does not match a view column makes its line fail,
        ' so renaming or removing one of these columns above breaks this method.
        _resultGridView.Columns(DataAccess3.bqgq).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _resultGridView.Columns(DataAccess3.bqkh).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _resultGridView.Columns(DataAccess3.bqfq).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _resultGridView.Columns(DataAccess3.bqib).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _resultGridView.Columns(DataAccess3.bqgz).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _resultGridView.Columns(DataAccess3.bqfl).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _resultGridView.FocusedRowHandle = 1
    End Sub

    ''' <summary>
    ''' Runs the query into a throwaway DataSet and copies the second column (index 1) of each row
    ''' into the combo as plain items, after one fixed first entry. The items are copies, so the
    ''' combo keeps no link to the data. Example: a query returning 3 rows gives 4 items, with row 0
    ''' at index 1 and row 2 at index 3, so code that maps SelectedIndex back to a row must subtract
    ''' 1.
    ''' </summary>
    Public Sub FillComboFromQuery(combo As ComboBox, query As String)
        Dim ds As New DataSet
        ds.Clear()
        _sql = query
        ' The result must have a first table with at least two columns, because Tables(0) and
        ' Rows(i)(1) are read unchecked. When there are no rows, the loop does not run.
        _database.FillDataSet(_sql, ds)
        combo.Items.Clear()
        ' The fixed entry always takes index 0, so even an empty result leaves one selectable
        ' item.
        combo.Items.Add("Tất cả")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            combo.Items.Add(ds.Tables(0).Rows(i)(1))
        Next
        ' The set can be disposed here because the combo holds copied values, not a binding to ds.
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Unlike FillComboFromQuery, this binds the combo to the query result through the table's
    ''' DefaultView. Column 0 becomes the value and column 1 the display text, so SelectedValue
    ''' returns the first column of the chosen row. Every combo filled this way shares
    ''' _sourceDataSet.
    ''' </summary>
    Public Sub FillSourceCombo(combo As ComboBox, query As String)
        ' Clear removes the rows from every table in the set, so any other combo already bound to
        ' _sourceDataSet is emptied at the same moment, before the refill.
        _sourceDataSet.Clear()
        _sql = query
        _database.FillDataSet(_sql, _sourceDataSet)
        combo.DataSource = _sourceDataSet.Tables(0).DefaultView
        ' For a column without an expression, DataColumn.ToString returns its name, which is what
        ' ValueMember and DisplayMember expect.
        combo.ValueMember = _sourceDataSet.Tables(0).Columns(0).ToString()
        combo.DisplayMember = _sourceDataSet.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Uses the same binding pattern as FillSourceCombo but stores the rows in _resultDataSet.
    ''' Clearing that set here also empties anything else bound to it.
    ''' </summary>
    Public Sub FillTargetCombo(combo As ComboBox, query As String)
        _resultDataSet.Clear()
        _sql = query
        _database.FillDataSet(_sql, _resultDataSet)
        combo.DataSource = _resultDataSet.Tables(0).DefaultView
        combo.ValueMember = _resultDataSet.Tables(0).Columns(0).ToString()
        combo.DisplayMember = _resultDataSet.Tables(0).Columns(1).ToString()
    End Sub

    ''' <summary>
    ''' Loads the line combo from SQL built by concatenating seven DataAccess3 and AppSettings
    ''' pieces. The first table returned must contain columns named by DataAccess3.bqgq for the
    ''' display text and DataAccess3.bqir for the value.
    ''' </summary>
    Public Sub LoadLineCombo()
        _lineDataSet.Clear()
        _sql = DataAccess3.bqjx & AppSettings.bwip & DataAccess3.bqjy & AppSettings.bwjx & DataAccess3.bqjz & AppSettings.bwjy & DataAccess3.bqka
        _database.FillDataSet(_sql, _lineDataSet)
        ' The combo is bound to the DefaultView of the refilled set, so it shows exactly the rows
        ' of the latest query.
        _lineCombo.DataSource = _lineDataSet.Tables(0).DefaultView
        _lineCombo.DisplayMember = DataAccess3.bqgq
        _lineCombo.ValueMember = DataAccess3.bqir
    End Sub

    ''' <summary>
    ''' Follows the same pattern as LoadLineCombo with different pieces. The display text comes from
    ''' DataAccess3.bqfl and the value from DataAccess3.bqir, so the query must return both columns.
    ''' </summary>
    Public Sub LoadStopCombo()
        _stopDataSet.Clear()
        _sql = DataAccess3.bqkb & AppSettings.bwij & DataAccess3.bqff & AppSettings.bwjx & DataAccess3.bqfg & AppSettings.bwjy & DataAccess3.bqfh
        _database.FillDataSet(_sql, _stopDataSet)
        _stopCombo.DataSource = _stopDataSet.Tables(0).DefaultView
        _stopCombo.DisplayMember = DataAccess3.bqfl
        _stopCombo.ValueMember = DataAccess3.bqir
    End Sub

    ''' <summary>
    ''' The caller's condition text is inserted verbatim before the final SQL piece, so it must
    ''' already be valid SQL for that position. The rows fill _summaryDataSet and feed _fromCombo,
    ''' which shows DataAccess3.bqjh and returns DataAccess3.bqir.
    ''' </summary>
    Public Sub LoadTripCombo(condition As String)
        _summaryDataSet.Clear()
        _sql = DataAccess3.bqkb & AppSettings.bwim & DataAccess3.bqgu & AppSettings.bwjx & DataAccess3.bqgv & AppSettings.bwjy & condition & DataAccess3.bqia
        _database.FillDataSet(_sql, _summaryDataSet)
        _fromCombo.DataSource = _summaryDataSet.Tables(0).DefaultView
        _fromCombo.DisplayMember = DataAccess3.bqjh
        _fromCombo.ValueMember = DataAccess3.bqir
    End Sub

    ''' <summary>
    ''' Adjusts the main grid's columns after data has been bound: it hides most of them, gives
    ''' several a caption taken from a DataAccess3 constant, centres one and right-aligns two.
    ''' Columns are found by name, so this must run after RunSearch has bound a result containing
    ''' every listed column. InitializeForm calls RunSearch just before it, and any name missing
    ''' from the result makes the method fail at that line.
    ''' </summary>
    Public Sub ConfigureResultView()
        _mainGridView.Columns(DataAccess3.bqfm).Visible = False
        _mainGridView.Columns(DataAccess3.bqfn).Caption = DataAccess3.bqfo
        _mainGridView.Columns(DataAccess3.bqgq).Caption = DataAccess3.bqgr
        _mainGridView.Columns(DataAccess3.bqgq).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        _mainGridView.Columns(DataAccess3.bqgx).Caption = DataAccess3.bqgy
        _mainGridView.Columns(DataAccess3.bqhb).Visible = False
        _mainGridView.Columns(DataAccess3.bqhj).Visible = False
        _mainGridView.Columns(DataAccess3.bqhk).Visible = False
        _mainGridView.Columns(DataAccess3.bqhn).Visible = False
        _mainGridView.Columns(DataAccess3.bqhq).Visible = False
        _mainGridView.Columns(DataAccess3.bqhx).Visible = False
        _mainGridView.Columns(DataAccess3.bqia).Visible = False
        _mainGridView.Columns(DataAccess3.bqib).Visible = False
        _mainGridView.Columns(DataAccess3.bqic).Caption = DataAccess3.bqid
        _mainGridView.Columns(DataAccess3.bqif).Visible = False
        _mainGridView.Columns(DataAccess3.bqig).Caption = DataAccess3.bqig
        _mainGridView.Columns(DataAccess3.bqih).Visible = False
        _mainGridView.Columns(DataAccess3.bqii).Visible = False
        _mainGridView.Columns(DataAccess3.bqij).Visible = False
        _mainGridView.Columns(DataAccess3.bqik).Visible = False
        _mainGridView.Columns(DataAccess3.bqil).Visible = False
        _mainGridView.Columns(DataAccess3.bqim).Visible = False
        _mainGridView.Columns(DataAccess3.bqin).Visible = False
        _mainGridView.Columns(DataAccess3.bqio).Visible = False
        _mainGridView.Columns(DataAccess3.bqip).Visible = False
        _mainGridView.Columns(DataAccess3.bqiq).Visible = False
        _mainGridView.Columns(DataAccess3.bqir).Visible = False
        _mainGridView.Columns(DataAccess3.bqis).Visible = False
        _mainGridView.Columns(DataAccess3.bqlo).Visible = False
        _mainGridView.Columns(DataAccess3.bqit).Caption = DataAccess3.bqiu
        ' Far alignment puts cell text at the right edge in a left-to-right layout.
        _mainGridView.Columns(DataAccess3.bqiv).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        _mainGridView.Columns(DataAccess3.bqiw).Caption = DataAccess3.bqix
        _mainGridView.Columns(DataAccess3.bqiw).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        _mainGridView.Columns(DataAccess3.bqiy).Visible = False
        _mainGridView.Columns(DataAccess3.bqiz).Visible = False
        _mainGridView.Columns(DataAccess3.bqja).Visible = False
        _mainGridView.Columns(DataAccess3.bqjb).Visible = False
        _mainGridView.Columns(DataAccess3.bqjc).Visible = False
        _mainGridView.Columns(DataAccess3.bqjd).Visible = False
        _mainGridView.Columns(DataAccess3.bqje).Visible = False
        _mainGridView.Columns(DataAccess3.bqjf).Visible = False
        _mainGridView.Columns(DataAccess3.bqjg).Visible = False
        _mainGridView.Columns(DataAccess3.bqjh).Visible = False
        _mainGridView.Columns(DataAccess3.bqji).Visible = False
        _mainGridView.Columns(DataAccess3.bqjj).Visible = False
        _mainGridView.Columns(DataAccess3.bqjk).Visible = False
        _mainGridView.Columns(DataAccess3.bqjl).Visible = False
        _mainGridView.Columns(DataAccess3.bqlp).Visible = False
        _mainGridView.Columns(DataAccess3.bqlq).Visible = False
        _mainGridView.Columns(DataAccess3.bqlr).Visible = False
        _mainGridView.Columns(DataAccess3.bqls).Visible = False
        _mainGridView.Columns(DataAccess3.bqlt).Visible = False
        _mainGridView.Columns(DataAccess3.bqlu).Visible = False
        _mainGridView.Columns(DataAccess3.bqlv).Visible = False
        _mainGridView.Columns(DataAccess3.bqlw).Visible = False
        _mainGridView.Columns(DataAccess3.bqlx).Visible = False
        _mainGridView.Columns(DataAccess3.bqjm).Caption = DataAccess3.bqjn
        _mainGridView.Columns(DataAccess3.bqjo).Caption = DataAccess3.bqjp
        _mainGridView.Columns(DataAccess3.bqjq).Visible = False
        _mainGridView.Columns(DataAccess3.bqjr).Visible = False
        _mainGridView.Columns(DataAccess3.bqjs).Visible = False
        _mainGridView.Columns(DataAccess3.bqjt).Caption = DataAccess3.bqju
        _mainGridView.Columns(DataAccess3.bqjv).Visible = False
        _mainGridView.Columns(DataAccess3.bqjw).Visible = False
        _mainGridView.Columns(DataAccess3.bqjx).Visible = False
        _mainGridView.Columns(DataAccess3.bqjy).Visible = False
        _mainGridView.Columns(DataAccess3.bqjz).Visible = False
        _mainGridView.Columns(DataAccess3.bqka).Visible = False
        _mainGridView.Columns(DataAccess3.bqkb).Visible = False
        _mainGridView.Columns(DataAccess3.bqkc).Visible = False
        _mainGridView.Columns(DataAccess3.bqkd).Visible = False
        _mainGridView.Columns(DataAccess3.bqke).Visible = False
        _mainGridView.Columns(DataAccess3.bqkf).Visible = False
        _mainGridView.Columns(DataAccess3.bqkg).Visible = False
        _mainGridView.Columns(DataAccess3.bqkh).Visible = False
        _mainGridView.Columns(DataAccess3.bqki).Visible = False
        _mainGridView.Columns(DataAccess3.bqkj).Visible = False
        _mainGridView.Columns(DataAccess3.bqkk).Visible = False
        _mainGridView.Columns(DataAccess3.bqkl).Visible = False
        _mainGridView.Columns(DataAccess3.bqkm).Visible = False
        _mainGridView.Columns(DataAccess3.bqkn).Visible = False
        _mainGridView.Columns(DataAccess3.bqko).Visible = False
        _mainGridView.Columns(DataAccess3.bqkp).Visible = False
        _mainGridView.Columns(DataAccess3.bqkq).Visible = False
        _mainGridView.Columns(DataAccess3.bqks).Caption = DataAccess3.bqkt
        _mainGridView.Columns(DataAccess3.bqly).Visible = False
        _mainGridView.Columns(DataAccess3.bqlz).Visible = False
        _mainGridView.Columns(DataAccess3.bqma).Visible = False
        _mainGridView.Columns(DataAccess3.bqmb).Visible = False
        _mainGridView.Columns(DataAccess3.bqmc).Visible = False
        _mainGridView.Columns(DataAccess3.bqmd).Visible = False
        _mainGridView.Columns(DataAccess3.bqme).Visible = False
        _mainGridView.Columns(DataAccess3.bqic).Visible = False
        _mainGridView.Columns(DataAccess3.bqmf).Visible = False
        _mainGridView.Columns(DataAccess3.bqku).Caption = DataAccess3.bqkv
        _mainGridView.Columns(DataAccess3.bqmg).Caption = DataAccess3.bqmh
        _mainGridView.Columns(DataAccess3.bqkw).Visible = False
        _mainGridView.Columns(DataAccess3.bqkx).Visible = False
        _mainGridView.Columns(DataAccess3.bqky).Caption = DataAccess3.bqkz
        _mainGridView.Columns(DataAccess3.bqla).Visible = False
        _mainGridView.Columns(DataAccess3.bqlb).Caption = DataAccess3.bqlc
    End Sub

    ''' <summary>
    ''' Builds the search SQL from the caller's condition, the date range in the two pickers and up
    ''' to two optional filter pieces taken from the look-up editors. It loads the result into
    ''' _searchDataSet, binds the main grid to it and sets up the grid's summaries.
    ''' </summary>
    Public Sub RunSearch(condition As String, searchMode As Integer)
        _searchDataSet.Clear()
        ' filter starts as Nothing. VB string concatenation treats Nothing as empty, so when
        ' neither look-up shows text, filter adds nothing to the SQL.
        Dim filter As String = Nothing
        ' A filter piece is added only when the editor shows text. The inserted value is one
        ' column of the editor's selected row, read with GetColumnValue and placed between two
        ' DataAccess3 pieces.
        If _primaryFilterLookUp.Text <> "" Then
            filter = CStr(filter & DataAccess3.bqji & _primaryFilterLookUp.GetColumnValue(DataAccess3.bqih) & DataAccess3.bqji)
        End If
        ' This piece is appended after the first one, so when both editors are set the SQL
        ' receives both pieces in this order.
        If _secondaryFilterLookUp.Text <> "" Then
            filter = CStr(filter & DataAccess3.bqjk & _secondaryFilterLookUp.GetColumnValue(DataAccess3.bqkb) & DataAccess3.bqkb)
        End If
        ' Both dates are formatted with AppSettings.SqlDateFormat. The from date always comes
        ' before the to date in the text, and the condition and filter are inserted unchanged by
        ' concatenation.
        _sql = DataAccess3.bqjg & condition & DataAccess3.bqik & Format(_fromDatePicker.Value, AppSettings.SqlDateFormat) & DataAccess3.bqim & Format(_toDatePicker.Value, AppSettings.SqlDateFormat) & DataAccess3.bqjg & filter & DataAccess3.bqjy
        _database.FillDataSet(_sql, _searchDataSet)
        ' Because _searchDataSet is cleared and refilled rather than replaced, the grid is bound
        ' to its first table's DefaultView again after every search.
        _mainGrid.DataSource = _searchDataSet.Tables(0).DefaultView
        _mainGridView.OptionsView.ColumnAutoWidth = False
        ' Best fit sizes each column to its content. With auto width off, the grid can then be
        ' wider than the control and scroll sideways.
        _mainGridView.BestFitColumns()
        ' The count summary on this column shows the number of rows whenever the view's footer is
        ' displayed.
        _mainGridView.Columns(DataAccess3.bqid).SummaryItem.SummaryType = SummaryItemType.Count
        _mainGridView.Columns(DataAccess3.bqiy).SummaryItem.DisplayFormat = DataAccess3.bqjz
        ' On an empty result, this method only disables the export and print buttons. It does not
        ' enable them when a later search returns rows.
        If _mainGridView.RowCount = 0 Then
            _exportButton.Enabled = False
            _printButton.Enabled = False
        End If
    End Sub
End Class
