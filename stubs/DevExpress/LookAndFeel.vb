' Stand-in for DevExpress.LookAndFeel: skins and styles are only accepted and kept; controls keep
' the plain Windows Forms look.

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Office2003
        UltraFlat
    End Enum

    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property Style As LookAndFeelStyle
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace
