' Stand-in for DevExpress.XtraTab and DevExpress.XtraTabbedMdi on plain Windows Forms: the tab
' control is a TabControl, and the tabbed MDI manager shows the MDI children of its parent form as
' tabs on a strip above them.

Imports System.ComponentModel

Namespace DevExpress.XtraTab

    Public Enum ClosePageButtonShowMode
        InActiveTabPageHeader
    End Enum

    Public Class XtraTabPage
        Inherits TabPage
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private _pending As XtraTabPage

        ''' <summary>The Designer sets it before the pages are added; it is applied when the page comes.</summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso TabPages.Contains(value) Then SelectedTab = value Else _pending = value
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control Is _pending Then
                _pending = Nothing
                SelectedTab = CType(e.Control, TabPage)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTabbedMdi

    Public Class MdiTabPageEventArgs
        Inherits EventArgs

        Public ReadOnly Property Page As TabPage

        Public Sub New(page As TabPage)
            Me.Page = page
        End Sub
    End Class

    ''' <summary>
    ''' Puts a tab strip above the MDI area of MdiParent, one tab for each MDI child (kept maximized):
    ''' a tab comes when the child opens and goes when it closes, and picking a tab activates its child.
    ''' </summary>
    Public Class XtraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _strip As New TabControl With {.Dock = DockStyle.Top, .Height = 24}
        Private _parent As Form

        Public Event PageAdded As EventHandler(Of MdiTabPageEventArgs)
        Public Event PageRemoved As EventHandler(Of MdiTabPageEventArgs)

        Public Sub New()
            AddHandler _strip.SelectedIndexChanged, AddressOf StripSelected
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property ClosePageButtonShowMode As DevExpress.XtraTab.ClosePageButtonShowMode

        Public ReadOnly Property Pages As TabControl.TabPageCollection
            Get
                Return _strip.TabPages
            End Get
        End Property

        Public Property MdiParent As Form
            Get
                Return _parent
            End Get
            Set(value As Form)
                If _parent IsNot Nothing Then
                    RemoveHandler _parent.MdiChildActivate, AddressOf ChildActivated
                    _parent.Controls.Remove(_strip)
                End If
                _parent = value
                If _parent IsNot Nothing Then
                    AddHandler _parent.MdiChildActivate, AddressOf ChildActivated
                    _strip.Visible = False
                    _parent.Controls.Add(_strip)
                End If
            End Set
        End Property

        Private Function PageOf(child As Form) As TabPage
            For Each page As TabPage In _strip.TabPages
                If page.Tag Is child Then Return page
            Next
            Return Nothing
        End Function

        Private Sub ChildActivated(sender As Object, e As EventArgs)
            Dim child As Form = _parent.ActiveMdiChild
            If child Is Nothing OrElse child.IsDisposed OrElse Not child.Visible Then Return
            Dim page As TabPage = PageOf(child)
            If page Is Nothing Then
                page = New TabPage(child.Text) With {.Tag = child}
                AddHandler child.FormClosed, AddressOf ChildClosed
                AddHandler child.TextChanged, Sub(s, a) page.Text = child.Text
                child.WindowState = FormWindowState.Maximized
                _strip.TabPages.Add(page)
                _strip.Visible = True
                ' First in z-order, so it docks below the menus, just above the MDI area.
                _strip.BringToFront()
                RaiseEvent PageAdded(Me, New MdiTabPageEventArgs(page))
            End If
            If _strip.SelectedTab IsNot page Then _strip.SelectedTab = page
        End Sub

        Private Sub ChildClosed(sender As Object, e As FormClosedEventArgs)
            Dim page As TabPage = PageOf(CType(sender, Form))
            If page Is Nothing Then Return
            _strip.TabPages.Remove(page)
            _strip.Visible = _strip.TabPages.Count > 0
            RaiseEvent PageRemoved(Me, New MdiTabPageEventArgs(page))
        End Sub

        Private Sub StripSelected(sender As Object, e As EventArgs)
            Dim child = TryCast(_strip.SelectedTab?.Tag, Form)
            If child IsNot Nothing AndAlso child IsNot _parent.ActiveMdiChild Then child.Activate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
