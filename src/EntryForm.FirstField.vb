' The field that takes the focus first, which a caller focuses after opening the screen.
Partial Class EntryForm
    Friend ReadOnly Property FirstField As Control
        Get
            Dim field As Control = GetNextControl(Nothing, True)
            Do Until field Is Nothing OrElse field.CanSelect
                field = GetNextControl(field, True)
            Loop
            Return field
        End Get
    End Property
End Class
