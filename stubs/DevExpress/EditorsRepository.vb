' Stand-in for DevExpress.XtraEditors.Controls and DevExpress.XtraEditors.Repository, written from the program's callers
' on plain Windows Forms (see the README's Stand-ins section). A repository item holds an editor's settings, for an
' editor on a form or for a grid column; lookup items read their DataSource through the list binding of .NET.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Controls

    ''' <summary>
    ''' Only Glyph and Combo exist in this stub, while DevExpress's ButtonPredefines also has kinds
    ''' such as Ellipsis, Close, Search and Delete.
    ''' </summary>
    Public Enum ButtonPredefines
        Glyph
        Combo
    End Enum

    ''' <summary>
    ''' This stub lacks the Flat and UltraFlat members of DevExpress's BorderStyles.
    ''' </summary>
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        HotFlat
        Style3D
        Office2003
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Class EditorButtonImageOptions
        Public Property Image As Image
        Public ReadOnly Property ImageUri As New ImageUri
    End Class

    Public Class ImageUri
        Public Property Uri As String = ""
    End Class

    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Glyph
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property IsLeft As Boolean
        Public Property ImageOptions As New EditorButtonImageOptions
        Public Property Shortcut As KeyShortcut

        Public Sub New()
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean, imageOptions As EditorButtonImageOptions, Optional shortcut As KeyShortcut = Nothing)
            Me.Kind = kind
            Me.Caption = caption
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            Me.IsLeft = isLeft
            Me.ImageOptions = imageOptions
            Me.Shortcut = shortcut
        End Sub

        ''' <summary>The position of the button in its collection.</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return If(Collection Is Nothing, -1, Collection.IndexOf(Me))
            End Get
        End Property

        Friend Collection As EditorButtonCollection
    End Class

    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)

        Friend Changed As Action

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            item.Collection = Me
            MyBase.InsertItem(index, item)
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed?.Invoke()
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class PopupFilterEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' This is plain text in this stub, while in DevExpress the PopupFilter event's Criteria is
        ''' a CriteriaOperator.
        ''' </summary>
        Public Property Criteria As String
    End Class

    ''' <summary>
    ''' These arguments carry nothing in this stub, while DevExpress's ProcessNewValueEventArgs has
    ''' DisplayValue and Handled, so a handler here can neither read nor accept the typed value.
    ''' </summary>
    Public Class ProcessNewValueEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>A column of a lookup's popup list.</summary>
    Public Class LookUpColumnInfo
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer = 20
        Public Property Visible As Boolean = True
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Public Property Alignment As HorzAlignment

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String, caption As String)
            Me.FieldName = fieldName
            Me.Caption = caption
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String, visible As Boolean, alignment As HorzAlignment)
            Me.New(fieldName, caption)
            Me.Width = width
            Me.FormatType = formatType
            Me.FormatString = formatString
            Me.Visible = visible
            Me.Alignment = alignment
        End Sub
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits Collection(Of LookUpColumnInfo)

        ''' <summary>The column of a field, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As LookUpColumnInfo
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Sub AddRange(columns As LookUpColumnInfo())
            For Each c In columns
                Add(c)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of an editor, shared by an editor on a form and the cells of a grid column.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private _readOnly As Boolean
        Friend Owner As BaseEdit

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Property NullText As String = ""
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public Property AutoHeight As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public Property Name As String = ""
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default

        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event EditValueChanged As EventHandler
        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event Validating As CancelEventHandler

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                Changed()
            End Set
        End Property

        ''' <summary>Passes a change of settings on to the editor that holds them.</summary>
        Protected Sub Changed()
            Owner?.RefreshProperties()
        End Sub

        Friend Sub RaiseKeyDown(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(sender, e)
        End Sub

        Friend Sub RaiseKeyPress(sender As Object, e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub

        Friend Sub RaiseEditValueChanged(sender As Object)
            RaiseEvent EditValueChanged(sender, EventArgs.Empty)
        End Sub

        Friend Sub RaiseEnter(sender As Object)
            RaiseEvent Enter(sender, EventArgs.Empty)
        End Sub

        Friend Sub RaiseLeave(sender As Object)
            RaiseEvent Leave(sender, EventArgs.Empty)
        End Sub

        Friend Sub RaiseValidating(sender As Object, e As CancelEventArgs)
            RaiseEvent Validating(sender, e)
        End Sub

        ''' <summary>A new editor that uses these settings (a grid cell's editor).</summary>
        Friend Overridable Function CreateEditor() As BaseEdit
            Return New BaseEdit
        End Function

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, so each change to ReadOnly, TextEditStyle
        ''' or Buttons reaches the owning editor at once, whereas DevExpress defers such changes
        ''' while the item is initializing.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public ReadOnly Property Mask As New MaskProperties
        Public Property MaxLength As Integer
        Public Property CharacterCasing As CharacterCasing

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New TextEdit
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private _textEditStyle As TextEditStyles

        Public ReadOnly Property Buttons As New EditorButtonCollection With {.Changed = AddressOf Changed}

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(value As TextEditStyles)
                _textEditStyle = value
                Changed()
            End Set
        End Property

        Friend Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New ButtonEdit
        End Function
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Public Property PopupSizeable As Boolean = True

        Public Event Popup As EventHandler

        Friend Sub RaisePopup(sender As Object)
            RaiseEvent Popup(sender, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit
        Public Property MinValue As Date
        Public Property MaxValue As Date

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New DateEdit
        End Function
    End Class

    ''' <summary>The list settings of a lookup and the reading of its items.</summary>
    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBase

        Private _dataSource As Object
        Private _displayMember As String = "", _valueMember As String = ""

        Public ReadOnly Property AppearanceDropDown As New AppearanceObject
        Public ReadOnly Property AppearanceDropDownHeader As New AppearanceObject
        Public Property PopupWidth As Integer
        Public Property PopupFilterMode As PopupFilterMode = PopupFilterMode.Default

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                OnDataChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(value As String)
                _displayMember = If(value, "")
                OnDataChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = If(value, "")
                OnDataChanged()
            End Set
        End Property

        Protected Overridable Sub OnDataChanged()
            TryCast(Owner, LookUpEditBase)?.DataChanged()
        End Sub

        Private Function List() As IList
            If _dataSource Is Nothing Then Return Nothing
            Return ListBindingHelper.GetList(_dataSource, Nothing)
        End Function

        Friend ReadOnly Property ItemCount As Integer
            Get
                Dim l = List()
                Return If(l Is Nothing, 0, l.Count)
            End Get
        End Property

        ''' <summary>A field of the item at the index; the item itself when no field is named.</summary>
        Public Function GetDataSourceValue(fieldName As String, index As Integer) As Object
            Dim l = List()
            If l Is Nothing OrElse index < 0 OrElse index >= l.Count Then Return Nothing
            If String.IsNullOrEmpty(fieldName) Then Return l(index)
            Dim p = ListBindingHelper.GetListItemProperties(l).Find(fieldName, True)
            Return If(p Is Nothing, Nothing, p.GetValue(l(index)))
        End Function

        ''' <summary>The index of the item whose ValueMember equals the value, or -1.</summary>
        Friend Function FindIndex(value As Object) As Integer
            If value Is Nothing OrElse IsDBNull(value) Then Return -1
            For i = 0 To ItemCount - 1
                If ValuesEqual(GetDataSourceValue(ValueMember, i), value) Then Return i
            Next
            Return -1
        End Function

        Friend Function GetDisplayValueByKeyValue(value As Object) As Object
            Dim i = FindIndex(value)
            Return If(i < 0, Nothing, GetDataSourceValue(DisplayMember, i))
        End Function

        ''' <summary>Equal values, also when one is a number or text of another type.</summary>
        Friend Shared Function ValuesEqual(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) OrElse b Is Nothing OrElse IsDBNull(b) Then Return False
            If a.Equals(b) Then Return True
            If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDec(a) = CDec(b)
            Return String.Equals(Convert.ToString(a).Trim(), Convert.ToString(b).Trim(), StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase

        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
        Public Property AutoSearchColumnIndex As Integer
        Public Property PopupFormWidth As Integer

        Public Event PopupFilter As EventHandler(Of PopupFilterEventArgs)

        Friend Sub RaisePopupFilter(sender As Object, e As PopupFilterEventArgs)
            RaiseEvent PopupFilter(sender, e)
        End Sub

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New LookUpEdit
        End Function

        ''' <summary>One column for each field of the DataSource.</summary>
        Public Sub PopulateColumns()
            Columns.Clear()
            If DataSource Is Nothing Then Return
            For Each p As PropertyDescriptor In ListBindingHelper.GetListItemProperties(DataSource)
                Columns.Add(New LookUpColumnInfo(p.Name, p.Name))
            Next
        End Sub
    End Class

    ''' <summary>A lookup whose popup is a grid view over the items.</summary>
    Public Class RepositoryItemGridLookUpEditBase
        Inherits RepositoryItemLookUpEditBase

        Private _view As New XtraGrid.Views.Grid.GridView
        Public Property PopupFormWidth As Integer
        Public Property PopupFindMode As FindMode = FindMode.Default

        Public Property View As XtraGrid.Views.Grid.GridView
            Get
                Return _view
            End Get
            Set(value As XtraGrid.Views.Grid.GridView)
                _view = value
                OnDataChanged()
            End Set
        End Property

        ''' <summary>The view reads the items through a DataView of its own, so that its find filter leaves the list alone.</summary>
        Protected Overrides Sub OnDataChanged()
            Dim dv = TryCast(DataSource, DataView), table = TryCast(DataSource, DataTable)
            View.SetDataSource(If(dv IsNot Nothing, New DataView(dv.Table, dv.RowFilter, dv.Sort, dv.RowStateFilter), If(table IsNot Nothing, New DataView(table), DataSource)))
            MyBase.OnDataChanged()
        End Sub

        Public Sub PopulateViewColumns()
            View.PopulateColumns()
        End Sub
    End Class

    Public Class RepositoryItemSearchLookUpEdit
        Inherits RepositoryItemGridLookUpEditBase

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New SearchLookUpEdit
        End Function
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemLookUpEditBase

        Friend ReadOnly SeparatorChar As Char = ","c
        Public Property IncrementalSearch As Boolean

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New CheckedComboBoxEdit
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Event CheckedChanged As EventHandler

        Friend Sub RaiseCheckedChanged(sender As Object)
            RaiseEvent CheckedChanged(sender, EventArgs.Empty)
        End Sub
    End Class

End Namespace
