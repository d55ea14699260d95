<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RecordEditorForm8
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer

#Region "Khai báo biến"

    ''' <summary>
    ''' Each of the three data sets gets its own CreateDataSet call, and field initializers like
    ''' these run before the body of Sub New.
    ''' </summary>
    Private MainDataSet As DataSet = CreateDataSet()
    Private LookupDataSet As DataSet = CreateDataSet()
    Private DetailDataSet As DataSet = CreateDataSet()
    Private _database As New DataAccess3

    Dim _sqlText As String
    Dim _editMode As Integer = -1
    Dim _decimalEntered As Boolean = False
    Dim _flag1 As Boolean = False
    Dim _flag2 As Boolean = False
    Dim _intValue1, _firstId, _intValue2, _auxResult As Integer
    Dim _sortOrder As String
    Dim _startRow, _endRow, _intValue3, _intValue4 As Integer
    Dim _textValue1, _textValue2 As String

#End Region

    Friend TextBox2 As TextBox
    ' The boxes and values its save reads and nothing declares.
    Friend AdjustmentBox, RemarkBox As TextBox
    Dim _documentNo, _documentType As String
    Dim _entryId As Integer

    Public Sub New()
        ' BuildLayout runs first, and CreateDeclaredControls is then given this form, so the
        ' layout exists before that call.
        BuildLayout()
        CreateDeclaredControls(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The container is released only when e is True and a container exists; otherwise that
        ' step is skipped.
        If e AndAlso _components IsNot Nothing Then
            DisposeResource(_components)
        End If
        ' Base form disposal always runs, after the container is handled.
        MyBase.Dispose(e)
    End Sub
End Class
