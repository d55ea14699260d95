Partial Public Class DataEntryForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run before any other setup. Until it runs, every control field
    ''' below is Nothing, and any code that touches one would throw.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' Managed parts are released only on an explicit Dispose (e is True). On the finalizer
        ' path they may already be finalized, and components stays Nothing when no designer
        ' component needs a container.
        If e AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on both paths and after the components, so the form's own handle
        ' and child controls are released last.
        MyBase.Dispose(e)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These field initializers run with each new instance, before the constructor body. Each form
    ''' therefore starts with three empty data sets of its own, which already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim _dataSet1 As New DataSet, _dataSet2 As New DataSet, _dataSet3 As New DataSet
    ''' <summary>
    ''' Created once per form instance, so every operation on this form goes through the same
    ''' object.
    ''' </summary>
    Dim Database2 As New DataAccess3

    ''' <summary>
    ''' Uninitialised String fields are Nothing, not an empty string, so calling a member on them
    ''' before assignment throws.
    ''' </summary>
    Dim _currentCode As String
    ''' <summary>
    ''' -1 lies below every valid grid row index, so it can never be taken for a real row. Any code
    ''' that indexes a grid with it must check it first.
    ''' </summary>
    Dim _selectedRowIndex As Integer = -1
    ''' <summary>
    ''' The three flags start False, so a newly built form counts as not loaded, not editing and not
    ''' changed until code sets them.
    ''' </summary>
    Dim _isLoaded As Boolean = False
    Dim _isEditing As Boolean = False
    Dim _isDirty As Boolean = False

    ''' <summary>
    ''' Integer fields default to 0, so a zero here cannot be told apart from a value never set.
    ''' </summary>
    Dim _index1 As Integer
    Dim _index2 As Integer
    Dim _index3 As Integer
    Dim _index4 As Integer
    Dim _textValue As String

    Dim _id1 As Integer
    Dim _id2 As Integer
    Dim _id3 As Integer
    Dim _id4 As Integer

    ''' <summary>
    ''' Like the other String fields, both keys are Nothing until assigned.
    ''' </summary>
    Dim _primaryKey As String
    Dim _secondaryKey As String

#Region "Windows Form Designer generated code"

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a control to one attaches every Handles
    ''' clause for it. Replacing the control moves those handlers to the new one. Friend lets other
    ''' code in the same assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents GroupBoxOne As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxTwo As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonOne As System.Windows.Forms.Button
    Friend WithEvents ButtonTwo As System.Windows.Forms.Button
    Friend WithEvents ButtonThree As System.Windows.Forms.Button
    Friend WithEvents ButtonFour As System.Windows.Forms.Button
    Friend WithEvents ButtonFive As System.Windows.Forms.Button
    Friend WithEvents ButtonSix As System.Windows.Forms.Button
    Friend WithEvents ButtonSeven As System.Windows.Forms.Button
    Friend WithEvents GroupBoxThree As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxColumnOne As System.Windows.Forms.DataGridViewCheckBoxColumn
#End Region

End Class
