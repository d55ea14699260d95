' Stand-in for DevExpress.XtraPivotGrid on plain Windows Forms: a read-only grid that shows its
' DataSource pivoted by the fields' areas (row fields down, column fields across, data fields
' summed, counted or maximised in the cells), and prints or exports that table.

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.Data.PivotGrid

Namespace DevExpress.Data.PivotGrid

    ''' <summary>
    ''' Only Sum, Count and Max exist in this stub, while DevExpress's PivotSummaryType also has
    ''' Min, Average, StdDev, Var and others.
    ''' </summary>
    Public Enum PivotSummaryType
        Sum
        Count
        Max
    End Enum

End Namespace

Namespace DevExpress.XtraPivotGrid

    Public Enum PivotArea
        FilterArea
        RowArea
        ColumnArea
        DataArea
    End Enum

    ''' <summary>
    ''' This stub groups only by month, while DevExpress's PivotGroupInterval also offers year,
    ''' quarter, day, alphabetical and numeric intervals, among others.
    ''' </summary>
    Public Enum PivotGroupInterval
        [Default]
        DateMonth
    End Enum

    Public Enum PivotDataProcessingEngine
        [Default]
        Optimized
    End Enum

    Public Class PivotGridField
        Inherits Component

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property Area As PivotArea
        Public Property AreaIndex As Integer
        Public Property GroupInterval As PivotGroupInterval
        Public Property UnboundFieldName As String = ""
        Public Property SummaryType As PivotSummaryType

        Friend Function GroupValue(value As Object) As Object
            If GroupInterval = PivotGroupInterval.DateMonth AndAlso TypeOf value Is Date Then Return CDate(value).Month
            Return value
        End Function
    End Class

    Public Class PivotGridAppearances
        Public ReadOnly Property GrandTotalCell As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property RowHeaderArea As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property SelectedCell As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class PivotGridOptionsData
        Public Property DataProcessingEngine As PivotDataProcessingEngine
    End Class

    Public Class PivotGridOptionsView
        Friend Owner As PivotGridControl
        Private _columnTotals As Boolean = True
        Private _rowTotals As Boolean = True

        ''' <summary>A last row holding each column's total.</summary>
        Public Property ShowColumnGrandTotals As Boolean
            Get
                Return _columnTotals
            End Get
            Set(value As Boolean)
                _columnTotals = value
                Owner.RefreshData()
            End Set
        End Property

        ''' <summary>Last columns holding each row's total of each data field.</summary>
        Public Property ShowRowGrandTotals As Boolean
            Get
                Return _rowTotals
            End Get
            Set(value As Boolean)
                _rowTotals = value
                Owner.RefreshData()
            End Set
        End Property
    End Class

    Public Class PivotGridControl
        Inherits UserControl
        Implements ISupportInitialize, DevExpress.XtraPrinting.IPrintable

        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .RowHeadersVisible = False}
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _initializing As Boolean

        Public ReadOnly Property Fields As New List(Of PivotGridField)
        Public ReadOnly Property OptionsData As New PivotGridOptionsData
        Public ReadOnly Property OptionsView As New PivotGridOptionsView With {.Owner = Me}
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public ReadOnly Property Appearance As New PivotGridAppearances

        Public Sub New()
            Controls.Add(_grid)
        End Sub

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                RefreshData()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = value
                RefreshData()
            End Set
        End Property

        ''' <summary>Printing needs an installed printer.</summary>
        Public ReadOnly Property IsPrintingAvailable As Boolean
            Get
                ' This stub counts installed printers, while in DevExpress this property tells
                ' whether the XtraPrinting library is available, not whether a printer is
                ' installed.
                Return PrinterSettings.InstalledPrinters.Count > 0
            End Get
        End Property

        Public Sub Print()
            DevExpress.XtraPrinting.PrintData.Print(New DevExpress.XtraPrinting.PrintData.TableDocument({Text}, New List(Of DataTable) From {Summary()}, False, PaperKind.A4, New Margins(50, 50, 50, 50)))
        End Sub

        Friend Sub RefreshData()
            If _initializing Then Return
            _grid.DataSource = Summary()
        End Sub

        Private Function Keyed(fields As List(Of PivotGridField), props As PropertyDescriptorCollection, item As Object) As Object()
            Return fields.Select(Function(f) f.GroupValue(props.Find(f.FieldName, True)?.GetValue(item))).ToArray()
        End Function

        Private Shared Function KeyText(values As Object()) As String
            Return String.Join(" | ", values.Select(Function(v) If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())))
        End Function

        Private Shared Function CompareKeys(a As Object(), b As Object()) As Integer
            For i As Integer = 0 To a.Length - 1
                Dim x = If(IsDBNull(a(i)), Nothing, a(i)), y = If(IsDBNull(b(i)), Nothing, b(i))
                Dim c As Integer
                If x Is Nothing OrElse y Is Nothing OrElse x.GetType() IsNot y.GetType() Then
                    c = String.CompareOrdinal(If(x?.ToString(), ""), If(y?.ToString(), ""))
                Else
                    c = Comparer.Default.Compare(x, y)
                End If
                If c <> 0 Then Return c
            Next
            Return 0
        End Function

        ''' <summary>One summary of a data field over the records that fall in a cell.</summary>
        Private Class Cell
            Public Count As Integer
            Public Sum As Decimal
            Public Max As Object

            Public Sub Add(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then Return
                Count += 1
                If IsNumeric(value) Then Sum += CDec(value)
                If Max Is Nothing OrElse Comparer.Default.Compare(value, Max) > 0 Then Max = value
            End Sub

            Public Function Result(type As PivotSummaryType) As Object
                Select Case type
                    Case PivotSummaryType.Count : Return Count
                    Case PivotSummaryType.Max : Return If(Max, DBNull.Value)
                    Case Else : Return Sum
                End Select
            End Function
        End Class

        ''' <summary>The pivot of the data source: a row for each value of the row fields, a column for each value of the column fields and data field.</summary>
        Friend Function Summary() As DataTable
            Dim table As New DataTable
            Dim list As IList = TryCast(ListBindingHelper.GetList(_dataSource, _dataMember), IList)
            Dim inArea = Function(area As PivotArea) Fields.Where(Function(f) f.Area = area).OrderBy(Function(f) f.AreaIndex).ToList()
            Dim rowFields = inArea(PivotArea.RowArea), colFields = inArea(PivotArea.ColumnArea), dataFields = inArea(PivotArea.DataArea)
            For Each f In rowFields
                table.Columns.Add(f.FieldName, GetType(Object))
            Next
            If list Is Nothing OrElse dataFields.Count = 0 Then Return table
            Dim props As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(list)
            Dim rows As New Dictionary(Of String, Object()), cols As New Dictionary(Of String, Object())
            Dim cells As New Dictionary(Of String, Cell)
            Dim cellOf = Function(key As String)
                             If Not cells.ContainsKey(key) Then cells(key) = New Cell
                             Return cells(key)
                         End Function
            For Each item As Object In list
                Dim r = Keyed(rowFields, props, item), c = Keyed(colFields, props, item)
                Dim rk = KeyText(r), ck = KeyText(c)
                rows(rk) = r
                cols(ck) = c
                For Each f In dataFields
                    Dim value = props.Find(f.FieldName, True)?.GetValue(item)
                    For Each key In {rk & vbTab & ck, rk & vbTab & "*", "*" & vbTab & ck, "*" & vbTab & "*"}
                        cellOf(key & vbTab & f.FieldName).Add(value)
                    Next
                Next
            Next
            Dim rowKeys = rows.Values.ToList(), colKeys = cols.Values.ToList()
            rowKeys.Sort(AddressOf CompareKeys)
            colKeys.Sort(AddressOf CompareKeys)
            Dim columns As New List(Of String)
            For Each c In colKeys
                For Each f In dataFields
                    columns.Add(KeyText(c) & vbTab & f.FieldName)
                    table.Columns.Add(String.Join(" ", {KeyText(c), If(colFields.Count = 0 OrElse dataFields.Count > 1, f.FieldName, "")}.Where(Function(s) s <> "")), GetType(Object))
                Next
            Next
            If OptionsView.ShowRowGrandTotals AndAlso colFields.Count > 0 Then
                For Each f In dataFields
                    columns.Add("*" & vbTab & f.FieldName)
                    table.Columns.Add("Grand Total " & f.FieldName, GetType(Object))
                Next
            End If
            Dim summaryOf = Function(key As String, f As PivotGridField) If(cells.ContainsKey(key), cells(key).Result(f.SummaryType), DBNull.Value)
            Dim fieldOf = Function(column As String) dataFields.First(Function(f) f.FieldName = column.Substring(column.LastIndexOf(vbTab) + 1))
            Dim lines = rowKeys.Select(Function(r) KeyText(r)).ToList()
            If OptionsView.ShowColumnGrandTotals AndAlso rowFields.Count > 0 Then lines.Add("*")
            For Each rk In lines
                Dim values As New List(Of Object)
                If rk = "*" Then
                    values.Add("Grand Total")
                    values.AddRange(Enumerable.Repeat(Of Object)(Nothing, rowFields.Count - 1))
                Else
                    values.AddRange(rows(rk))
                End If
                values.AddRange(columns.Select(Function(column) summaryOf(rk & vbTab & column, fieldOf(column))))
                table.Rows.Add(values.ToArray())
            Next
            Return table
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RefreshData()
        End Sub
    End Class

End Namespace
