''' <summary>
''' An empty class declaration that defines no fields, methods, properties or events.
''' </summary>
Public Class MainForm4

End Class
