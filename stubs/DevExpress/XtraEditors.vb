' Stand-in for the DevExpress.XtraEditors namespaces (editors, buttons, panels, popups), written from the program's
' callers on plain Windows Forms (see the README's Stand-ins section). Editors keep and return their EditValue and
' Text; lookups list their DataSource by DisplayMember and return the ValueMember. Style-only settings are kept.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Win
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum PopupFilterMode
        [Default]
        StartsWith
        Contains
    End Enum

    Public Enum FindMode
        [Default]
        Always
        FindClick
    End Enum

    Public Enum ImageLocation
        [Default]
        TopLeft
        TopCenter
        MiddleLeft
        MiddleCenter
    End Enum

    ''' <summary>Image settings of a button.</summary>
    Public Class SimpleButtonImageOptions
        Public Property Image As Image
        Public Property Location As ImageLocation = ImageLocation.Default
    End Class

    Public Class BaseButton
        Inherits Button

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Property AllowFocus As Boolean = True
        Public Property ButtonStyle As BorderStyles = BorderStyles.Default

        Protected Overrides Sub OnCreateControl()
            Appearance.ApplyTo(Me)
            MyBase.OnCreateControl()
        End Sub
    End Class

    ''' <summary>A push button; its ImageOptions.Image is shown beside the text.</summary>
    Public Class SimpleButton
        Inherits BaseButton

        Public ReadOnly Property ImageOptions As New SimpleButtonImageOptions

        Protected Overrides Sub OnCreateControl()
            If ImageOptions.Image IsNot Nothing Then
                Image = ImageOptions.Image
                ImageAlign = If(ImageOptions.Location = ImageLocation.MiddleCenter OrElse ImageOptions.Location = ImageLocation.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft)
                TextImageRelation = If(Text = "", TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
            End If
            MyBase.OnCreateControl()
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Shadows Property BorderStyle As BorderStyles = BorderStyles.Default

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraScrollableControl
        Inherits Panel

        Public Sub New()
            AutoScroll = True
        End Sub
    End Class

    ''' <summary>Two panels with a splitter; Horizontal = False stacks them top and bottom.</summary>
    Public Class SplitContainerControl
        Inherits SplitContainer

        Public Property Horizontal As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(value As Boolean)
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                Try
                    SplitterDistance = value
                Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ArgumentOutOfRangeException
                End Try
            End Set
        End Property
    End Class

    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
            ' Shows the standard Windows Forms message box with the same arguments. DevExpress's
            ' XtraMessageBox draws its own dialog in the application's skin instead, so the look
            ' differs, but the returned DialogResult is used the same way.
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function
    End Class

    ''' <summary>
    ''' The base of the editors: a box that holds an EditValue and shows it as text. Key, mouse and focus events of the
    ''' inner text box are raised as the editor's own.
    ''' </summary>
    Public Class BaseEdit
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly Box As New TextBox With {.Dock = DockStyle.Fill, .BorderStyle = Windows.Forms.BorderStyle.FixedSingle}
        Private _properties As RepositoryItem
        Protected _editValue As Object
        Private _settingText As Boolean

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            Controls.Add(Box)
            AddHandler Box.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Box.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler Box.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler Box.Click, Sub(s, e) OnClick(e)
            AddHandler Box.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler Box.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler Box.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler Box.TextChanged, AddressOf BoxTextChanged
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 22)
            End Get
        End Property

        Protected Overridable Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties As RepositoryItem
            Get
                If _properties Is Nothing Then
                    _properties = CreateProperties()
                    _properties.Owner = Me
                End If
                Return _properties
            End Get
        End Property

        ''' <summary>Makes the editor use shared settings (a grid column's ColumnEdit).</summary>
        Friend Sub UseProperties(item As RepositoryItem)
            _properties = item
            item.Owner = Me
        End Sub

        Public Property EnterMoveNextControl As Boolean

        Public Overridable Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Same(value, _editValue) Then Return
                _editValue = value
                ShowValue()
                OnEditValueChanged()
            End Set
        End Property

        Protected Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            Properties.RaiseEditValueChanged(Me)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            Properties.RaiseEnter(Me)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            Properties.RaiseLeave(Me)
        End Sub

        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            MyBase.OnValidating(e)
            Properties.RaiseValidating(Me, e)
        End Sub

        ''' <summary>Puts the text of the EditValue in the box.</summary>
        Protected Overridable Sub ShowValue()
            SetBoxText(GetDisplayText(_editValue))
        End Sub

        Protected Overridable Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return Properties.NullText
            Return Properties.DisplayFormat.GetDisplayText(value)
        End Function

        Protected Sub SetBoxText(text As String)
            _settingText = True
            Try
                Box.Text = text
            Finally
                _settingText = False
            End Try
        End Sub

        Private Sub BoxTextChanged(sender As Object, e As EventArgs)
            OnTextChanged(e)
            If Not _settingText Then OnTextTyped()
        End Sub

        ''' <summary>The user typed in the box: the text becomes the EditValue.</summary>
        Protected Overridable Sub OnTextTyped()
            _editValue = Box.Text
            OnEditValueChanged()
        End Sub

        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                EditValue = ValueOfText(value)
                ShowValue()
            End Set
        End Property

        ''' <summary>The EditValue that a text set on the editor stands for.</summary>
        Protected Overridable Function ValueOfText(text As String) As Object
            Return text
        End Function

        Public Shadows Property TabStop As Boolean
            Get
                Return Box.TabStop
            End Get
            Set(value As Boolean)
                Box.TabStop = value
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return Box.Focus()
        End Function

        ''' <summary>True while the focus is in the editor.</summary>
        Friend Overridable ReadOnly Property HasFocus As Boolean
            Get
                Return ContainsFocus
            End Get
        End Property

        ''' <summary>Sets the EditValue as the user would.</summary>
        Public Sub SetEditValue(value As Object)
            EditValue = value
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Box.Focus()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Properties.RaiseKeyDown(Me, e)
            If Not e.Handled AndAlso e.KeyCode = Keys.Enter AndAlso EnterMoveNextControl Then
                Dim f = FindForm()
                If f IsNot Nothing Then f.SelectNextControl(Box, True, True, True, True)
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Properties.RaiseKeyPress(Me, e)
            If e.KeyChar = ChrW(13) AndAlso EnterMoveNextControl Then e.Handled = True
        End Sub

        Protected Overrides Sub OnCreateControl()
            Properties.Appearance.ApplyTo(Box)
            RefreshProperties()
            MyBase.OnCreateControl()
        End Sub

        ''' <summary>Puts the settings of Properties on the inner controls.</summary>
        Friend Overridable Sub RefreshProperties()
            Box.ReadOnly = Properties.ReadOnly
            Dim t = TryCast(Properties, RepositoryItemTextEdit)
            If t IsNot Nothing AndAlso t.MaxLength > 0 Then Box.MaxLength = t.MaxLength
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Box.Enabled = Enabled
        End Sub

        Protected Shared Function Same(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) Then Return b Is Nothing OrElse IsDBNull(b)
            If b Is Nothing OrElse IsDBNull(b) Then Return False
            Return a.Equals(b)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits BaseEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        ''' <summary>The text box inside the editor.</summary>
        Public ReadOnly Property MaskBox As TextBox
            Get
                Return Box
            End Get
        End Property

        Public Property SelectionStart As Integer
            Get
                Return Box.SelectionStart
            End Get
            Set(value As Integer)
                Box.SelectionStart = value
            End Set
        End Property

        Friend Overrides Sub RefreshProperties()
            MyBase.RefreshProperties()
            Box.CharacterCasing = Properties.CharacterCasing
        End Sub
    End Class

    ''' <summary>A text editor with buttons on its right; a button or its shortcut key raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Private ReadOnly _buttonPanel As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False, .Margin = Padding.Empty}

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            Controls.Add(_buttonPanel)
            Controls.SetChildIndex(_buttonPanel, 1)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Friend Overrides Sub RefreshProperties()
            MyBase.RefreshProperties()
            _buttonPanel.Controls.Clear()
            For Each b As EditorButton In Properties.Buttons
                If Not b.Visible Then Continue For
                Dim btn As New Button With {.Width = If(b.Width > 0, b.Width, 20), .Height = Height, .Margin = Padding.Empty, .TabStop = False, .Enabled = b.Enabled, .Text = If(b.Caption <> "", b.Caption, If(b.Kind = ButtonPredefines.Combo, "▾", "…")), .Tag = b}
                If b.ImageOptions.Image IsNot Nothing Then btn.Image = b.ImageOptions.Image : btn.Text = ""
                AddHandler btn.Click, Sub(s, e) PressButton(DirectCast(DirectCast(s, Button).Tag, EditorButton))
                _buttonPanel.Controls.Add(btn)
            Next
            Box.Enabled = Enabled AndAlso Properties.TextEditStyle <> TextEditStyles.DisableTextEditor
            Box.Visible = Properties.TextEditStyle <> TextEditStyles.HideTextEditor
        End Sub

        Public Sub PerformClick(button As EditorButton)
            PressButton(button)
        End Sub

        Protected Overridable Sub PressButton(button As EditorButton)
            If Not Enabled Then Return
            Box.Focus()
            Dim e As New ButtonPressedEventArgs(button)
            RaiseEvent ButtonClick(Me, e)
            Properties.RaiseButtonClick(Me, e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            For Each b As EditorButton In Properties.Buttons
                If b.Shortcut IsNot Nothing AndAlso b.Shortcut.Key = e.KeyData Then
                    PressButton(b)
                    e.Handled = True
                    Return
                End If
            Next
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>A button editor that opens a popup window under itself (Combo button, F4 or Alt+Down).</summary>
    Public Class PopupBaseEdit
        Inherits ButtonEdit
        Implements IPopupControl

        Private _popup As PopupBaseForm

        Public Event Popup As EventHandler

        Public ReadOnly Property PopupWindow As Control Implements IPopupControl.PopupWindow
            Get
                Return _popup
            End Get
        End Property

        Friend ReadOnly Property IsPopupOpen As Boolean
            Get
                Return _popup IsNot Nothing AndAlso _popup.Visible
            End Get
        End Property

        ''' <summary>The control shown in the popup window.</summary>
        Protected Overridable Function CreatePopupContent() As Control
            Return New Panel
        End Function

        ''' <summary>Called each time the popup opens, to fill its content.</summary>
        Protected Overridable Sub FillPopup(content As Control)
        End Sub

        Protected Overridable Function PopupSize(content As Control) As Size
            Return New Size(Math.Max(Width, 200), 200)
        End Function

        ''' <summary>Shows the popup on the editor's form, under the editor (or over it when there is no room below).</summary>
        Public Sub ShowPopup()
            Dim host = FindForm()
            If IsPopupOpen OrElse host Is Nothing OrElse Not Enabled OrElse Properties.ReadOnly Then Return
            If _popup Is Nothing Then
                _popup = New PopupBaseForm
                Dim content = CreatePopupContent()
                content.Dock = DockStyle.Fill
                AddHandler content.KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then ClosePopup()
                _popup.Controls.Add(content)
            End If
            ' The popup here is a panel placed inside the editor's form, not a window of its own.
            ' It is therefore clipped to the form's client area, and the next lines move it above
            ' the editor when it would run off the bottom. DevExpress opens its popup as a
            ' separate top-level window, which can reach past the edges of the form.
            If _popup.Parent IsNot host Then host.Controls.Add(_popup)
            Dim inner = _popup.Controls(0)
            Dim size = PopupSize(inner)
            Dim place = host.PointToClient(PointToScreen(New Point(0, Height)))
            If place.Y + size.Height > host.ClientSize.Height Then place.Y = Math.Max(0, place.Y - Height - size.Height)
            _popup.Bounds = New Rectangle(place, size)
            _popup.Visible = True
            _popup.BringToFront()
            FillPopup(inner)
            RaiseEvent Popup(Me, EventArgs.Empty)
            TryCast(MyBase.Properties, RepositoryItemPopupBase)?.RaisePopup(Me)
        End Sub

        Public Sub ClosePopup()
            If Not IsPopupOpen Then Return
            _popup.Visible = False
            Box.Focus()
        End Sub

        ''' <summary>True while the focus is in the editor or its popup.</summary>
        Friend Overrides ReadOnly Property HasFocus As Boolean
            Get
                Return ContainsFocus OrElse (_popup IsNot Nothing AndAlso _popup.ContainsFocus)
            End Get
        End Property

        Protected Overrides Sub PressButton(button As EditorButton)
            If button.Kind = ButtonPredefines.Combo Then
                Box.Focus()
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
            Else
                MyBase.PressButton(button)
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.F4 OrElse (e.KeyCode = Keys.Down AndAlso e.Alt) Then
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
                e.Handled = True
                Return
            End If
            If IsPopupOpen Then
                If e.KeyCode = Keys.Escape Then ClosePopup() : e.Handled = True : Return
                If PopupKey(_popup.Controls(0), e) Then e.Handled = True : Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>A key pressed in the box while the popup is open; True when the popup used it.</summary>
        Protected Overridable Function PopupKey(content As Control, e As KeyEventArgs) As Boolean
            Return False
        End Function

        ''' <summary>The popup closes once the focus has left both the editor and the popup.</summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            If IsPopupOpen Then BeginInvoke(New MethodInvoker(Sub() If Not HasFocus AndAlso IsPopupOpen Then _popup.Visible = False))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _popup?.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A date editor: EditValue and DateTime hold the date; the popup is a month calendar.</summary>
    Public Class DateEdit
        Inherits PopupBaseEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Public Property DateTime As Date
            Get
                Return If(TypeOf _editValue Is Date, CDate(_editValue), Date.MinValue)
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                If TypeOf value Is String AndAlso IsDate(value) Then value = CDate(value)
                MyBase.EditValue = value
            End Set
        End Property

        Protected Overrides Function GetDisplayText(value As Object) As String
            If TypeOf value Is Date Then
                Dim f = Properties.DisplayFormat.FormatString
                If f = "" AndAlso Properties.Mask.UseMaskAsDisplayFormat Then f = Properties.Mask.EditMask
                Return CDate(value).ToString(If(f = "", "d", f))
            End If
            Return MyBase.GetDisplayText(value)
        End Function

        ''' <summary>Typed text becomes a date once it reads as one.</summary>
        Protected Overrides Sub OnTextTyped()
            If IsDate(Box.Text) Then
                _editValue = CDate(Box.Text)
                OnEditValueChanged()
            ElseIf Box.Text = "" Then
                _editValue = Nothing
                OnEditValueChanged()
            End If
        End Sub

        Protected Overrides Function CreatePopupContent() As Control
            Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
            AddHandler cal.DateSelected, Sub(s, e)
                                             EditValue = e.Start.Date
                                             ClosePopup()
                                         End Sub
            Return cal
        End Function

        Protected Overrides Sub FillPopup(content As Control)
            content.Dock = DockStyle.None
            If TypeOf _editValue Is Date Then DirectCast(content, MonthCalendar).SetDate(CDate(_editValue))
        End Sub

        Protected Overrides Function PopupSize(content As Control) As Size
            Return New Size(Math.Max(content.Width, 230), Math.Max(content.Height, 180))
        End Function

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            ShowValue()
        End Sub
    End Class

    ''' <summary>
    ''' The base of the lookups: EditValue is the ValueMember of the chosen item of Properties.DataSource, and the box
    ''' shows its DisplayMember. Typing filters the popup list; Enter or a click chooses.
    ''' </summary>
    Public Class LookUpEditBase
        Inherits PopupBaseEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemLookUpEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEditBase
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemLookUpEditBase)
            End Get
        End Property

        Protected Overrides Function GetDisplayText(value As Object) As String
            Dim i = Properties.FindIndex(value)
            If i < 0 Then Return If(value Is Nothing OrElse IsDBNull(value), Properties.NullText, "")
            Return Convert.ToString(Properties.GetDataSourceValue(Properties.DisplayMember, i))
        End Function

        ''' <summary>The list changed: show the EditValue's item again.</summary>
        Friend Sub DataChanged()
            ShowValue()
        End Sub

        ''' <summary>The value of the item shown as the text (or whose value it is), or Nothing.</summary>
        Protected Overrides Function ValueOfText(text As String) As Object
            For i = 0 To Properties.ItemCount - 1
                If String.Equals(Convert.ToString(Properties.GetDataSourceValue(Properties.DisplayMember, i)), text, StringComparison.CurrentCultureIgnoreCase) Then Return Properties.GetDataSourceValue(Properties.ValueMember, i)
            Next
            Dim index = Properties.FindIndex(text)
            Return If(index < 0, Nothing, Properties.GetDataSourceValue(Properties.ValueMember, index))
        End Function

        Public Property ItemIndex As Integer
            Get
                Return Properties.FindIndex(_editValue)
            End Get
            Set(value As Integer)
                EditValue = If(value < 0, Nothing, Properties.GetDataSourceValue(Properties.ValueMember, value))
            End Set
        End Property

        ''' <summary>A field of the chosen item.</summary>
        Public Function GetColumnValue(fieldName As String) As Object
            Dim i = ItemIndex
            Return If(i < 0, Nothing, Properties.GetDataSourceValue(fieldName, i))
        End Function

        Protected Overrides Sub OnTextTyped()
            If Properties.TextEditStyle <> TextEditStyles.Standard Then Return
            If Not IsPopupOpen Then ShowPopup() Else FillPopup(PopupWindow.Controls(0))
        End Sub

        ''' <summary>Chooses the item at the index of the data source.</summary>
        Protected Sub Choose(index As Integer)
            EditValue = If(index < 0, Nothing, Properties.GetDataSourceValue(Properties.ValueMember, index))
            ShowValue()
            ClosePopup()
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            ShowValue()
        End Sub
    End Class

    ''' <summary>A lookup whose popup lists the Columns (or the DisplayMember) of its items.</summary>
    Public Class LookUpEdit
        Inherits LookUpEditBase

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Protected Overrides Function CreatePopupContent() As Control
            Dim list As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .BackgroundColor = SystemColors.Window, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
            If Properties.AppearanceDropDown.Options.UseFont Then list.Font = Properties.AppearanceDropDown.Font
            AddHandler list.CellClick, Sub(s, e) If e.RowIndex >= 0 Then Choose(CInt(list.Rows(e.RowIndex).Tag))
            Return list
        End Function

        ''' <summary>Lists the items whose display text fits what is typed (PopupFilterMode), with the chosen one current.</summary>
        Protected Overrides Sub FillPopup(content As Control)
            Dim list = DirectCast(content, DataGridView)
            Dim cols = Properties.Columns.Where(Function(c) c.Visible).ToList()
            If cols.Count = 0 Then cols.Add(New LookUpColumnInfo(Properties.DisplayMember, ""))
            list.Rows.Clear()
            list.Columns.Clear()
            For Each c In cols
                list.Columns.Add(c.FieldName, If(c.Caption <> "", c.Caption, c.FieldName))
            Next
            Dim typed = If(Box.Text = GetDisplayText(_editValue), "", Box.Text)
            Properties.RaisePopupFilter(Me, New PopupFilterEventArgs)
            Dim current = Properties.FindIndex(_editValue)
            For i = 0 To Properties.ItemCount - 1
                Dim shown = Convert.ToString(Properties.GetDataSourceValue(Properties.DisplayMember, i))
                If typed <> "" AndAlso Not Fits(shown, typed) Then Continue For
                Dim index = i
                Dim r = list.Rows.Add(cols.Select(Function(c) Properties.GetDataSourceValue(c.FieldName, index)).ToArray())
                list.Rows(r).Tag = i
                If i = current OrElse (typed <> "" AndAlso list.Rows.Count = 1) Then list.CurrentCell = list.Rows(r).Cells(0)
            Next
        End Sub

        Private Function Fits(shown As String, typed As String) As Boolean
            If Properties.PopupFilterMode = PopupFilterMode.Contains Then Return shown.IndexOf(typed, StringComparison.CurrentCultureIgnoreCase) >= 0
            Return shown.StartsWith(typed, StringComparison.CurrentCultureIgnoreCase)
        End Function

        Protected Overrides Function PopupSize(content As Control) As Size
            Return New Size(Math.Max(Width, Properties.PopupWidth), 220)
        End Function

        Protected Overrides Function PopupKey(content As Control, e As KeyEventArgs) As Boolean
            Dim list = DirectCast(content, DataGridView)
            Dim r = If(list.CurrentRow Is Nothing, -1, list.CurrentRow.Index)
            Select Case e.KeyCode
                Case Keys.Down, Keys.Up
                    r = Math.Max(0, Math.Min(list.Rows.Count - 1, r + If(e.KeyCode = Keys.Down, 1, -1)))
                    If r < list.Rows.Count Then list.CurrentCell = list.Rows(r).Cells(0)
                    Return True
                Case Keys.Enter
                    If r >= 0 Then Choose(CInt(list.Rows(r).Tag))
                    Return True
            End Select
            Return False
        End Function
    End Class

    ''' <summary>A lookup whose popup shows Properties.View (a grid view) over the items.</summary>
    Public Class GridLookUpEditBase
        Inherits LookUpEditBase

        Public Shadows ReadOnly Property Properties As RepositoryItemGridLookUpEditBase
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemGridLookUpEditBase)
            End Get
        End Property

        Protected Overrides Function CreatePopupContent() As Control
            Dim popup As New XtraGrid.Editors.SearchEditLookUpPopup(Properties.View)
            AddHandler popup.Chosen, Sub(handle) ChooseRow(handle)
            AddHandler popup.FindBox.KeyDown, Sub(s, e)
                                                  If e.KeyCode = Keys.Escape Then ClosePopup() Else If PopupKey(popup, e) Then e.Handled = True
                                              End Sub
            Return popup
        End Function

        Protected Overrides Sub FillPopup(content As Control)
            Dim popup = DirectCast(content, XtraGrid.Editors.SearchEditLookUpPopup)
            popup.Find(If(Box.Text = GetDisplayText(_editValue), "", Box.Text))
            Dim v = Properties.View
            For h = 0 To v.RowCount - 1
                If RepositoryItemLookUpEditBase.ValuesEqual(v.GetRowCellValue(h, Properties.ValueMember), _editValue) Then v.FocusedRowHandle = h : Exit For
            Next
        End Sub

        ''' <summary>Chooses the item shown in a row of the popup view.</summary>
        Private Sub ChooseRow(handle As Integer)
            Choose(Properties.FindIndex(Properties.View.GetRowCellValue(handle, Properties.ValueMember)))
        End Sub

        Protected Overrides Function PopupSize(content As Control) As Size
            Return New Size(Math.Max(Width, Math.Max(Properties.PopupFormWidth, 400)), 300)
        End Function

        Protected Overrides Function PopupKey(content As Control, e As KeyEventArgs) As Boolean
            Dim v = Properties.View
            Select Case e.KeyCode
                Case Keys.Down, Keys.Up
                    v.FocusedRowHandle = Math.Max(0, Math.Min(v.RowCount - 1, v.FocusedRowHandle + If(e.KeyCode = Keys.Down, 1, -1)))
                    Return True
                Case Keys.Enter
                    If v.FocusedRowHandle >= 0 Then ChooseRow(v.FocusedRowHandle)
                    Return True
            End Select
            Return False
        End Function
    End Class

    Public Class SearchLookUpEdit
        Inherits GridLookUpEditBase

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemSearchLookUpEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSearchLookUpEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemSearchLookUpEdit)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A list of check boxes over its DataSource; EditValue is the checked ValueMembers joined by ", " (SeparatorChar).
    ''' </summary>
    Public Class CheckedComboBoxEdit
        Inherits PopupBaseEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemCheckedComboBoxEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckedComboBoxEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemCheckedComboBoxEdit)
            End Get
        End Property

        Private Function CheckedValues() As List(Of String)
            Return Convert.ToString(If(IsDBNull(_editValue), "", _editValue)).Split(Properties.SeparatorChar).Select(Function(s) s.Trim()).Where(Function(s) s <> "").ToList()
        End Function

        Protected Overrides Function GetDisplayText(value As Object) As String
            Dim wanted = CheckedValues()
            Dim shown As New List(Of String)
            For i = 0 To Properties.ItemCount - 1
                If wanted.Contains(Convert.ToString(Properties.GetDataSourceValue(Properties.ValueMember, i))) Then shown.Add(Convert.ToString(Properties.GetDataSourceValue(Properties.DisplayMember, i)))
            Next
            Return String.Join(Properties.SeparatorChar & " ", shown)
        End Function

        Protected Overrides Sub OnTextTyped()
        End Sub

        Protected Overrides Function CreatePopupContent() As Control
            Dim list As New CheckedListBox With {.CheckOnClick = True}
            AddHandler list.ItemCheck, Sub(s, e)
                                           Dim values As New List(Of String)
                                           For i = 0 To list.Items.Count - 1
                                               If If(i = e.Index, e.NewValue = CheckState.Checked, list.GetItemChecked(i)) Then values.Add(Convert.ToString(Properties.GetDataSourceValue(Properties.ValueMember, i)))
                                           Next
                                           EditValue = String.Join(Properties.SeparatorChar & " ", values)
                                       End Sub
            Return list
        End Function

        Protected Overrides Sub FillPopup(content As Control)
            Dim list = DirectCast(content, CheckedListBox)
            Dim wanted = CheckedValues()
            list.Items.Clear()
            For i = 0 To Properties.ItemCount - 1
                list.Items.Add(Convert.ToString(Properties.GetDataSourceValue(Properties.DisplayMember, i)), wanted.Contains(Convert.ToString(Properties.GetDataSourceValue(Properties.ValueMember, i))))
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Popup

    ''' <summary>The frame an editor's popup content is shown in, laid over the editor's form.</summary>
    Public Class PopupBaseForm
        Inherits Panel

        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            Visible = False
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        DateTimeAdvancingCaret
    End Enum

    Public Class MaskProperties
        Public Property MaskType As MaskType = MaskType.None
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

End Namespace
