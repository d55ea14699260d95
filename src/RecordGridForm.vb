' Shows rows returned by a stored procedure picked from AppSettings.MasterTable and writes them
' back row by row on save. Loading the form calls RefreshGrid, which calls LoadGridData to refill
' _dataSet and bind its first table to the grid. Saving sends each visible row to a delete or an
' insert-or-update procedure, depending on its IsActive value, and then reloads the grid. Whether
' or not the save is confirmed, the save handler then closes a companion form matched to
' MasterTable, closes this form and clears MasterTable.
Imports DevExpress.XtraSplashScreen

Public Class RecordGridForm
    ''' <summary>
    ''' Cleared and refilled on each load; the grid is bound to its first table.
    ''' </summary>
    Dim _dataSet As DataSet = New DataSet
    ''' <summary>
    ''' Builds each save command in three steps: RunFromAF names the procedure, RunFromAFParam adds
    ''' each parameter, and RunFromAFmyexecuteQuery runs it.
    ''' </summary>
    Dim myhelper As New DataAccess3
    Dim mySQL As String
    Dim masterId As Integer = 0
    Dim _dsReport As DataSet = New DataSet
    Private Sub Maindetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshGrid()
    End Sub
    ''' <summary>
    ''' Maps the table name to its ID column name and passes that as the single argument, e.g.
    ''' "Account_SubAccount2" gives S_AccountProjectSubDetail 'Account_SubAccount2ID'.
    ''' </summary>
    Public Sub LoadGridData()
        ' Clearing first stops rows from an earlier load from piling up in the bound table.
        _dataSet.Clear()
        Dim tableId As String = ""
        Select Case AppSettings.MasterTable
            Case "Account_ChartOfAccount"
                tableId = "Account_ChartOfAccountID"
            Case "Account_SubAccount1"
                tableId = "Account_SubAccount1ID"
            Case "Account_SubAccount2"
                tableId = "Account_SubAccount2ID"
            Case "Account_SubAccount3"
                tableId = "Account_SubAccount3ID"
            Case "Account_Project"
                tableId = "Account_ProjectID"
        End Select
        mySQL = "S_AccountProjectSubDetail '" & tableId & "'"
        myhelper.ReturnDataSet(mySQL, _dataSet)
        _dataGrid.DataSource = _dataSet.Tables(0)
        ' With auto width off, BestFitColumns sizes each column to its content and the grid
        ' scrolls sideways instead of squeezing the columns.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
        _gridView.FocusedRowHandle = 0
    End Sub
    Public Sub RefreshGrid()
        LoadGridData()
    End Sub
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles _saveButton.Click
        If MessageBox.Show("Do you want to save?", "Lookup Form", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' With the filter cleared, DataRowCount counts every data row, so the loop's
                ' handles 0 to DataRowCount-1 reach rows a filter would hide.
                _gridView.ClearColumnsFilter()
                SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
                For x As Integer = 0 To _gridView.DataRowCount - 1
                    Dim _IsActive As Double
                    Dim _IsActiveValue As Object = _gridView.GetRowCellValue(x, "IsActive")
                    ' A Boolean gives 1 or 0 directly; any other value goes through Val, so "1"
                    ' gives 1 and non-numeric text gives 0.
                    If TypeOf _IsActiveValue Is Boolean Then
                        _IsActive = If(CBool(_IsActiveValue), 1, 0)
                    Else
                        _IsActive = Val(_IsActiveValue)
                    End If
                    ' A zero value sends the row to the delete procedure, and the Symbol cell is
                    ' passed twice, as the name code and as tblName.
                    If _IsActive = 0 Then
                        myhelper.RunFromAF("S_TableDelete", CommandKind.StoredProcedure)
                        myhelper.RunFromAFParam("Email_tbl_Account_Project_Sub_Header", SqlDataType.int, Val(_gridView.GetRowCellValue(x, "Id")), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("Account_Project_Sub_NameCode", SqlDataType.varchar, Trim(_gridView.GetRowCellValue(x, "Symbol")), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("tblName", SqlDataType.varchar, Trim(_gridView.GetRowCellValue(x, "Symbol")), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("Email_Section", SqlDataType.varchar, Trim(_gridView.GetRowCellValue(x, "Name")), ParamDirection.Input, True)

                        myhelper.RunFromAFParam("IsActive", SqlDataType.Bit, _gridView.GetRowCellValue(x, "IsActive"), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("Can_Delete", SqlDataType.Bit, _gridView.GetRowCellValue(x, "Can_Delete"), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("LoginUser", SqlDataType.varchar, Trim(_gridView.GetRowCellValue(x, "LoginUser")), ParamDirection.Input, True)
                        myhelper.RunFromAFmyexecuteQuery()
                    ElseIf _IsActive > 0 Then
                        myhelper.RunFromAF("S_TableInsertOrUpdate", CommandKind.StoredProcedure)
                        myhelper.RunFromAFParam("Account_Project_Sub_ID", SqlDataType.int, Val(_gridView.GetRowCellValue(x, "Id")), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("Account_Project_Sub_Name", SqlDataType.varchar, Trim(_gridView.GetRowCellValue(x, "Name")), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("Account_Project_Sub_NameCode", SqlDataType.varchar, Trim(_gridView.GetRowCellValue(x, "Symbol")), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("Account_Project_Sub_ItemName", SqlDataType.varchar, Trim(_gridView.GetRowCellValue(x, "ItemName")), ParamDirection.Input, True)

                        myhelper.RunFromAFParam("IsActive", SqlDataType.Bit, _gridView.GetRowCellValue(x, "IsActive"), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("Can_Delete", SqlDataType.Bit, _gridView.GetRowCellValue(x, "Can_Delete"), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("AccountType", SqlDataType.varchar, Trim(_gridView.GetRowCellValue(x, "AccountType")), ParamDirection.Input, True)
                        myhelper.RunFromAFParam("OrderBy", SqlDataType.int, Val(_gridView.GetRowCellValue(x, "OrderBy")), ParamDirection.Input, True)
                        myhelper.RunFromAFmyexecuteQuery()
                    End If

                Next
                ' Each row's command runs before the next row is read, so an exception ends the
                ' loop while earlier rows stay written; the splash is closed on both paths.
                SplashScreenManager.CloseForm()
                MessageBox.Show("Successfully Inserted", "Insert Successfully", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloads so the grid shows the data as stored after the save.
                LoadGridData()
            Catch ex As Exception
                SplashScreenManager.CloseForm()
                MessageBox.Show(ex.Message.ToString, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' Runs whether the answer was Yes or No, closing the form that matches MasterTable before
        ' this one closes.
        Select Case AppSettings.MasterTable
            Case "System_SubgroupAccount"
                My.Forms.SubgroupAccountForm.Close()
            Case "System_SubgroupUnit"
                My.Forms.SubgroupUnitForm.Close()
            Case "System_SubgroupUnitSub1"
                My.Forms.BaseLabelSet.Close()
            Case "Account_SubAccount3"
                My.Forms.AltLabelSet.Close()
            Case "System_SubgroupUnitGroup"
                My.Forms.AppSession.Close()
        End Select
        Me.Close()
        ' LoadGridData reads MasterTable, so it has to be set again before this form is next
        ' loaded.
        AppSettings.MasterTable = ""

    End Sub
    ''' <summary>
    ''' On Yes this closes only this form, and unlike the save path it leaves MasterTable unchanged.
    ''' </summary>
    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles _exitButton.Click
        If MessageBox.Show("Do you want to quit the program?", "Quit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
End Class
