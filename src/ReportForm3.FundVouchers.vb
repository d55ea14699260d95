Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid control that shows the query result. RefreshGridData sets its DataSource to Nothing,
    ''' then binds it to the default view of each new result.
    ''' </summary>
    Friend grdVoucherControl As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' View on grdVoucherControl. RefreshGridData clears its columns and rebuilds them on every
    ''' reload, and ConfigureGridColumns2 then styles those columns by field name.
    ''' </summary>
    Friend Gridvoucher As GridView
    ''' <summary>
    ''' Bank picker. RefreshGridData passes its EditValue through Val and matches the result against
    ''' the bank id columns of the chosen view.
    ''' </summary>
    Friend lookUpFromBank As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' View that the preview, detail and delete handlers read for the selection count and the
    ''' focused row's Fund_ID. It is a separate field from Gridvoucher.
    ''' </summary>
    Friend GridUpdate As GridView

    ''' <summary>
    ''' Prints the voucher or vouchers for the Fund_ID in _idLabel, using
    ''' IMEX_vw_Submission_Payment_Noms. PreviewSecondaryReport and PreviewSummaryReport repeat
    ''' these steps against other views, so a change to the row-to-code mapping here usually has to
    ''' be made in all three.
    ''' </summary>
    Private Sub PreviewReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Exactly one row must be selected. With none or several, the handler returns without a
        ' message.
        If (GridUpdate.SelectedRowsCount <> 1) Then
            Exit Sub
        ElseIf (GridUpdate.GetFocusedRowCellValue("Fund_ID") = Val(_idLabel.Text)) Then
            ' Reached only when the focused row's Fund_ID equals the numeric value of _idLabel's
            ' text, so the label and the grid must refer to the same fund.
            Dim ds As DataSet = New DataSet()
            ' Val reads the label's leading digits, so the id goes into the SQL as a number. A
            ' label with no leading digits gives 0.
            _sqlText = "Select * From IMEX_vw_Submission_Payment_Noms Where Fund_ID = " & Val(_idLabel.Text)
            _database.FillDataSet(_sqlText, ds)
            ' Rows 0, 1 and 2 are all read below, so this check stops the handler before any index
            ' runs past the end. Rows after the third are ignored.
            If ds.Tables(0).Rows.Count < 3 Then
                MsgBox("There is no Data ,Please check the Voucher name", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Row 0's Voucher_Name is matched against Data_Type.Code_Value, row 1's against
            ' Data_Values.Code_Type and row 2's against Data_Values.Code_Value. The view query has
            ' no Order By, so which name lands in which slot depends on the order the database
            ' returns the rows.
            Dim tabcode As String = LookupFieldValue("Select Data_Type.Tab_Code from Data_Type inner join Data_Values on Data_Type.Code_Type = Data_Values.Code_Type and Data_Type.Code_Value = '" _
                                     & ds.Tables(0).Rows(0).Item("Voucher_Name") & "'" _
                                     & " And Data_Values.Code_Type = '" & ds.Tables(0).Rows(1).Item("Voucher_Name") & "'" _
                                     & " And Data_Values.Code_Value = '" & ds.Tables(0).Rows(2).Item("Voucher_Name") & "'" _
                                     & " Order By Data_Type.Tab_Code", "Tab_Code", 1, -1, -1)
            ' The code picks which row's Voucher_Name goes to PrintReport. With rows A, B and C,
            ' "IMP" prints B once, while "TRL" prints A, then B, then C in three separate calls.
            ' Any other result shows the no-data message.
            Select Case (tabcode)
                Case "EXV"
                    ' The last argument is False here and in PreviewSecondaryReport, and True in
                    ' PreviewSummaryReport. The other arguments are the same in all three
                    ' handlers.
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(0).Item("Voucher_Name"), False)
                    Exit Sub
                Case "IMP"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(1).Item("Voucher_Name"), False)
                    Exit Sub
                Case "TRS"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(2).Item("Voucher_Name"), False)
                    Exit Sub
                Case "TRL"
                    ' Three calls in row order 0, 1, 2. Each uses the same id and flags; only the
                    ' voucher name changes.
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(0).Item("Voucher_Name"), False)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(1).Item("Voucher_Name"), False)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(2).Item("Voucher_Name"), False)
                    Exit Sub
                Case Else
                    ' Uses the same text as the fewer-than-three-rows case, so the user cannot
                    ' tell the two failures apart from the message.
                    MsgBox("There is no Data ,Please check the Voucher name", MsgBoxStyle.Information)
                    Exit Sub
            End Select

        Else
            ' Shown whenever the focused Fund_ID differs from _idLabel's value. No other status of
            ' the voucher is checked on this path.
            MsgBox("Sorry this Voucher Entry not Allowed to Update because is Posted before", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as PreviewReport but reads IMEX_vw_Payment_Noms. A Tab_Code that
    ''' matches no case gets its own message instead of the no-data one.
    ''' </summary>
    Private Sub PreviewSecondaryReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (GridUpdate.SelectedRowsCount <> 1) Then
            Exit Sub
        ElseIf (GridUpdate.GetFocusedRowCellValue("Fund_ID") = Val(_idLabel.Text)) Then
            Dim ds As DataSet = New DataSet()
            _sqlText = "Select * From IMEX_vw_Payment_Noms Where Fund_ID = " & Val(_idLabel.Text)
            _database.FillDataSet(_sqlText, ds)
            ' Same three-row requirement as in PreviewReport, for the same reason: rows 0 to 2 are
            ' indexed below.
            If ds.Tables(0).Rows.Count < 3 Then
                MsgBox("There is no Data ,Please check the Voucher name", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Same mapping of rows 0, 1 and 2 to the three join conditions as in PreviewReport.
            ' All three copies must change together to keep resolving the same codes.
            Dim tabcode As String = LookupFieldValue("Select Data_Type.Tab_Code from Data_Type inner join Data_Values on Data_Type.Code_Type = Data_Values.Code_Type and Data_Type.Code_Value = '" _
                                                   & ds.Tables(0).Rows(0).Item("Voucher_Name") & "'" _
                                                   & " And Data_Values.Code_Type = '" & ds.Tables(0).Rows(1).Item("Voucher_Name") & "'" _
                                                   & " And Data_Values.Code_Value = '" & ds.Tables(0).Rows(2).Item("Voucher_Name") & "'" _
                                                   & " Order By Data_Type.Tab_Code", "Tab_Code", 1, -1, -1)


            ' EXV, IMP and TRS each print one row's voucher name and TRL prints all three. The
            ' last PrintReport argument is False, as in PreviewReport.
            Select Case tabcode
                Case "EXV"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(0).Item("Voucher_Name"), False)
                    Exit Sub
                Case "IMP"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(1).Item("Voucher_Name"), False)
                    Exit Sub
                Case "TRS"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(2).Item("Voucher_Name"), False)
                    Exit Sub
                Case "TRL"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(0).Item("Voucher_Name"), False)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(1).Item("Voucher_Name"), False)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(2).Item("Voucher_Name"), False)
                    Exit Sub
                Case Else
                    MsgBox("Sorry the Voucher_Data_Type Table is Sync With Voucher_Setup Table that you created in Treaty, Please Check them First!", MsgBoxStyle.Information)
                    Exit Sub
            End Select

        Else
            ' The text mentions edit or delete, but this branch runs only when the focused Fund_ID
            ' differs from the label's value.
            MsgBox("Sorry this Voucher Entry not Allowed to Edit or Delete because is Posted before", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow against IMEX_vw_Receipt_Noms. It differs from PreviewReport only in the view it
    ''' reads and in passing True as PrintReport's last argument.
    ''' </summary>
    Private Sub PreviewSummaryReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (GridUpdate.SelectedRowsCount <> 1) Then
            Exit Sub
        ElseIf (GridUpdate.GetFocusedRowCellValue("Fund_ID") = Val(_idLabel.Text)) Then
            Dim ds As DataSet = New DataSet()
            _sqlText = "Select * From IMEX_vw_Receipt_Noms Where Fund_ID = " & Val(_idLabel.Text)
            _database.FillDataSet(_sqlText, ds)
            ' Rows 0 to 2 are indexed below, so at least three rows must come back.
            If ds.Tables(0).Rows.Count < 3 Then
                MsgBox("There is no Data ,Please check the Voucher name", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim tabcode As String = LookupFieldValue("Select Data_Type.Tab_Code from Data_Type inner join Data_Values on Data_Type.Code_Type = Data_Values.Code_Type and Data_Type.Code_Value = '" _
                                     & ds.Tables(0).Rows(0).Item("Voucher_Name") & "'" _
                                     & " And Data_Values.Code_Type = '" & ds.Tables(0).Rows(1).Item("Voucher_Name") & "'" _
                                     & " And Data_Values.Code_Value = '" & ds.Tables(0).Rows(2).Item("Voucher_Name") & "'" _
                                     & " Order By Data_Type.Tab_Code", "Tab_Code", 1, -1, -1)
            Select Case (tabcode)
                Case "EXV"
                    ' Every PrintReport call in this handler passes True as the last argument,
                    ' including the three TRL calls.
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(0).Item("Voucher_Name"), True)
                    Exit Sub
                Case "IMP"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(1).Item("Voucher_Name"), True)
                    Exit Sub
                Case "TRS"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(2).Item("Voucher_Name"), True)
                    Exit Sub
                Case "TRL"
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(0).Item("Voucher_Name"), True)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(1).Item("Voucher_Name"), True)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.CheckMode, ds.Tables(0).Rows(2).Item("Voucher_Name"), True)
                    Exit Sub
                Case Else
                    MsgBox("There is no Data ,Please check the Voucher name", MsgBoxStyle.Information)
                    Exit Sub
            End Select

        Else
            MsgBox("Sorry this Voucher Entry not Allowed to Update because is Posted before", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Single-selection path to PrintVoucherReport for the label's Fund_ID. Unlike the preview
    ''' handlers it reads no view and needs no Tab_Code. A selection count other than one does
    ''' nothing and shows nothing.
    ''' </summary>
    Private Sub OpenDetail(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (GridUpdate.SelectedRowsCount = 1) Then
            ' Same guard as the preview handlers: the focused row's Fund_ID must equal the label's
            ' value, otherwise the posted message appears.
            If (GridUpdate.GetFocusedRowCellValue("Fund_ID") = Val(_idLabel.Text)) Then
                PrintVoucherReport(CInt(Val(_idLabel.Text)), False, True, "")
            Else
                MsgBox("Sorry this Voucher Entry not Allowed to Update because is Posted before", MsgBoxStyle.Information)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Marks the fund named by _idLabel as deleted after a Yes/No confirmation. Unlike the preview
    ''' handlers, it does not compare the focused row's Fund_ID with the label, so the label alone
    ''' decides which fund is marked.
    ''' </summary>
    Private Sub ConfirmDelete(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (GridUpdate.SelectedRowsCount <> 1) Then
            Exit Sub
        End If
        If MsgBox("Are you sure you want to Delete This Voucher?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim DsMaster As DataSet = New DataSet()
            ' Loads the fund rows for the label's Fund_ID. The number of rows returned chooses the
            ' path below.
            _sqlText = "Select * From FBK_tbl_Fund_Noms Where Fund_ID= " & Val(_idLabel.Text) & ""
            _database.FillDataSet(_sqlText, DsMaster)
            ' One row goes ahead with the delete, and zero rows shows a refusal. Two or more rows
            ' match no case, so nothing changes and no message appears.
            Select Case DsMaster.Tables(0).Rows.Count
                Case 1
                    ' Marks detail rows linked in three ways. For example, Fund_ID 42 with
                    ' TransHead_ID 7 flags every detail row whose TransHead_ID or Parent_ID is 7,
                    ' or whose Fund_ID is 42.
                    _sqlText = "Update FBK_tbl_TransDtl_Noms set Deleted =1 " _
                             & " where TransHead_ID=" & DsMaster.Tables(0).Rows(0).Item("TransHead_ID") _
                             & " Or Parent_ID=" & DsMaster.Tables(0).Rows(0).Item("TransHead_ID") _
                             & " Or Fund_ID=" & Val(_idLabel.Text)
                    ' Rows are flagged with Deleted = 1 rather than removed, so they remain in the
                    ' tables.
                    _database.ExecuteCommand(_sqlText)
                    ' The head row is keyed by the TransHead_ID read before any update, so running
                    ' the detail update first does not change which head row is chosen.
                    _sqlText = "Update FBK_tbl_TransHead_Noms set Deleted =1 where TransHead_ID=" & DsMaster.Tables(0).Rows(0).Item("TransHead_ID")
                    _database.ExecuteCommand(_sqlText)
                    ' Matches on Fund_Num, not Fund_ID, so every fund row that shares row 0's
                    ' Fund_Num is flagged, not only the row read above.
                    _sqlText = "Update FBK_tbl_Fund_Noms set Deleted =1 where Fund_Num=" & DsMaster.Tables(0).Rows(0).Item("Fund_Num")
                    _database.ExecuteCommand(_sqlText)
                    MsgBox("This Voucher Entry Delete Successfull", MsgBoxStyle.Information)
                    ' Runs only after all three updates, so the reload reads the flagged rows.
                    LoadGridData(AppSettings.DefaultFilter, "Fund_ID")
                Case 0
                    MsgBox("Sorry this Voucher Entry not Allowed to Delete", MsgBoxStyle.Information)
            End Select
        End If

    End Sub


    ''' <summary>
    ''' Styles Gridvoucher after binding, using two independent Select blocks on
    ''' AppSettings.FunctionType. Each column is looked up by field name and used at once, so every
    ''' named column must exist in the data loaded for that type.
    ''' </summary>
    Public Sub ConfigureGridColumns2()
        Select Case AppSettings.FunctionType
            ' SUBPAYMENTNOMS has an empty body here and no case in the second block, so it gets no
            ' styling at all.
            Case "SUBPAYMENTNOMS"
            Case "SUBRECEIPTNOMS"
                ' Hiding only removes these columns from view. They stay in the bound data.
                Gridvoucher.Columns("CHRFRMNUMABCASH").Visible = False
                Gridvoucher.Columns("CHREDMNUMABCASH").Visible = False
                Gridvoucher.Columns("BANKNUMBER").Visible = False
                Gridvoucher.Columns("BRNCHNUMB").Caption = "Branch"
                Gridvoucher.Columns("BRNCHNUMB").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Gridvoucher.Columns("LoginName").Caption = "User_Name"
                Gridvoucher.Columns("Voucher_No").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Gridvoucher.Columns("Amount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Gridvoucher.Columns("Fund_Num").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Gridvoucher.Columns("Total").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Gridvoucher.Columns("party").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        End Select

        ' This block runs for every type as well. The SUB types match none of its cases.
        Select Case AppSettings.FunctionType
            Case "PAYMENTNOMS", "RECEIPTNOMS"
                Gridvoucher.Columns("Approved").Visible = False
                Gridvoucher.Columns("TransHead_ID").Visible = False
                Gridvoucher.Columns("CheckNO").Visible = False
                Gridvoucher.Columns("Voucher_No").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Gridvoucher.Columns("Voucher_Date").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' The long column list applies only when DatabaseType renders as "IMX". For other
                ' database types, PAYMENTNOMS and RECEIPTNOMS get only the three hidden columns
                ' and two centred columns above.
                If AppSettings.DatabaseType.ToString() = "IMX" Then
                    Gridvoucher.Columns("COMMISION").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("TRAVELSEXP").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("SHAREHOLDERS").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("BANKSHARE").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("FRMOUTSIDAGENTS").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("TOOUTSIDAGENTS").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("COMM4AGENT").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("AVALBELFUNDOVRP").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("INSTRUAMNT").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("INSTRUAMNTUSE").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("SUPPLIES").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("REPAIRSWAL").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("DAILYALARR").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("FRIGHTTRANSF").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("CARRIER").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("INSURANCEBOX").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("WORKALLWASEXP").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("BANKSERVCOMM").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("DEPROUSEFQUIP").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("INSURANCEPREMUTM").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("POSTTELEX").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("ZAHFUNDS").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("MISCFUNDS").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("PREGUARANTE").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Gridvoucher.Columns("PRECOMMISIO").Caption = "Pre Commission"
                    Gridvoucher.Columns("DAILYALARR").Caption = "Daily Allowance"
                    Gridvoucher.Columns("PREINTERESTS").Caption = "Pre Interests"
                    ' Each Sum is added to the column's Summary collection. RefreshGridData clears
                    ' every column before rebinding, so each refresh starts from new columns and
                    ' the summaries do not pile up.
                    Gridvoucher.Columns("OTHEREFUND").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "OTHEREFUND", "{0:n2}")
                    Gridvoucher.Columns("COMMISION").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "COMMISION", "{0:n2}")
                    Gridvoucher.Columns("TRAVELSEXP").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "TRAVELSEXP", "{0:n2}")
                    Gridvoucher.Columns("SHAREHOLDERS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "SHAREHOLDERS", "{0:n2}")
                    Gridvoucher.Columns("BANKSHARE").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "BANKSHARE", "{0:n2}")
                    Gridvoucher.Columns("FRMOUTSIDAGENTS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "FRMOUTSIDAGENTS", "{0:n2}")
                    Gridvoucher.Columns("TOOUTSIDAGENTS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "TOOUTSIDAGENTS", "{0:n2}")
                    Gridvoucher.Columns("COMM4AGENT").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "COMM4AGENT", "{0:n2}")
                    Gridvoucher.Columns("INSTRUAMNT").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "INSTRUAMNT", "{0:n2}")
                    Gridvoucher.Columns("REPAIRSWAL").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "REPAIRSWAL", "{0:n2}")
                    Gridvoucher.Columns("AVALBELFUNDOVRP").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "AVALBELFUNDOVRP", "{0:n2}")
                    ' SUPPLIES, WORKALLWASEXP, INSURANCEPREMUTM, MISCFUNDS and Total use n0, which
                    ' rounds the shown sum. For example, 1234.5 shows as 1,235 under n0 and as
                    ' 1,234.50 under n2 in an en-US culture.
                    Gridvoucher.Columns("SUPPLIES").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "SUPPLIES", "{0:n0}")
                    Gridvoucher.Columns("INSTRUAMNTUSE").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "INSTRUAMNTUSE", "{0:n2}")
                    Gridvoucher.Columns("Amount").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "Amount", "{0:n2}")
                    Gridvoucher.Columns("PRECOMMISIO").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "PRECOMMISIO", "{0:n2}")
                    Gridvoucher.Columns("CARRIER").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "CARRIER", "{0:n2}")
                    Gridvoucher.Columns("FRIGHTTRANSF").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "FRIGHTTRANSF", "{0:n2}")
                    Gridvoucher.Columns("INSURANCEBOX").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "INSURANCEBOX", "{0:n2}")
                    Gridvoucher.Columns("WORKALLWASEXP").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "WORKALLWASEXP", "{0:n0}")
                    Gridvoucher.Columns("BANKSERVCOMM").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "BANKSERVCOMM", "{0:n2}")
                    Gridvoucher.Columns("DEPROUSEFQUIP").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "DEPROUSEFQUIP", "{0:n2}")
                    Gridvoucher.Columns("INSURANCEPREMUTM").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "INSURANCEPREMUTM", "{0:n0}")
                    Gridvoucher.Columns("POSTTELEX").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "POSTTELEX", "{0:n2}")
                    Gridvoucher.Columns("ZAHFUNDS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ZAHFUNDS", "{0:n2}")
                    Gridvoucher.Columns("MISCFUNDS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "MISCFUNDS", "{0:n0}")
                    Gridvoucher.Columns("Total").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "Total", "{0:n0}")
                End If
            Case "GLOBALNOMS"
                ' A Count on Fund_ID counts rows rather than adding ids, so 12 vouchers show 12.
                ' This case does not check DatabaseType.
                Gridvoucher.Columns("Fund_ID").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
                Gridvoucher.Columns("Fund_ID").SummaryItem.DisplayFormat = "{0:n0}"
                Gridvoucher.Columns("Voucher_No").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Gridvoucher.Columns("Voucher_Date").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                ' The formats differ from the IMX block: here COMMISION and POSTTELEX use n0 and
                ' MISCFUNDS uses n2, the reverse of that block.
                Gridvoucher.Columns("SUPPLIES").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n0}")
                Gridvoucher.Columns("PRECOMMISIO").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("DAILYALARR").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("CARRIER").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("OTHEREFUND").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("COMMISION").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n0}")
                Gridvoucher.Columns("TRAVELSEXP").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("SHAREHOLDERS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("INSTRUAMNT").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("REPAIRSWAL").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("BANKSERVCOMM").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("POSTTELEX").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n0}")
                Gridvoucher.Columns("ZAHFUNDS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("MISCFUNDS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
                Gridvoucher.Columns("PREGUARANTE").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:n2}")
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds Gridvoucher from a fresh query. It clears the grid, builds a WHERE tail from the
    ''' branch and date filters, picks the view by FunctionType, binds the result, locks every
    ''' column but Selected, applies the styling and shows the row count.
    ''' </summary>
    Public Sub RefreshGridData()
        ' Clearing the columns first lets the grid create columns for the new result's fields. It
        ' also gives ConfigureGridColumns2 fresh columns that carry no earlier summaries.
        Gridvoucher.Columns.Clear()
        grdVoucherControl.DataSource = Nothing
        Dim ds As DataSet = New DataSet()
        ' strCond is appended straight after the closing parenthesis of the bank test, so each
        ' piece added to it needs its own leading AND, as the date clause has.
        Dim strCond As String = ""

        ' "All" means no branch filter.
        If _filterComboBox.Text <> "All" Then
            ' Doubling the quotes keeps a name like North's intact inside the quoted literal,
            ' where it becomes North''s.
            strCond = AddCondition(strCond, "BRNCHNUMB", _filterComboBox.Text.Replace("'", "''"), "'")
        End If

        Select Case AppSettings.FunctionType
            Case "PAYMENTNOMS"
                ' Both pickers must be checked. EndTimePicker gives the first BETWEEN bound and
                ' StartTimePicker the second, and BETWEEN returns no rows when the first bound is
                ' later than the second.
                If EndTimePicker.Checked = True And StartTimePicker.Checked = True Then
                    strCond = strCond & " AND Voucher_Date Between '" & Format(EndTimePicker.Value, AppSettings.DateFormat) & "' AND '" & Format(StartTimePicker.Value, AppSettings.DateFormat) & "'"
                End If
                ' The bank id from Val is matched against either the From_Bank_ID or the
                ' To_Bank_ID column, so a voucher shows for either side of the transfer.
                _sqlText = "Select * From IMEX_vw_Payment_Noms WHERE (From_Bank_ID = " & Val(lookUpFromBank.EditValue) & " OR To_Bank_ID = " & Val(lookUpFromBank.EditValue) & ")" & strCond & " Order By Voucher_Date"
            Case "RECEIPTNOMS"
                If EndTimePicker.Checked = True And StartTimePicker.Checked = True Then
                    strCond = strCond & " AND Voucher_Date Between '" & Format(EndTimePicker.Value, AppSettings.DateFormat) & "' AND '" & Format(StartTimePicker.Value, AppSettings.DateFormat) & "'"
                End If
                ' RECEIPTNOMS reads the _Bank view with the same From/To bank test.
                _sqlText = "Select * From IMEX_vw_Receipt_Noms_Bank WHERE (From_Bank_ID = " & Val(lookUpFromBank.EditValue) & " OR To_Bank_ID = " & Val(lookUpFromBank.EditValue) & ")" & strCond & " Order By Voucher_Date"
            Case "SUBRECEIPTNOMS"
                If EndTimePicker.Checked = True And StartTimePicker.Checked = True Then
                    strCond = strCond & " AND Voucher_Date Between '" & Format(EndTimePicker.Value, AppSettings.DateFormat) & "' AND '" & Format(StartTimePicker.Value, AppSettings.DateFormat) & "'"
                End If
                ' SUBRECEIPTNOMS tests Bank_ID instead of From_Bank_ID and chooses between the
                ' _Bank view and the plain view by DatabaseType.
                If AppSettings.DatabaseType.ToString() = "IMX" Then
                    _sqlText = "SELECT * FROM IMEX_vw_Receipt_Noms_Bank WHERE (Bank_ID = " & Val(lookUpFromBank.EditValue) & " OR To_Bank_ID = " & Val(lookUpFromBank.EditValue) & ")" & strCond & " Order By Voucher_Date"
                Else
                    _sqlText = "SELECT * FROM IMEX_vw_Receipt_Noms WHERE (Bank_ID = " & Val(lookUpFromBank.EditValue) & " OR To_Bank_ID = " & Val(lookUpFromBank.EditValue) & ")" & strCond & " Order By Voucher_Date"
                End If

        End Select
        ' Only these three types set _sqlText in this method. It is a form-wide field that the
        ' preview and delete handlers also assign.
        Call _database.FillDataSet(_sqlText, ds)
        ' Binding the DefaultView creates columns for the result's fields, which the loop below
        ' and ConfigureGridColumns2 then address.
        grdVoucherControl.DataSource = ds.Tables(0).DefaultView
        ' Every column is made read-only first and then Selected is re-enabled, so Selected is the
        ' only editable column. It must be present in every view's result.
        For i As Integer = 0 To Gridvoucher.Columns.Count - 1
            Gridvoucher.Columns(i).OptionsColumn.AllowEdit = False
        Next
        Gridvoucher.Columns("Selected").OptionsColumn.AllowEdit = True
        ' Runs after binding because it finds columns by field name, and those columns exist only
        ' once the data is bound.
        Call ConfigureGridColumns2()
        ' Taken after binding and styling, so it reflects the rows the view holds for this query.
        _countLabel.Text = CStr(Gridvoucher.RowCount)
    End Sub

End Class
