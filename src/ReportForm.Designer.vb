<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer
    Private SourceDataSet01 As System.Data.DataSet
    Private SourceDataSet02 As System.Data.DataSet
    Private SourceDataSet03 As System.Data.DataSet
    Private SourceDataSet04 As System.Data.DataSet
    Private SourceDataSet05 As System.Data.DataSet
    Private SourceDataSet06 As System.Data.DataSet
    Private SourceDataSet07 As System.Data.DataSet
    Private SourceDataSet08 As System.Data.DataSet
    Private SourceDataSet09 As System.Data.DataSet
    Private SourceData As System.Data.DataSet
    Private ExportData As System.Data.DataSet
    Private SourceDataSet12 As System.Data.DataSet
    Private SourceDataSet13 As System.Data.DataSet
    Private SourceDataSet14 As System.Data.DataSet
    Private SourceDataSet15 As System.Data.DataSet
    Private SourceDataSet16 As System.Data.DataSet
    Private SourceDataSet17 As System.Data.DataSet
    Private SourceDataSet18 As System.Data.DataSet
    Private SourceDataSet19 As System.Data.DataSet
    Private SourceDataSet20 As System.Data.DataSet
    Private SourceDataSet21 As System.Data.DataSet
    Private _isBusy As Boolean
    Private _queryExecutor As DataAccess3
    Private _commandText As String
    Private _isFiltering As Boolean
    Private _mainData As System.Data.DataSet
    Private _detailData As System.Data.DataSet
    Private _accountKey As String
    Private _customerKey As String
    Private _dataProvider As ComBrowserControl
    Private _queryBuilder As DataCache
    Private _exportHelper As ExportHelper
    Private _pageIndex As Integer
    Private _pageCount As Integer

    Public Sub New()
        AddLoadHandler(Me, New System.EventHandler(AddressOf OnFormLoad))
        SourceDataSet01 = CreateDataSet()
        SourceDataSet02 = CreateDataSet()
        SourceDataSet03 = CreateDataSet()
        SourceDataSet04 = CreateDataSet()
        SourceDataSet05 = CreateDataSet()
        SourceDataSet06 = CreateDataSet()
        SourceDataSet07 = CreateDataSet()
        SourceDataSet08 = CreateDataSet()
        SourceDataSet09 = CreateDataSet()
        SourceData = CreateDataSet()
        ExportData = CreateDataSet()
        SourceDataSet12 = CreateDataSet()
        SourceDataSet13 = CreateDataSet()
        SourceDataSet14 = CreateDataSet()
        SourceDataSet15 = CreateDataSet()
        SourceDataSet16 = CreateDataSet()
        SourceDataSet17 = CreateDataSet()
        SourceDataSet18 = CreateDataSet()
        SourceDataSet19 = CreateDataSet()
        SourceDataSet20 = CreateDataSet()
        SourceDataSet21 = CreateDataSet()
        _isBusy = False
        _queryExecutor = New DataAccess3()
        _isFiltering = False
        _mainData = CreateDataSet()
        _detailData = CreateDataSet()
        _accountKey = ""
        _customerKey = ""
        _pageIndex = 0
        _pageCount = 0
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        If e AndAlso _components IsNot Nothing Then
            DisposeItem(_components)
        End If
        MyBase.Dispose(e)
    End Sub
End Class
