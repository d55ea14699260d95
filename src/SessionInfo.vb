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
End Class
