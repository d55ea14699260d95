''' <summary>
''' SessionInfo is the main window, MainForm3, under the name the screens use: the MDI parent of
''' every screen, and the holder of the role the user works in. The role is the main window's site
''' combo; its first entry (index 0) is the unrestricted role.
''' </summary>
Public Class SessionInfo
    Inherits MainForm3

    Friend ReadOnly Property CurrentRole As ComboBox
        Get
            Return _secondaryCombo
        End Get
    End Property

    ''' <summary>The status line at the foot of the window, where a screen tells what it has done (CustomerForm: "Customer Added").</summary>
    Friend ReadOnly StatusBarLabel As New ToolStripStatusLabel

    Public Sub New()
        Dim strip As New StatusStrip
        strip.Items.Add(StatusBarLabel)
        Controls.Add(strip)
    End Sub

    ''' <summary>Shows a text in a status label of the window.</summary>
    Friend Sub ShowStatus(label As ToolStripStatusLabel, text As String)
        label.Text = text
    End Sub
End Class
