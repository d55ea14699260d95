' Stand-in for the DevExpress.XtraGrid namespaces, written from the program's callers on plain Windows Forms (see the
' README's Stand-ins section). A GridControl shows its DataSource through its main GridView in a DataGridView; a row
' handle is the row's position in the view's (sorted) list, and a footer under the rows shows the column summaries.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>Shows the rows of its DataSource through its MainView.</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize, XtraPrinting.IPrintable

        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .BackgroundColor = SystemColors.Window,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AllowUserToResizeRows = False, .BorderStyle = Windows.Forms.BorderStyle.None}
        Friend ReadOnly Footer As New Panel With {.Dock = DockStyle.Bottom, .Height = 22, .Visible = False}
        Friend ReadOnly FilterRow As New Panel With {.Dock = DockStyle.Top, .Height = 22, .Visible = False}
        Private _mainView As BaseView
        Private _dataSource As Object
        Private _dataMember As String = ""

        Public ReadOnly Property ViewCollection As New ViewCollection
        Public ReadOnly Property LevelTree As New GridLevelNode
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(Footer)
            Controls.Add(FilterRow)
            AddHandler Footer.Paint, Sub(s, e) TryCast(_mainView, GridView)?.PaintFooter(e.Graphics)
            AddHandler Grid.Scroll, AddressOf ColumnsMoved
            AddHandler Grid.ColumnWidthChanged, AddressOf ColumnsMoved
            AddHandler Grid.ColumnDisplayIndexChanged, AddressOf ColumnsMoved
            AddHandler Grid.Resize, AddressOf ColumnsMoved
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.Click, Sub(s, e) OnClick(e)
            AddHandler Grid.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler Grid.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler Grid.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler Grid.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Grid.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler Grid.KeyPress, Sub(s, e) OnKeyPress(e)
        End Sub

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If value Is _mainView Then Return
                _mainView?.Detach()
                _mainView = value
                If value Is Nothing Then Return
                If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                value.Attach(Me)
                If _dataSource IsNot Nothing Then value.SetDataSource(_dataSource, _dataMember)
            End Set
        End Property

        ''' <summary>The main view, created as a GridView when none is set.</summary>
        Friend ReadOnly Property DefaultView As BaseView
            Get
                If _mainView Is Nothing Then MainView = New GridView
                Return _mainView
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                DefaultView.SetDataSource(value, _dataMember)
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = If(value, "")
                If _dataSource IsNot Nothing Then DefaultView.SetDataSource(_dataSource, _dataMember)
            End Set
        End Property

        Private Sub ColumnsMoved(sender As Object, e As EventArgs)
            Footer.Invalidate()
            TryCast(_mainView, GridView)?.LayoutFilterRow()
        End Sub

        Public Sub RefreshDataSource()
            _mainView?.RefreshData()
        End Sub

        Public ReadOnly Property IsPrintingAvailable As Boolean
            Get
                ' This stub always reports False, so printing is never offered; in DevExpress the
                ' property is True when the XtraPrinting library is available to the application.
                Return False
            End Get
        End Property

        ''' <summary>
        ''' BeginInit and EndInit do nothing here, so each setting made between them takes effect at
        ''' once; in DevExpress the grid holds back its updates from BeginInit and applies them
        ''' together at EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ViewCollection
        Inherits Collection(Of BaseView)

        Public Sub AddRange(views As BaseView())
            For Each v In views
                If Not Contains(v) Then Add(v)
            Next
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits Collection(Of RepositoryItem)

        Public Sub AddRange(items As RepositoryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    ''' <summary>A level of master-detail views; the stand-in keeps the tree and shows the main level.</summary>
    Public Class GridLevelNode
        Public Property RelationName As String = ""
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    Public Class GridLevelNodeCollection
        Inherits Collection(Of GridLevelNode)

        Public Sub AddRange(nodes As GridLevelNode())
            For Each n In nodes
                Add(n)
            Next
        End Sub
    End Class

    ''' <summary>A summary of a column's values: Sum, Min, Max, Count, Average, or Custom through CustomSummaryCalculate.</summary>
    Public Class GridSummaryItem
        Public Property SummaryType As SummaryItemType = SummaryItemType.None
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
        Friend SummaryValue As Object

        Public Sub New()
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub

        ''' <summary>The value shown in the format, or the value alone.</summary>
        Friend Function GetDisplayText() As String
            If SummaryType = SummaryItemType.None Then Return ""
            Dim v = If(SummaryValue, "")
            If DisplayFormat = "" Then Return Convert.ToString(v)
            Try
                Return String.Format(DisplayFormat, v)
            Catch ex As FormatException
                Return Convert.ToString(v)
            End Try
        End Function
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New()
        End Sub

        Public Sub New(summaryType As SummaryItemType, Optional fieldName As String = "", Optional displayFormat As String = "")
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
    End Class

    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem

        Public Property ShowInGroupColumnFooter As GridColumn

        Public Sub New()
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, showInGroupColumnFooter As GridColumn, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
            Me.ShowInGroupColumnFooter = showInGroupColumnFooter
        End Sub
    End Class

    Public Class GridSummaryItemCollection
        Inherits Collection(Of GridSummaryItem)

        Friend Changed As Action

        Public Overloads Function Add(summaryType As SummaryItemType, fieldName As String, displayFormat As String) As GridSummaryItem
            Dim item As New GridColumnSummaryItem(summaryType, fieldName, displayFormat)
            Add(item)
            Return item
        End Function

        Public Sub AddRange(items As GridSummaryItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridSummaryItem)
            MyBase.InsertItem(index, item)
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed?.Invoke()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Friend Column As GridColumn
        Private _allowEdit As Boolean = True, _readOnly As Boolean

        Public Property AllowFocus As Boolean = True
        Public Property ShowCaption As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
        Public Property AllowShowHide As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default

        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value
                Column?.Changed()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                Column?.Changed()
            End Set
        End Property
    End Class

    ''' <summary>A column's filter, as a DataView row filter.</summary>
    Public Class ColumnFilterInfo
        Friend FilterString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(filterString As String)
            Me.FilterString = filterString
        End Sub
    End Class

    ''' <summary>A column of a view: the field it shows and how.</summary>
    Public Class GridColumn
        Inherits Component

        Private _fieldName As String = "", _caption As String = ""
        Private _visible As Boolean, _visibleIndex As Integer = -1, _width As Integer = 75
        Private _columnEdit As RepositoryItem
        Friend View As ColumnView
        Friend GridColumnCell As DataGridViewColumn
        Friend BuiltField As String
        Friend AutoFilterText As String = ""

        Public Property Name As String = ""
        Public Property UnboundType As UnboundColumnType = UnboundColumnType.Bound
        Private _filterInfo As New ColumnFilterInfo
        Public Property GroupIndex As Integer = -1
        Public ReadOnly Property OptionsEditForm As New GridOptionsEditForm
        Public ReadOnly Property Summary As New GridSummaryItemCollection
        Public ReadOnly Property AppearanceCell As New AppearanceObjectEx
        Public ReadOnly Property AppearanceHeader As New AppearanceObjectEx
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn

        Public Sub New()
            OptionsColumn.Column = Me
            Summary.Changed = Sub() View?.RefreshFooter()
        End Sub

        ''' <summary>The first summary of the column, made on first use.</summary>
        Public ReadOnly Property SummaryItem As GridSummaryItem
            Get
                If Summary.Count = 0 Then Summary.Add(New GridColumnSummaryItem With {.FieldName = FieldName})
                Return Summary(0)
            End Get
        End Property

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value = _visible Then Return
                _visible = value
                _visibleIndex = If(value, If(View Is Nothing, 0, View.Columns.Where(Function(c) c.Visible).Count() - 1), -1)
                Changed()
            End Set
        End Property

        ''' <summary>The place among the shown columns; -1 hides the column.</summary>
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value
                _visible = value >= 0
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return If(GridColumnCell Is Nothing, _width, GridColumnCell.Width)
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As RepositoryItem)
                _columnEdit = value
                View?.BuildColumns()
            End Set
        End Property

        ''' <summary>Setting a filter shows only the rows that pass the filters of all columns.</summary>
        Public Property FilterInfo As ColumnFilterInfo
            Get
                Return _filterInfo
            End Get
            Set(value As ColumnFilterInfo)
                _filterInfo = If(value, New ColumnFilterInfo)
                View?.ApplyFilter()
            End Set
        End Property

        ''' <summary>Groups the rows by this column; the stand-in shows them sorted by it.</summary>
        Public Sub Group()
            GroupIndex = 0
            If View IsNot Nothing AndAlso View.Rows.SupportsSorting AndAlso FieldName <> "" Then View.Rows.Sort = "[" & FieldName & "]"
        End Sub

        Friend ReadOnly Property AbsoluteIndex As Integer
            Get
                Return If(View Is Nothing, -1, View.Columns.IndexOf(Me))
            End Get
        End Property

        Friend Function GetCaption() As String
            Return If(_caption <> "", _caption, _fieldName)
        End Function

        ''' <summary>Puts the column's settings on its grid column.</summary>
        Friend Sub Changed()
            Dim c = GridColumnCell
            If c Is Nothing Then Return
            c.HeaderText = GetCaption()
            c.Width = Math.Max(_width, 5)
            c.ReadOnly = Not (TypeOf c Is DataGridViewCheckBoxColumn AndAlso View IsNot Nothing AndAlso View.CanEdit(Me))
            AppearanceHeader.ApplyTo(c.HeaderCell.Style)
            If BuiltField <> _fieldName AndAlso View IsNot Nothing Then View.BuildColumns() : Return
            If c.Visible <> _visible Then c.Visible = _visible
            View?.OrderColumns()
        End Sub
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Friend View As ColumnView

        ''' <summary>The column of a field (or of a name), or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function ColumnByName(name As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.View = View
            MyBase.InsertItem(index, item)
            View?.BuildColumns()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).View = Nothing
            MyBase.RemoveItem(index)
            View?.BuildColumns()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c.View = Nothing
            Next
            MyBase.ClearItems()
            View?.BuildColumns()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
    End Class

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property FocusedColumn As GridColumn

        Public Sub New(focused As GridColumn)
            FocusedColumn = focused
        End Sub
    End Class

    Public Delegate Sub FocusedColumnChangedEventHandler(sender As Object, e As FocusedColumnChangedEventArgs)

    Public Class RowObjectCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    ''' <summary>The base of the views: appearance kept, events raised by the grid that shows the view.</summary>
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _gridControl As GridControl

        Public Property Name As String = ""

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyUp As KeyEventHandler

        Public Property GridControl As GridControl
            Get
                Return _gridControl
            End Get
            Set(value As GridControl)
                If value Is _gridControl Then Return
                _gridControl = value
                If value IsNot Nothing AndAlso value.MainView Is Nothing Then value.MainView = Me
            End Set
        End Property

        ''' <summary>The grid of the control showing this view, or Nothing.</summary>
        Friend ReadOnly Property Grid As DataGridView
            Get
                If _gridControl IsNot Nothing AndAlso _gridControl.MainView Is Me Then Return _gridControl.Grid
                Return Nothing
            End Get
        End Property

        Friend Overridable Sub Attach(control As GridControl)
            _gridControl = control
            Dim g = control.Grid
            AddHandler g.Click, AddressOf GridClick
            AddHandler g.DoubleClick, AddressOf GridDoubleClick
            AddHandler g.KeyDown, AddressOf GridKeyDown
            AddHandler g.KeyUp, AddressOf GridKeyUp
        End Sub

        Friend Overridable Sub Detach()
            If _gridControl Is Nothing Then Return
            Dim g = _gridControl.Grid
            RemoveHandler g.Click, AddressOf GridClick
            RemoveHandler g.DoubleClick, AddressOf GridDoubleClick
            RemoveHandler g.KeyDown, AddressOf GridKeyDown
            RemoveHandler g.KeyUp, AddressOf GridKeyUp
        End Sub

        Private Sub GridClick(sender As Object, e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Private Sub GridDoubleClick(sender As Object, e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Private Sub GridKeyDown(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Private Sub GridKeyUp(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyUp(Me, e)
        End Sub

        Friend Const InvalidRowHandle As Integer = Integer.MinValue

        Friend Overridable Sub SetDataSource(source As Object, Optional member As String = "")
        End Sub

        Public Overridable ReadOnly Property RowCount As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overridable ReadOnly Property DataRowCount As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overridable ReadOnly Property ActiveEditor As BaseEdit
            Get
                Return Nothing
            End Get
        End Property

        Public Overridable Sub ExportToXls(fileName As String)
        End Sub

        Public Function Focus() As Boolean
            Return Grid IsNot Nothing AndAlso Grid.Focus()
        End Function

        Public Overridable Sub RefreshData()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A view of rows and columns over a list (a DataView for a DataTable). It holds the rows through a BindingSource,
    ''' so it answers for its rows also when no grid shows it (the popup view of a lookup).
    ''' </summary>
    Public Class ColumnView
        Inherits BaseView

        Friend ReadOnly Rows As New BindingSource
        Private _lastColumn As GridColumn

        Public ReadOnly Property Columns As New GridColumnCollection

        Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event ShownEditor As EventHandler
        Public Event FocusedRowChanged As EventHandler

        Public Sub New()
            Columns.View = Me
            AddHandler Rows.ListChanged, Sub(s, e) RefreshFooter()
            AddHandler Rows.PositionChanged, Sub(s, e) RaiseEvent FocusedRowChanged(Me, EventArgs.Empty)
        End Sub

        Friend Overrides Sub SetDataSource(source As Object, Optional member As String = "")
            Dim ds = TryCast(source, DataSet)
            If ds IsNot Nothing Then
                source = If(member <> "" AndAlso ds.Tables.Contains(member), ds.Tables(member), If(ds.Tables.Count > 0, ds.Tables(0), Nothing))
            End If
            Rows.DataSource = source
            If Columns.Count = 0 AndAlso source IsNot Nothing Then
                PopulateColumns()
            Else
                BuildColumns()
            End If
        End Sub

        ''' <summary>The list the rows come from: a DataView for a DataTable.</summary>
        Public ReadOnly Property DataSource As Object
            Get
                Return If(Rows.DataSource Is Nothing, Nothing, Rows.List)
            End Get
        End Property

        ''' <summary>A shown column for each field of the data.</summary>
        Public Sub PopulateColumns()
            Dim adding As New List(Of GridColumn)
            For Each p As PropertyDescriptor In Rows.GetItemProperties(Nothing)
                adding.Add(New GridColumn With {.FieldName = p.Name, .Caption = p.Name, .VisibleIndex = adding.Count})
            Next
            Columns.View = Nothing
            Columns.Clear()
            Columns.AddRange(adding.ToArray())
            Columns.View = Me
            For Each c In Columns
                c.View = Me
            Next
            BuildColumns()
        End Sub

        Friend Overrides Sub Attach(control As GridControl)
            MyBase.Attach(control)
            Dim g = control.Grid
            g.DataSource = Rows
            AddHandler g.CellValueChanged, AddressOf GridCellValueChanged
            AddHandler g.CurrentCellChanged, AddressOf GridCurrentCellChanged
            AddHandler g.CurrentCellDirtyStateChanged, AddressOf GridDirtyStateChanged
            AddHandler g.CellFormatting, AddressOf GridCellFormatting
            AddHandler g.CellClick, AddressOf GridCellClick
            AddHandler g.KeyDown, AddressOf GridKeyDown
            AddHandler g.KeyPress, AddressOf GridKeyPress
            AddHandler g.Scroll, AddressOf GridScroll
            BuildColumns()
        End Sub

        Friend Overrides Sub Detach()
            Dim g = Grid
            If g IsNot Nothing Then
                HideEditor()
                RemoveHandler g.CellValueChanged, AddressOf GridCellValueChanged
                RemoveHandler g.CurrentCellChanged, AddressOf GridCurrentCellChanged
                RemoveHandler g.CurrentCellDirtyStateChanged, AddressOf GridDirtyStateChanged
                RemoveHandler g.CellFormatting, AddressOf GridCellFormatting
                RemoveHandler g.CellClick, AddressOf GridCellClick
                RemoveHandler g.KeyDown, AddressOf GridKeyDown
                RemoveHandler g.KeyPress, AddressOf GridKeyPress
                RemoveHandler g.Scroll, AddressOf GridScroll
                g.DataSource = Nothing
                g.Columns.Clear()
            End If
            MyBase.Detach()
        End Sub

        ''' <summary>Makes the grid's columns from the view's columns: check boxes for Boolean fields and check editors, text for the rest.</summary>
        Friend Sub BuildColumns()
            Dim g = Grid
            If g Is Nothing Then Return
            HideEditor()
            Dim fields = Rows.GetItemProperties(Nothing)
            g.Columns.Clear()
            For Each c In Columns
                Dim col As DataGridViewColumn
                Dim field = fields.Find(c.FieldName, True)
                If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit OrElse (c.ColumnEdit Is Nothing AndAlso field?.PropertyType Is GetType(Boolean)) Then
                    Dim box As New DataGridViewCheckBoxColumn
                    If field IsNot Nothing AndAlso field.PropertyType IsNot GetType(Boolean) AndAlso field.PropertyType.IsPrimitive Then
                        box.TrueValue = Convert.ChangeType(1, field.PropertyType)
                        box.FalseValue = Convert.ChangeType(0, field.PropertyType)
                    End If
                    col = box
                Else
                    col = New DataGridViewTextBoxColumn
                End If
                col.Tag = c
                col.Name = If(c.Name <> "", c.Name, c.FieldName)
                If field IsNot Nothing Then col.DataPropertyName = field.Name
                col.Visible = c.Visible
                ' Every column is made sortable by a header click, whatever
                ' OptionsColumn.AllowSort and the view's OptionsCustomization.AllowSort say; in
                ' DevExpress setting either of them to False stops the user from sorting by that
                ' column.
                col.SortMode = DataGridViewColumnSortMode.Automatic
                c.GridColumnCell = col
                c.BuiltField = c.FieldName
                g.Columns.Add(col)
                c.Changed()
            Next
            OrderColumns()
            ApplyOptions()
        End Sub

        ''' <summary>True when the view lets its cells be edited.</summary>
        Friend Overridable ReadOnly Property Editable As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Function CanEdit(c As GridColumn) As Boolean
            Return c IsNot Nothing AndAlso Editable AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly
        End Function

        ''' <summary>Puts the shown columns in the order of their VisibleIndex.</summary>
        Friend Sub OrderColumns()
            Dim g = Grid
            If g Is Nothing OrElse g.Columns.Count <> Columns.Count Then Return
            Dim i = 0
            For Each c In Columns.OrderBy(Function(x) If(x.Visible, x.VisibleIndex, Integer.MaxValue)).ThenBy(Function(x) x.AbsoluteIndex)
                If c.GridColumnCell IsNot Nothing AndAlso c.GridColumnCell.DataGridView Is g Then c.GridColumnCell.DisplayIndex = i
                i += 1
            Next
        End Sub

        ''' <summary>Puts the view's options on the grid.</summary>
        Friend Overridable Sub ApplyOptions()
        End Sub

        Friend Overridable Sub RefreshFooter()
        End Sub

        Public Overrides Sub RefreshData()
            Rows.ResetBindings(False)
            RefreshFooter()
        End Sub

        ''' <summary>Shows the rows that pass every column's filter and the text typed in its auto filter box.</summary>
        Friend Sub ApplyFilter()
            Dim filters = Columns.Select(Function(c) c.FilterInfo.FilterString).Where(Function(f) Not String.IsNullOrEmpty(f)).ToList()
            Dim list = TryCast(Rows.List, DataView)
            If list IsNot Nothing Then filters.AddRange(Columns.Where(Function(c) c.AutoFilterText <> "" AndAlso list.Table.Columns.Contains(c.FieldName)).Select(Function(c) LikeFilter(c.FieldName, c.AutoFilterText, False)))
            If Not Rows.SupportsFiltering Then Return
            If filters.Count = 0 Then Rows.RemoveFilter() Else Rows.Filter = String.Join(" AND ", filters.Select(Function(f) "(" & f & ")"))
            RefreshFooter()
        End Sub

        ''' <summary>A row filter: the field, read as text, starts with (or holds) the text.</summary>
        Friend Shared Function LikeFilter(field As String, text As String, anywhere As Boolean) As String
            Dim t = text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
            Return "Convert([" & field & "], 'System.String') LIKE '" & If(anywhere, "%", "") & t & "%'"
        End Function

        Public Sub ClearColumnsFilter()
            For Each c In Columns
                c.FilterInfo.FilterString = ""
            Next
            ApplyFilter()
        End Sub

        ''' <summary>The shown columns in their order.</summary>
        Public ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            End Get
        End Property

        Public Sub BestFitColumns()
            If Grid?.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None Then Grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        End Sub

#Region "Rows"

        Public Overrides ReadOnly Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Public Overrides ReadOnly Property DataRowCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Friend Function IsValidRowHandle(rowHandle As Integer) As Boolean
            Return rowHandle >= 0 AndAlso rowHandle < Rows.Count
        End Function

        Public Function GetRow(rowHandle As Integer) As Object
            Return If(IsValidRowHandle(rowHandle), Rows(rowHandle), Nothing)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Return TryCast(GetRow(rowHandle), DataRowView)?.Row
        End Function

        Public Function GetFocusedRow() As Object
            Return GetRow(FocusedRowHandle)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function

        Public Property FocusedRowHandle As Integer
            Get
                If Rows.Count = 0 OrElse Rows.Position < 0 Then Return InvalidRowHandle
                Return Rows.Position
            End Get
            Set(value As Integer)
                If IsValidRowHandle(value) Then Rows.Position = value
            End Set
        End Property

        ''' <summary>Starts a new row at the end and focuses it; UpdateCurrentRow keeps it.</summary>
        Friend Sub AddNewRow()
            Dim item = Rows.AddNew()
            Dim i = Rows.IndexOf(item)
            Rows.Position = If(i >= 0, i, Rows.Count - 1)
        End Sub

        ''' <summary>Deletes a row; the focus stays on the row it was on.</summary>
        Public Sub DeleteRow(rowHandle As Integer)
            If Not IsValidRowHandle(rowHandle) Then Return
            Dim focused = If(rowHandle = Rows.Position, Nothing, Rows.Current)
            Rows.RemoveAt(rowHandle)
            Resync(If(focused Is Nothing, rowHandle, Rows.IndexOf(focused)))
        End Sub

        ''' <summary>Shows the rows again and focuses a row.</summary>
        Private Sub Resync(Optional position As Integer = -1)
            If position < 0 Then position = Rows.Position
            Rows.ResetBindings(False)
            Rows.Position = Math.Min(position, Rows.Count - 1)
        End Sub

        ''' <summary>Ends the editing of the focused cell and row and keeps the row in the data.</summary>
        Public Sub UpdateCurrentRow()
            CloseEditor()
            Dim drv = TryCast(Rows.Current, DataRowView)
            Dim added = drv IsNot Nothing AndAlso drv.IsNew
            If drv IsNot Nothing AndAlso (drv.IsNew OrElse drv.IsEdit) Then drv.EndEdit()
            Rows.EndEdit()
            If added Then Resync()
        End Sub

#End Region

#Region "Cells"

        Private Function FieldOf(column As Object) As String
            If TypeOf column Is GridColumn Then Return DirectCast(column, GridColumn).FieldName
            Return Convert.ToString(column)
        End Function

        Private Function ColumnOf(column As Object) As GridColumn
            If TypeOf column Is GridColumn Then Return DirectCast(column, GridColumn)
            Return Columns.ColumnByFieldName(Convert.ToString(column))
        End Function

        ''' <summary>The value of a field of a row; a column without a field reads the grid's cell.</summary>
        Public Function GetRowCellValue(rowHandle As Integer, column As Object) As Object
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return Nothing
            Dim field = FieldOf(column)
            Dim p = Rows.GetItemProperties(Nothing).Find(field, True)
            If p IsNot Nothing Then Return p.GetValue(item)
            Dim c = ColumnOf(column)
            If c?.GridColumnCell IsNot Nothing AndAlso c.GridColumnCell.DataGridView Is Grid AndAlso rowHandle < Grid.Rows.Count Then Return Grid.Rows(rowHandle).Cells(c.GridColumnCell.Index).Value
            Return Nothing
        End Function

        ''' <summary>Reads a value and hands it to the callback as well.</summary>
        Public Function GetRowCellValue(rowHandle As Integer, column As Object, completed As OperationCompleted) As Object
            Dim value = GetRowCellValue(rowHandle, column)
            completed?.Invoke(value)
            Return value
        End Function

        Public Function GetFocusedRowCellValue(column As Object) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        Friend Function GetRowCellDisplayText(rowHandle As Integer, column As Object) As String
            Dim v = GetRowCellValue(rowHandle, column)
            Dim c = ColumnOf(column)
            Dim lookup = TryCast(c?.ColumnEdit, RepositoryItemLookUpEditBase)
            If lookup IsNot Nothing Then Return Convert.ToString(lookup.GetDisplayValueByKeyValue(v))
            Return If(c Is Nothing, Convert.ToString(v), c.DisplayFormat.GetDisplayText(v))
        End Function

        ''' <summary>The text of the focused cell.</summary>
        Public Function GetFocusedDisplayText() As String
            Dim c = FocusedColumn
            Return If(c Is Nothing, "", GetRowCellDisplayText(FocusedRowHandle, c))
        End Function

        ''' <summary>Sets the value of a field of a row and raises CellValueChanged.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, column As Object, value As Object)
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return
            Dim field = FieldOf(column)
            Dim drv = TryCast(item, DataRowView)
            If drv IsNot Nothing AndAlso drv.Row.Table.Columns.Contains(field) Then
                drv.Row(field) = If(value Is Nothing, DBNull.Value, value)
            Else
                Dim p = Rows.GetItemProperties(Nothing).Find(field, True)
                If p IsNot Nothing Then
                    p.SetValue(item, value)
                Else
                    Dim c = ColumnOf(column)
                    If c?.GridColumnCell IsNot Nothing AndAlso c.GridColumnCell.DataGridView Is Grid Then Grid.Rows(rowHandle).Cells(c.GridColumnCell.Index).Value = value
                End If
            End If
            Grid?.InvalidateRow(rowHandle)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, ColumnOf(column), value))
            RefreshFooter()
        End Sub

        Public Sub SetFocusedRowCellValue(column As Object, value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        Public Property FocusedColumn As GridColumn
            Get
                Dim g = Grid
                If g?.CurrentCell Is Nothing Then Return _lastColumn
                Return TryCast(g.Columns(g.CurrentCell.ColumnIndex).Tag, GridColumn)
            End Get
            Set(value As GridColumn)
                Dim g = Grid
                If g Is Nothing OrElse value?.GridColumnCell Is Nothing OrElse Not value.GridColumnCell.Visible Then _lastColumn = value : Return
                Dim r = If(g.CurrentCell Is Nothing, 0, g.CurrentCell.RowIndex)
                If r < g.Rows.Count Then g.CurrentCell = g.Rows(r).Cells(value.GridColumnCell.Index)
            End Set
        End Property

#End Region

#Region "Editing"

        Private _editor As BaseEdit, _editHandle As Integer, _editColumn As GridColumn

        ''' <summary>The editor open on the focused cell, made from the column's ColumnEdit, or Nothing.</summary>
        Public Overrides ReadOnly Property ActiveEditor As BaseEdit
            Get
                Return _editor
            End Get
        End Property

        ''' <summary>Opens an editor over the focused cell when the view and the column let it be edited.</summary>
        Public Sub ShowEditor()
            Dim g = Grid
            If g Is Nothing OrElse g.CurrentCell Is Nothing OrElse _editor IsNot Nothing Then Return
            Dim c = TryCast(g.Columns(g.CurrentCell.ColumnIndex).Tag, GridColumn)
            If Not CanEdit(c) OrElse TypeOf c.GridColumnCell Is DataGridViewCheckBoxColumn Then Return
            If g.CurrentRow.IsNewRow Then AddNewRow()
            _editHandle = FocusedRowHandle
            _editColumn = c
            Dim item = If(c.ColumnEdit, New RepositoryItemTextEdit)
            Dim editor = item.CreateEditor()
            editor.UseProperties(item)
            editor.EditValue = GetRowCellValue(_editHandle, c)
            editor.Bounds = g.GetCellDisplayRectangle(c.GridColumnCell.Index, g.CurrentCell.RowIndex, False)
            AddHandler editor.EditValueChanged, Sub(s, e) RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(_editHandle, _editColumn, DirectCast(s, BaseEdit).EditValue))
            AddHandler editor.KeyDown, AddressOf EditorKeyDown
            AddHandler editor.Leave, Sub(s, e) g.BeginInvoke(New MethodInvoker(Sub() If _editor Is s AndAlso Not _editor.HasFocus Then CloseEditor()))
            _editor = editor
            g.Controls.Add(editor)
            editor.Focus()
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            If e.Handled Then Return
            Select Case e.KeyCode
                Case Keys.Enter
                    CloseEditor()
                    If TypeOf Me Is GridView AndAlso DirectCast(Me, GridView).OptionsNavigation.EnterMoveNextColumn Then MoveNextColumn()
                    e.Handled = True
                Case Keys.Escape
                    HideEditor()
                    e.Handled = True
            End Select
        End Sub

        Private Sub MoveNextColumn()
            Dim g = Grid
            If g?.CurrentCell Is Nothing Then Return
            Dim shown = g.Columns.Cast(Of DataGridViewColumn)().Where(Function(x) x.Visible).OrderBy(Function(x) x.DisplayIndex).ToList()
            Dim i = shown.IndexOf(g.Columns(g.CurrentCell.ColumnIndex))
            If i >= 0 AndAlso i < shown.Count - 1 Then g.CurrentCell = g.Rows(g.CurrentCell.RowIndex).Cells(shown(i + 1).Index)
        End Sub

        ''' <summary>Closes the editor without keeping its value.</summary>
        Friend Sub HideEditor()
            Dim editor = _editor
            If editor Is Nothing Then Return
            _editor = Nothing
            Dim g = Grid
            If g IsNot Nothing Then
                Dim refocus = editor.ContainsFocus
                g.Controls.Remove(editor)
                If refocus Then g.Focus()
            End If
            editor.Dispose()
        End Sub

        ''' <summary>Writes the value of the open editor to its cell.</summary>
        Friend Sub PostEditor()
            If _editor Is Nothing Then
                Dim g = Grid
                If g IsNot Nothing AndAlso g.IsCurrentCellDirty Then g.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Return
            End If
            Dim value = _editor.EditValue
            Dim old = GetRowCellValue(_editHandle, _editColumn)
            If TypeOf value Is String AndAlso value = "" AndAlso Not TypeOf old Is String Then value = Nothing
            If Not Object.Equals(If(value, DBNull.Value), If(old, DBNull.Value)) Then SetRowCellValue(_editHandle, _editColumn, value)
        End Sub

        Friend Sub CloseEditor()
            PostEditor()
            HideEditor()
        End Sub

        Private Sub GridCellClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then ShowEditor()
        End Sub

        Private Sub GridKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.F2 Then ShowEditor() : e.Handled = True
        End Sub

        ''' <summary>Typing on a cell opens its editor with the typed character.</summary>
        Private Sub GridKeyPress(sender As Object, e As KeyPressEventArgs)
            If Char.IsControl(e.KeyChar) OrElse _editor IsNot Nothing Then Return
            ShowEditor()
            If _editor Is Nothing OrElse TypeOf _editor.Properties Is RepositoryItemLookUpEditBase Then Return
            _editor.Text = e.KeyChar
            _editor.Box.SelectionStart = 1
            e.Handled = True
        End Sub

        Private Sub GridScroll(sender As Object, e As ScrollEventArgs)
            CloseEditor()
        End Sub

        Private Sub GridCellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c = TryCast(Grid.Columns(e.ColumnIndex).Tag, GridColumn)
            TryCast(c?.ColumnEdit, RepositoryItemCheckEdit)?.RaiseCheckedChanged(Grid)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(e.RowIndex, c, Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
            RefreshFooter()
        End Sub

        ''' <summary>A check box cell keeps its new value at once.</summary>
        Private Sub GridDirtyStateChanged(sender As Object, e As EventArgs)
            Dim g = Grid
            If g Is Nothing OrElse Not g.IsCurrentCellDirty OrElse Not TypeOf g.CurrentCell Is DataGridViewCheckBoxCell Then Return
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(g.CurrentCell.RowIndex, TryCast(g.Columns(g.CurrentCell.ColumnIndex).Tag, GridColumn), g.CurrentCell.EditedFormattedValue))
            g.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Private Sub GridCurrentCellChanged(sender As Object, e As EventArgs)
            If _editor IsNot Nothing AndAlso (Grid.CurrentCell Is Nothing OrElse Grid.Columns(Grid.CurrentCell.ColumnIndex).Tag IsNot _editColumn OrElse Grid.CurrentCell.RowIndex <> _editHandle) Then CloseEditor()
            Dim now = FocusedColumn
            If now Is _lastColumn Then Return
            _lastColumn = now
            RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(now))
        End Sub

        ''' <summary>A cell shows its value through the column's lookup or display format.</summary>
        Private Sub GridCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c = TryCast(Grid.Columns(e.ColumnIndex).Tag, GridColumn)
            If c Is Nothing Then Return
            c.AppearanceCell.ApplyTo(e.CellStyle)
            If TypeOf Grid.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Return
            Dim lookup = TryCast(c.ColumnEdit, RepositoryItemLookUpEditBase)
            If lookup IsNot Nothing Then
                e.Value = If(lookup.GetDisplayValueByKeyValue(e.Value), "")
                e.FormattingApplied = True
            ElseIf c.DisplayFormat.FormatType <> FormatType.None Then
                e.Value = c.DisplayFormat.GetDisplayText(e.Value)
                e.FormattingApplied = True
            End If
        End Sub

#End Region

#Region "Selection"

        Public Function GetSelectedRows() As Integer()
            Dim g = Grid
            If g Is Nothing OrElse g.SelectedRows.Count = 0 Then
                Return If(FocusedRowHandle >= 0, {FocusedRowHandle}, New Integer() {})
            End If
            Return g.SelectedRows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Index).OrderBy(Function(i) i).ToArray()
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Function IsRowSelected(rowHandle As Integer) As Boolean
            Return GetSelectedRows().Contains(rowHandle)
        End Function

#End Region

        ''' <summary>Writes the shown columns and rows as an Excel 97 workbook.</summary>
        Public Overrides Sub ExportToXls(fileName As String)
            DevExpress.XtraPrinting.PrintData.ExportView(Me, fileName, False)
        End Sub

        ''' <summary>
        ''' The options argument is ignored here, so the workbook is written the same way whatever
        ''' options are passed; in DevExpress the export options shape the file that is written.
        ''' </summary>
        Public Sub ExportToXlsx(fileName As String, Optional options As Object = Nothing)
            DevExpress.XtraPrinting.PrintData.ExportView(Me, fileName, True)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        [Default]
        RowFocus
        CellFocus
    End Enum

    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
        CheckBoxRowSelect
    End Enum

    Public Class GridOptionsView
        Friend View As GridView
        Private _showFooter, _showIndicator As Boolean

        Private _columnAutoWidth As Boolean = True
        ''' <summary>
        ''' ShowGroupPanel is kept but never read, so no group panel is ever shown; in DevExpress,
        ''' True shows the panel above the column headers where columns are dragged to group the
        ''' rows.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowAutoFilterRow As Boolean
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default

        Public Sub New()
            _showIndicator = True
        End Sub

        ''' <summary>Columns share the grid's width; off, each keeps its own width.</summary>
        Public Property ColumnAutoWidth As Boolean
            Get
                Return _columnAutoWidth
            End Get
            Set(value As Boolean)
                _columnAutoWidth = value
                View?.ApplyOptions()
            End Set
        End Property

        Public Property ShowFooter As Boolean
            Get
                Return _showFooter
            End Get
            Set(value As Boolean)
                _showFooter = value
                View?.ApplyOptions()
            End Set
        End Property

        Public Property ShowIndicator As Boolean
            Get
                Return _showIndicator
            End Get
            Set(value As Boolean)
                _showIndicator = value
                View?.ApplyOptions()
            End Set
        End Property
    End Class

    Public Class GridOptionsBehavior
        Friend View As GridView
        Private _editable As Boolean = True, _readOnly, _allowAddRows As Boolean

        ''' <summary>
        ''' EditorShowMode is kept but never read; this stub opens the editor on any click on a
        ''' cell, on F2, or on typing a character, while DevExpress uses this setting to choose
        ''' whether a mouse down, a mouse up or a click opens the editor.
        ''' </summary>
        Public Property EditorShowMode As EditorShowMode = EditorShowMode.Default

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                View?.ApplyOptions()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                View?.ApplyOptions()
            End Set
        End Property

        Public Property AllowAddRows As DefaultBoolean
            Get
                Return If(_allowAddRows, DefaultBoolean.True, DefaultBoolean.False)
            End Get
            Set(value As DefaultBoolean)
                _allowAddRows = value = DefaultBoolean.True
                View?.ApplyOptions()
            End Set
        End Property
    End Class

    Public Class GridOptionsCustomization
        ''' <summary>
        ''' These three flags are kept but never read; this stub has no group panel and no column
        ''' filter buttons, while DevExpress uses AllowGroup, AllowSort and AllowFilter to decide
        ''' whether the user may group, sort or filter through the column headers.
        ''' </summary>
        Public Property AllowGroup As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridOptionsMenu
        ''' <summary>
        ''' Nothing reads these options and this stub opens no menu; in DevExpress, with
        ''' EnableFooterMenu on, a right-click on the footer opens a menu for changing a column's
        ''' summary.
        ''' </summary>
        Public Property EnableFooterMenu As Boolean = True
        Public Property ShowGroupSummaryEditorItem As Boolean
    End Class

    Public Class GridOptionsSelection
        Friend View As GridView
        Private _multiSelect As Boolean

        Public Property EnableAppearanceFocusedCell As Boolean = True
        ''' <summary>
        ''' MultiSelectMode is kept but never read, so selection is always by whole rows; in
        ''' DevExpress, CellSelect lets single cells be selected and CheckBoxRowSelect adds a column
        ''' of check boxes for selecting rows.
        ''' </summary>
        Public Property MultiSelectMode As GridMultiSelectMode = GridMultiSelectMode.RowSelect

        Public Property MultiSelect As Boolean
            Get
                Return _multiSelect
            End Get
            Set(value As Boolean)
                _multiSelect = value
                View?.ApplyOptions()
            End Set
        End Property
    End Class

    Public Class GridOptionsPrint
        Public Property EnableAppearanceEvenRow As Boolean
    End Class

    Public Class GridOptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
    End Class

    Public Class GridOptionsLayout
        Public Property Columns As New GridOptionsLayoutColumns
        Public Property StoreAllOptions As Boolean
    End Class

    Public Class GridOptionsLayoutColumns
        Public Property StoreAllOptions As Boolean
    End Class

    Public Class GridOptionsEditForm
        Public Property Visible As DefaultBoolean = DefaultBoolean.Default
    End Class

    ''' <summary>The appearances of the parts of a grid view.</summary>
    Public Class GridViewAppearances
        ''' <summary>
        ''' Of these appearances, ApplyOptions uses only Row and HeaderPanel, and PaintFooter uses
        ''' only the font of FooterPanel; the rest are kept but never applied. In DevExpress,
        ''' FocusedRow, FocusedCell, EvenRow, SelectedCell and the others change how those parts of
        ''' the grid are drawn.
        ''' </summary>
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property SelectedCell As New AppearanceObject
        Public ReadOnly Property RowHeaderArea As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
    End Class

    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New(rowHandle As Integer, column As GridColumn)
            Me.RowHandle = rowHandle
            Me.Column = column
        End Sub
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits RowObjectCustomDrawEventArgs
        Public ReadOnly Property Info As New Utils.Drawing.IndicatorObjectInfoArgs

        Public Sub New(rowHandle As Integer)
            MyBase.New(rowHandle)
            Info.IsRowIndicator = rowHandle >= 0
        End Sub
    End Class

    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)
    Public Delegate Sub RowIndicatorCustomDrawEventHandler(sender As Object, e As RowIndicatorCustomDrawEventArgs)
    Public Delegate Sub CustomSummaryEventHandler(sender As Object, e As CustomSummaryEventArgs)

    ''' <summary>A view of rows and columns with a footer of column summaries.</summary>
    Public Class GridView
        Inherits ColumnView

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property AppearancePrint As New GridViewAppearances
        Public ReadOnly Property OptionsView As New GridOptionsView With {.View = Me}
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior With {.View = Me}
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection With {.View = Me}
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsLayout As New GridOptionsLayout
        Public ReadOnly Property OptionsEditForm As New GridOptionsEditForm
        ''' <summary>
        ''' Group summaries are kept but never worked out or drawn, and neither is the
        ''' ShowInGroupColumnFooter column of a GridGroupSummaryItem; in DevExpress they are shown
        ''' in group rows or group footers.
        ''' </summary>
        Public ReadOnly Property GroupSummary As New GridSummaryItemCollection
        Public Property GroupPanelText As String = ""
        ''' <summary>
        ''' FocusRectStyle is kept but never read; in DevExpress it chooses whether a focus
        ''' rectangle is drawn around the focused row, around the focused cell, or in the default
        ''' way.
        ''' </summary>
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.Default
        Public Property IndicatorWidth As Integer = -1

        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
        Public Event CustomSummaryCalculate As CustomSummaryEventHandler

        Public Sub New()
            OptionsView.View = Me
            OptionsBehavior.View = Me
            OptionsSelection.View = Me
        End Sub

        Public Sub New(grid As GridControl)
            Me.New()
            GridControl = grid
        End Sub

        Friend Overrides Sub Attach(control As GridControl)
            MyBase.Attach(control)
            Dim g = control.Grid
            AddHandler g.CellFormatting, AddressOf GridStyleFormatting
            AddHandler g.RowPostPaint, AddressOf GridRowPostPaint
            ApplyOptions()
        End Sub

        Friend Overrides Sub Detach()
            Dim g = Grid
            If g IsNot Nothing Then
                RemoveHandler g.CellFormatting, AddressOf GridStyleFormatting
                RemoveHandler g.RowPostPaint, AddressOf GridRowPostPaint
            End If
            MyBase.Detach()
        End Sub

        Friend Overrides Sub ApplyOptions()
            Dim g = Grid
            If g Is Nothing Then Return
            For Each c In Columns
                If c.GridColumnCell IsNot Nothing Then c.GridColumnCell.ReadOnly = Not (TypeOf c.GridColumnCell Is DataGridViewCheckBoxColumn AndAlso CanEdit(c))
            Next
            g.AllowUserToAddRows = OptionsBehavior.AllowAddRows = DefaultBoolean.True AndAlso Editable
            g.AllowUserToDeleteRows = False
            g.MultiSelect = OptionsSelection.MultiSelect
            g.SelectionMode = If(OptionsBehavior.Editable, DataGridViewSelectionMode.RowHeaderSelect, DataGridViewSelectionMode.FullRowSelect)
            g.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            g.RowHeadersVisible = OptionsView.ShowIndicator
            g.RowHeadersWidth = If(IndicatorWidth > 0, IndicatorWidth, 40)
            Appearance.Row.ApplyTo(g.DefaultCellStyle)
            Appearance.HeaderPanel.ApplyTo(g.ColumnHeadersDefaultCellStyle)
            GridControl.Footer.Visible = OptionsView.ShowFooter
            RefreshFooter()
            LayoutFilterRow()
        End Sub

        ''' <summary>Lays a filter box over each shown column when ShowAutoFilterRow is on; typing filters the rows.</summary>
        Friend Sub LayoutFilterRow()
            Dim g = Grid
            If g Is Nothing Then Return
            Dim row = GridControl.FilterRow
            row.Visible = OptionsView.ShowAutoFilterRow
            Dim boxes = row.Controls.Cast(Of TextBox)().ToList()
            For Each c In Columns
                Dim column = c, cell = c.GridColumnCell
                Dim box = boxes.FirstOrDefault(Function(b) b.Tag Is column)
                Dim r = If(row.Visible AndAlso cell IsNot Nothing AndAlso cell.Visible AndAlso cell.DataGridView Is g AndAlso cell.Index >= 0 AndAlso cell.Index < g.Columns.Count, g.GetColumnDisplayRectangle(cell.Index, False), Rectangle.Empty)
                If r.Width = 0 Then
                    If box IsNot Nothing Then box.Dispose()
                    Continue For
                End If
                If box Is Nothing Then
                    box = New TextBox With {.Tag = column, .Text = column.AutoFilterText}
                    AddHandler box.TextChanged, Sub(s, e)
                                                    column.AutoFilterText = DirectCast(s, TextBox).Text
                                                    ApplyFilter()
                                                End Sub
                    row.Controls.Add(box)
                End If
                box.Bounds = New Rectangle(r.Left, 0, r.Width, row.Height)
            Next
        End Sub

        Friend Overrides ReadOnly Property Editable As Boolean
            Get
                Return OptionsBehavior.Editable AndAlso Not OptionsBehavior.ReadOnly AndAlso Not TypeOf GridControl?.Parent Is Editors.SearchEditLookUpPopup
            End Get
        End Property

        Private Sub GridStyleFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= RowCount Then Return
            Dim cs As New RowCellStyleEventArgs(e.RowIndex, TryCast(Grid.Columns(e.ColumnIndex).Tag, GridColumn))
            RaiseEvent RowCellStyle(Me, cs)
            cs.Appearance.ApplyTo(e.CellStyle)
        End Sub

        Private Sub GridRowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            Dim g = Grid
            If g Is Nothing OrElse Not g.RowHeadersVisible Then Return
            Dim bounds As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, g.RowHeadersWidth, e.RowBounds.Height)
            Dim a As New RowIndicatorCustomDrawEventArgs(e.RowIndex)
            RaiseEvent CustomDrawRowIndicator(Me, a)
            If a.Info.DisplayText <> "" Then
                TextRenderer.DrawText(e.Graphics, a.Info.DisplayText, g.RowHeadersDefaultCellStyle.Font, bounds, g.RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
            End If
        End Sub

#Region "Summaries"

        ''' <summary>The footer shows the summaries again.</summary>
        Friend Overrides Sub RefreshFooter()
            GridControl?.Footer.Invalidate()
        End Sub

        Private Function Calculate(item As GridSummaryItem) As Object
            Select Case item.SummaryType
                Case SummaryItemType.None
                    Return Nothing
                Case SummaryItemType.Count
                    Return RowCount
                Case SummaryItemType.Custom
                    Dim e As New CustomSummaryEventArgs With {.Item = item, .SummaryProcess = CustomSummaryProcess.Start}
                    RaiseEvent CustomSummaryCalculate(Me, e)
                    For h = 0 To RowCount - 1
                        e.SummaryProcess = CustomSummaryProcess.Calculate
                        e.RowHandle = h
                        e.FieldValue = GetRowCellValue(h, item.FieldName)
                        RaiseEvent CustomSummaryCalculate(Me, e)
                    Next
                    e.SummaryProcess = CustomSummaryProcess.Finalize
                    RaiseEvent CustomSummaryCalculate(Me, e)
                    Return e.TotalValue
            End Select
            Dim values As New List(Of Decimal)
            For h = 0 To RowCount - 1
                Dim v = GetRowCellValue(h, item.FieldName)
                If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v) Then values.Add(CDec(v))
            Next
            If values.Count = 0 Then Return If(item.SummaryType = SummaryItemType.Sum, CObj(0D), Nothing)
            Select Case item.SummaryType
                Case SummaryItemType.Sum : Return values.Sum()
                Case SummaryItemType.Min : Return values.Min()
                Case SummaryItemType.Max : Return values.Max()
                Case Else : Return values.Average()
            End Select
        End Function

        ''' <summary>Works out each shown column's summaries over the rows and draws them under the column.</summary>
        Friend Sub PaintFooter(g As Graphics)
            Dim grid = Me.Grid
            If grid Is Nothing Then Return
            Dim font = If(Appearance.FooterPanel.Options.UseFont AndAlso Appearance.FooterPanel.Font IsNot Nothing, Appearance.FooterPanel.Font, grid.Font)
            For Each c In Columns
                If c.GridColumnCell Is Nothing OrElse Not c.GridColumnCell.Visible OrElse c.GridColumnCell.DataGridView IsNot grid Then Continue For
                For Each item In c.Summary
                    If item.FieldName = "" Then item.FieldName = c.FieldName
                    item.SummaryValue = Calculate(item)
                Next
                Dim text = String.Join(" ", c.Summary.Select(Function(s) s.GetDisplayText()).Where(Function(s) s <> "").Distinct())
                If text = "" Then Continue For
                Dim r = grid.GetColumnDisplayRectangle(c.GridColumnCell.Index, False)
                If r.Width = 0 Then Continue For
                TextRenderer.DrawText(g, text, font, New Rectangle(r.Left, 2, r.Width, GridControl.Footer.Height - 4), SystemColors.ControlText, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

#End Region

        ''' <summary>
        ''' This stub's body is empty; Group only sorts the rows and no group rows exist, while in
        ''' DevExpress this method expands every group row of the view.
        ''' </summary>
        Public Sub ExpandAllGroups()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Editors

    ''' <summary>The content of a search lookup's popup: a find box ("teFind") over a grid showing the lookup's view.</summary>
    Public Class SearchEditLookUpPopup
        Inherits UserControl

        Private ReadOnly _view As GridView
        Friend ReadOnly FindBox As New XtraEditors.TextEdit With {.Name = "teFind", .Dock = DockStyle.Top}
        Private ReadOnly _grid As New GridControl With {.Dock = DockStyle.Fill}

        Public Event Chosen As Action(Of Integer)

        Public Sub New(view As GridView)
            _view = view
            Controls.Add(_grid)
            Controls.Add(FindBox)
            _grid.MainView = view
            AddHandler FindBox.EditValueChanged, Sub(s, e) Find(FindBox.Text, False)
            AddHandler _grid.Grid.CellClick, Sub(s, e) If e.RowIndex >= 0 Then RaiseEvent Chosen(e.RowIndex)
        End Sub

        ''' <summary>Shows the rows where a shown column holds the text.</summary>
        Public Sub Find(text As String, Optional showText As Boolean = True)
            If showText Then FindBox.Text = text
            Dim fields = _view.Columns.Where(Function(c) c.Visible AndAlso c.FieldName <> "").Select(Function(c) c.FieldName).ToList()
            Dim list = TryCast(_view.Rows.List, DataView)
            If list Is Nothing Then Return
            If text = "" OrElse fields.Count = 0 Then
                _view.Rows.RemoveFilter()
            Else
                _view.Rows.Filter = String.Join(" OR ", fields.Where(Function(f) list.Table.Columns.Contains(f)).Select(Function(f) ColumnView.LikeFilter(f, text, True)))
            End If
        End Sub
    End Class

End Namespace
