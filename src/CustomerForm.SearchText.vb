' The search box that a caller fills after opening the screen.
Partial Class CustomerForm
    Friend SearchText As New TextBox
End Class
