' The lookup dialogs, which are not in this repository. A screen sets the query in AppSettings
' (a SQL text or the name of a procedure), keeps the key that was typed, and opens a dialog. The
' dialog runs the query through DataAccess3, lists the rows under a search box that starts with
' that key, and hands the first column of the row picked (Enter, double-click or OK) back to the
' box or grid cell the screen opened it from.
Public MustInherit Class LookupScreen
    Inherits Form

    Friend ReadOnly SearchBox As New TextBox With {.Dock = DockStyle.Top}
    Friend ReadOnly ResultsGrid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Private ReadOnly _query, _key As Func(Of Object)
    Private ReadOnly _rows As New DataSet
    Private _target As Control

    Protected Sub New(query As Func(Of Object), key As Func(Of Object))
        _query = query
        _key = key
        Text = Me.GetType().Name
        Size = New Size(640, 420)
        StartPosition = FormStartPosition.CenterParent
        Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}
        AddHandler ok.Click, Sub() Pick()
        AcceptButton = ok
        Controls.AddRange({ResultsGrid, SearchBox, ok})
        AddHandler SearchBox.TextChanged, Sub() Filter()
        AddHandler SearchBox.KeyDown, AddressOf SearchBox_KeyDown
        AddHandler ResultsGrid.KeyDown, AddressOf ResultsGrid_KeyDown
        AddHandler ResultsGrid.CellDoubleClick, Sub() Pick()
    End Sub

    ' Each time the dialog opens it notes the box that had the focus, then runs the query again.
    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
        If Visible Then
            _target = FocusedBox(Me)
            _rows.Reset()
            Call New DataAccess3().FillDataSet(CStr(_query()), _rows)
            ResultsGrid.DataSource = _rows.Tables(0).DefaultView
            SearchBox.Text = CStr(_key())
            Filter()
            SearchBox.SelectionStart = SearchBox.TextLength
        End If
        MyBase.OnVisibleChanged(e)
    End Sub

    ' The box or grid that has the focus in the screen the dialog is opened from.
    Friend Shared Function FocusedBox(dialog As Form) As Control
        Dim caller As Form = Nothing
        For Each open As Form In Application.OpenForms
            If open IsNot dialog AndAlso Not open.IsMdiContainer AndAlso open.ContainsFocus Then caller = open
        Next
        Dim box As Control = caller
        Do While TypeOf box Is ContainerControl AndAlso Not TypeOf box Is UserControl AndAlso CType(box, ContainerControl).ActiveControl IsNot Nothing
            box = CType(box, ContainerControl).ActiveControl
        Loop
        Return If(box Is caller, Nothing, box)
    End Function

    ' Keeps the rows with the search text in any column.
    Private Sub Filter()
        Dim table As DataTable = _rows.Tables(0)
        Dim pattern As String = String.Concat(SearchBox.Text.Select(Function(c) If("*%[]".Contains(c), "[" & c & "]", If(c = "'"c, "''", CStr(c)))))
        table.DefaultView.RowFilter = If(pattern = "", "", String.Join(" OR ", table.Columns.Cast(Of DataColumn).Select(Function(c) "CONVERT([" & c.ColumnName.Replace("]", "\]") & "], 'System.String') LIKE '%" & pattern & "%'")))
    End Sub

    ' Enter picks the only row left, or moves to the list when there are several.
    Private Sub SearchBox_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If ResultsGrid.Rows.Count = 1 Then Pick() Else If ResultsGrid.Rows.Count > 1 Then ResultsGrid.Focus()
        End If
    End Sub

    Private Sub ResultsGrid_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pick()
        End If
    End Sub

    Private Sub Pick()
        Dim row As DataGridViewRow = If(ResultsGrid.CurrentRow, If(ResultsGrid.Rows.Count = 1, ResultsGrid.Rows(0), Nothing))
        If row Is Nothing Then Return
        HandBack(row.Cells(0).Value)
        DialogResult = DialogResult.OK
    End Sub

    Protected Overridable Sub HandBack(value As Object)
        HandBackTo(_target, value)
    End Sub

    ' A grid takes the value into its current cell, any other box as its text.
    Friend Shared Sub HandBackTo(target As Control, value As Object)
        Dim grid = TryCast(target, DataGridView)
        If grid IsNot Nothing Then
            If grid.CurrentCell IsNot Nothing Then grid.CurrentCell.Value = value
        ElseIf target IsNot Nothing Then
            target.Text = CStr(If(IsDBNull(value), "", value))
        End If
    End Sub
End Class

Public Class LookupDialog
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.LookupMode, Function() AppSettings.LookupSeed)
    End Sub
End Class

Public Class ItemLookupForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.LookupSource, Function() AppSettings.FirstKeyChar)
    End Sub
End Class

Public Class GroupLookupForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.LookupFilter, Function() AppSettings.FirstKeyChar)
    End Sub
End Class

Public Class HelpForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.TextValue, Function() AppSettings.DummyVar)
    End Sub
End Class

Public Class AddressLookupForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.HelpValue, Function() AppSettings.DummyVar)
    End Sub
End Class

Public Class SearchLookupForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.SearchTable, Function() AppSettings.TypedKey)
    End Sub
End Class

' Its screen opens it only while LookupResult is empty, so the pick is kept there as well.
Public Class HelpLookupForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.HelpTable, Function() AppSettings.TypedKey)
    End Sub

    Protected Overrides Sub HandBack(value As Object)
        MyBase.HandBack(value)
        AppSettings.LookupResult = CStr(If(IsDBNull(value), "", value))
    End Sub
End Class

Public Class ItemSearchForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.ItemSearchSource, Function() AppSettings.SearchKey)
    End Sub
End Class

Public Class NhanKhachHang
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.CustomerSearchSource, Function() AppSettings.SearchKey)
    End Sub
End Class

Public Class ReferenceSearchForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.ReferenceSearchSource, Function() AppSettings.SearchKey)
    End Sub
End Class

Public Class CatalogSearchForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.Mode, Function() AppSettings.SearchText)
    End Sub
End Class

Public Class NumberSearchForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.SearchKind, Function() AppSettings.SearchText)
    End Sub
End Class

Public Class PersonSearchForm
    Inherits NumberSearchForm
End Class

Public Class HelpNavigator
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.LookupMode, Function() AppSettings.SearchText)
    End Sub
End Class

Public Class AgencyLookupForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.LookupProcedure, Function() AppSettings.SearchChar)
    End Sub
End Class

Public Class DriverLookupForm
    Inherits AgencyLookupForm
End Class

Public Class List_Data_Master
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.StTitle, Function() AppSettings.CariWord)
    End Sub
End Class

Public Class PickerFormA
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.SearchField, Function() AppSettings.FirstKey)
    End Sub
End Class

Public Class PickerFormB
    Inherits PickerFormA
End Class

Public Class cisv
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.bvyj, Function() AppSettings.LookupStartText)
    End Sub
End Class

Public Class citf
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.bvyi, Function() AppSettings.LookupStartText)
    End Sub
End Class

' Its screen opens it only while SelectedAssetId is empty, so the pick is kept there as well.
Public Class AssetLookupForm
    Inherits LookupScreen
    Public Sub New()
        MyBase.New(Function() AppSettings.LookupCaller, Function() "")
    End Sub

    Protected Overrides Sub HandBack(value As Object)
        MyBase.HandBack(value)
        AppSettings.SelectedAssetId = CStr(If(IsDBNull(value), "", value))
    End Sub
End Class
