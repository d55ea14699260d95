''' <summary>
''' MyServices2 is My under another name: its callers reach the same forms and computer through it.
''' </summary>
Friend Module MyServices2
    Friend ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.Forms
        End Get
    End Property

    Friend ReadOnly Property FormRegistry As My.MyProject.MyForms
        Get
            Return My.Forms
        End Get
    End Property

    Friend ReadOnly Property Computer As My.MyComputer
        Get
            Return My.Computer
        End Get
    End Property
End Module
