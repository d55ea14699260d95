' Stand-in for DevExpress.XtraLayout and DevExpress.XtraSplashScreen on plain Windows Forms: a
' layout control is a panel whose controls are found by name, and the splash manager shows a wait
' form (a small window that says the program is busy) while a long job runs.

Namespace DevExpress.XtraLayout

    Public Class LayoutControl
        Inherits Panel

        ''' <summary>The control of that name anywhere inside the layout, or Nothing.</summary>
        Public Function GetControlByName(name As String) As Control
            Dim found As Control() = Controls.Find(name, True)
            Return If(found.Length > 0, found(0), Nothing)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraSplashScreen

    Public Class WaitForm
        Inherits Form

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            ShowInTaskbar = False
            ClientSize = New Size(260, 70)
            Controls.Add(New Label With {.Text = "Please wait...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
        End Sub
    End Class

    Public Class SplashScreenManager
        Private Shared _shown As Form

        Public ReadOnly Property ParentForm As Form
        Public ReadOnly Property SplashFormType As Type
        Public Property UseFadeIn As Boolean
        Public Property UseFadeOut As Boolean

        Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            Me.ParentForm = parentForm
            Me.SplashFormType = splashFormType
            Me.UseFadeIn = useFadeIn
            Me.UseFadeOut = useFadeOut
        End Sub

        ''' <summary>Shows a new form of that type on top until CloseForm; one at a time.</summary>
        Public Shared Sub ShowForm(type As Type)
            CloseForm()
            _shown = CType(Activator.CreateInstance(type), Form)
            _shown.StartPosition = FormStartPosition.CenterScreen
            _shown.TopMost = True
            _shown.Show()
            Application.DoEvents()
        End Sub

        Public Shared Sub CloseForm()
            If _shown Is Nothing Then Return
            _shown.Close()
            _shown.Dispose()
            _shown = Nothing
        End Sub
    End Class

End Namespace
