Partial Public Class DataEntryForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>Fills a lookup with the company's rows of a table, shown by displayMember and valued by the first column.</summary>
    Public Sub FillCustomerLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal table As String, ByVal displayMember As String)
        _db.SetCommand("SELECT * FROM " & table & " WHERE CompanyID = @CompanyID ORDER BY " & displayMember, CType(CommandType.Text, CommandKind))
        _db.AddParameter("@CompanyID", SqlDataType.varchar, AppSettings.CurrentId, ParamDirection.Input, True)
        Dim ds As New DataSet()
        _db.FillFromCommand(table, ds)
        BindLookUp(lookup, ds, displayMember)
    End Sub

    ''' <summary>Fills a lookup with the rows of a query, shown by displayMember and valued by the first column.</summary>
    Public Sub FillSupplierLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal sql As String, ByVal displayMember As String)
        Dim ds As New DataSet()
        _db.FillDataSet(sql, ds)
        BindLookUp(lookup, ds, displayMember)
    End Sub

    Private Sub BindLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal ds As DataSet, ByVal displayMember As String)
        If ds.Tables.Count = 0 Then ds.Tables.Add()
        lookup.Properties.DataSource = ds.Tables(0)
        lookup.Properties.DisplayMember = displayMember
        lookup.Properties.ValueMember = If(ds.Tables(0).Columns.Count > 0, ds.Tables(0).Columns(0).ColumnName, "")
    End Sub

    ''' <summary>Adds an empty line to the details grid's table (InitializeGrid makes it).</summary>
    Public Sub AddDetail()
        ds_itm_rpr.Rows.Add()
    End Sub

    ''' <summary>Opens the focused cell of the details grid for editing.</summary>
    Public Sub EditDetail()
        DetailsGridView.ShowEditor()
    End Sub

    ''' <summary>
    ''' The stock side of a detail line's save. Its statement is not in the repository; the line
    ''' itself is saved by SaveDetailRow, whose procedure the first commit blanks.
    ''' </summary>
    Public Sub SaveDetailStock(ByVal row As Integer)
    End Sub
End Class
