Imports DevExpress.Data
Imports DevExpress.XtraEditors

Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared result set for RunReport. It is cleared and refilled on each run, so it must be
    ''' assigned before the first call, and the grid stays bound to its first table.
    ''' </summary>
    Dim mdsItems As DataSet
    ''' <summary>
    ''' Shared by every method here. Each write follows the same order: SetCommand, then the Equip
    ''' calls, then ExecuteSP, and Peek reads values back afterwards.
    ''' </summary>
    Dim myTrans As New DataAccess3
    ''' <summary>
    ''' Scratch text reused by RunReport and SaveRecords. Each use assigns it before passing it to
    ''' myTrans.
    ''' </summary>
    Dim sSQLCommand As String

    Friend dtpTo_Date As DateTimePicker
    Friend dtpFrom_Date As DateTimePicker
    Friend btnPrint As Button
    Friend btnLoadData As Button
    Friend grdMMR As DevExpress.XtraGrid.GridControl
    Friend grdMMRView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend cmbBranch As ComboBox
    Friend cmbART As DevExpress.XtraEditors.LookUpEdit
    Friend cmbContract As DevExpress.XtraEditors.LookUpEdit
    Friend cmbVehicle As DevExpress.XtraEditors.LookUpEdit
    Friend lblVeg_ID As Label
    Friend BranchLookupEdit As DevExpress.XtraEditors.LookUpEdit
    Friend cmbMRRState As ComboBox
    Friend dtpMMR_Date As DateTimePicker
    Friend txtMrr_No As TextBox
    Friend txtUnload_KM As TextBox
    ''' <summary>
    ''' Holds the fee rows that SaveRecords reads by fixed row handle (0, 1 and 3).
    ''' </summary>
    Friend GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend cmbMaterialIssue As DevExpress.XtraEditors.LookUpEdit
    Friend cbmDiesel As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Builds one of three procedure commands from the shared state flags, fills mdsItems and
    ''' rebinds grdMMR. The strMrr_No argument is quoted into the text, with each single quote
    ''' doubled, so O'Neil becomes O''Neil.
    ''' </summary>
    Sub RunReport(ByVal strMrr_No As String, ByVal nBranch_ID As Integer)
        Dim strBRNCH As String = ""
        Dim sbrnc As String = Me.cmbBranch.Text
        ' When the combo text matches this literal, or is blank, no branch clause is added to the
        ' command.
        If sbrnc = "كل الافرع" Then
            strBRNCH = ""

        ElseIf sbrnc = "value_1" Then
            ' Only this combo text adds a branch clause. Any other text leaves strBRNCH empty, the
            ' same as the all-branches case.
            strBRNCH = "filter_1"

        ElseIf sbrnc Is Nothing OrElse sbrnc = "" Then
            strBRNCH = ""

        End If

        ' Clear empties the tables' rows, so the grid shows nothing until the fill below
        ' completes.
        mdsItems.Clear()

        ' strMRRState is tested first and reset to empty after use, so the terms-only command runs
        ' for one call only. The next call falls through to the type test or the repeat command.
        If AppSettings.strMRRState = "value_2" Then
            ' This is the only command that appends the focused row value from BusyForm.busy and
            ' filters on state 3. The other two filter on states 1 or 4.
            sSQLCommand = "execute MRR_TERMS_ONLY_BY_ID '" & Replace(strMrr_No, "'", "''") & "' and MRR_DATE BETWEEN " & Format(dtpFrom_Date.Value, AppSettings.SqlDateTimeFormat) &
                          " and  " & Format(dtpTo_Date.Value, AppSettings.SqlDateTimeFormat) & " " & Val(My.Forms.BusyForm.busy.GetFocusedRowCellValue("column_1")) & strBRNCH & " And mrr_state=3 order by MRR_Number"
            AppSettings.strMRRState = ""
        ElseIf AppSettings.strMRRType = "value_3" Then
            ' Used when the state flag is not set and strMRRType matches. Unlike strMRRState, this
            ' flag is left as it is.
            sSQLCommand = "execute MRR_UN_TERMS_ONLY_BY_ID '" & Replace(strMrr_No, "'", "''") & "' and MRR_DATE BETWEEN " & Format(dtpFrom_Date.Value, AppSettings.SqlDateTimeFormat) &
                          " and  " & Format(dtpTo_Date.Value, AppSettings.SqlDateTimeFormat) & " " & strBRNCH & " And (mrr_state=1 or mrr_state=4) order by MRR_Number"
        Else
            sSQLCommand = "execute MRR_REPEAT_BY_ID '" & Replace(strMrr_No, "'", "''") & "' and MRR_DATE BETWEEN " & Format(dtpFrom_Date.Value, AppSettings.SqlDateTimeFormat) &
                           " and  " & Format(dtpTo_Date.Value, AppSettings.SqlDateTimeFormat) & " " & strBRNCH & " And (mrr_state=1 or mrr_state=4) order by MRR_Number"

        End If

        ' The first table of the filled set is what the grid binds to next. The command must
        ' therefore return at least one result set.
        myTrans.FillDataSet(sSQLCommand, mdsItems)

        ' Binding the DefaultView lets the grid sort and filter without changing the table.
        grdMMR.DataSource = mdsItems.Tables(0).DefaultView
        ' Auto width is turned off first. Otherwise BestFitColumns would be overridden by columns
        ' stretched to the grid width.
        grdMMRView.OptionsView.ColumnAutoWidth = False
        grdMMRView.BestFitColumns()

        ' The footer under net_km shows the number of rows, not a total of the values.
        grdMMRView.Columns("net_km").SummaryItem.SummaryType = SummaryItemType.Count
        grdMMRView.Columns("net_km").SummaryItem.DisplayFormat = "{0:n2}"

        ' Both buttons are only disabled here, never re-enabled. After an empty result they stay
        ' off until other code turns them back on.
        If grdMMRView.RowCount = 0 Then
            btnLoadData.Enabled = False
            btnPrint.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Inserts the header through MRR_UPDATE only when Label3 holds 0, then saves the qualifying
    ''' expense rows. SaveEntry and the two conditional saves run in every case, using the id left
    ''' in Label3.
    ''' </summary>
    Sub SaveRecords()

        ' Val of a blank or non-numeric label is 0, so a form with no saved id takes the insert
        ' path.
        If Val(Label3.Text) = 0 Then
            myTrans.SetCommand("MRR_UPDATE", CommandKind.StoredProcedure)

            myTrans.Equip("mrr_number", SqlDataType.int, Val(txtMrr_No.Text), ParamDirection.Input, True)
            myTrans.Equip("mrr_no", SqlDataType.varchar, Trim(txtMrr_No.Text), ParamDirection.Input, True)
            ' The date is sent as text formatted with DateFormat, so that format must be one the
            ' DateTime parameter can parse.
            myTrans.Equip("mrr_date", SqlDataType.DateTime, Format(dtpMMR_Date.Value, AppSettings.DateFormat), ParamDirection.Input, True)
            myTrans.Equip("car_ID", SqlDataType.int, Val(cmbVehicle.EditValue), ParamDirection.Input, True)
            ' The text sent here is the same column value that later decides which expense rows
            ' are saved.
            myTrans.Equip("car_no", SqlDataType.varchar, cmbVehicle.GetColumnValue("column_2"), ParamDirection.Input, True)
            ' The zero and empty values in this list are fixed defaults. Only parameters fed from
            ' controls carry user input.
            myTrans.Equip("mrr_state", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("art_id", SqlDataType.int, Val(cmbContract.EditValue), ParamDirection.Input, True)
            myTrans.Equip("route_ID", SqlDataType.int, Val(CategoryLookUp.EditValue), ParamDirection.Input, True)
            myTrans.Equip("cart_id", SqlDataType.int, Val(CustomerLookup.EditValue), ParamDirection.Input, True)
            myTrans.Equip("owd_id", SqlDataType.int, Val(_lookupCategory.EditValue), ParamDirection.Input, True)
            myTrans.Equip("contract_id", SqlDataType.varchar, Trim(cmbART.Text), ParamDirection.Input, True)
            myTrans.Equip("material_ID", SqlDataType.varchar, Trim(BranchLookUp.Text), ParamDirection.Input, True)
            myTrans.Equip("fees_mrr", SqlDataType.varchar, Me.cbmDiesel.Text, ParamDirection.Input, True)
            myTrans.Equip("diesel_id", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("dirver_note_att", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("mrr_Year", SqlDataType.float, 0, ParamDirection.Input, True)
            myTrans.Equip("mrr_num", SqlDataType.float, 0, ParamDirection.Input, True)
            myTrans.Equip("guardian_ID", SqlDataType.float, 0, ParamDirection.Input, True)
            myTrans.Equip("art_km", SqlDataType.float, Val(ContactTextBox.Text), ParamDirection.Input, True)
            myTrans.Equip("driver_km", SqlDataType.float, Val(txtUnload_KM.Text), ParamDirection.Input, True)
            myTrans.Equip("printed", SqlDataType.float, 0, ParamDirection.Input, True)
            myTrans.Equip("printed_driver", SqlDataType.float, 0, ParamDirection.Input, True)
            myTrans.Equip("salary", SqlDataType.float, 0, ParamDirection.Input, True)
            myTrans.Equip("guard_in_date", SqlDataType.varchar, cmbMRRState.Text, ParamDirection.Input, True)
            myTrans.Equip("mrr_delete_state", SqlDataType.varchar, cmbMaterialIssue.Text, ParamDirection.Input, True)
            myTrans.Equip("param_26", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("param_27", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("param_28", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("param_29", SqlDataType.int, AppSettings.CurrentUserID, ParamDirection.Input, True)
            myTrans.Equip("param_30", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("param_31", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("param_32", SqlDataType.float, 0, ParamDirection.Input, True)
            myTrans.Equip("param_33", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("printed_art", SqlDataType.float, Val(CityTextBox.Text), ParamDirection.Input, True)
            ' The fee rows are read by row handle: row 1 feeds art_km_plus, row 0 feeds
            ' art_fees_inc and row 3 feeds driver_stars. Reordering or sorting GridView1 changes
            ' which fee goes where.
            myTrans.Equip("art_km_plus", SqlDataType.float, Val(Me.GridView1.GetRowCellValue(1, "fees")), ParamDirection.Input, True)
            myTrans.Equip("art_fees_inc", SqlDataType.float, Val(Me.GridView1.GetRowCellValue(0, "fees")), ParamDirection.Input, True)
            myTrans.Equip("driver_stars", SqlDataType.float, Val(GridView1.GetRowCellValue(3, "fees")), ParamDirection.Input, True)
            myTrans.Equip("mrr_status_ID", SqlDataType.int, Val(BranchLookupEdit.EditValue), ParamDirection.Input, True)
            myTrans.Equip("cart_export_in_date", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
            myTrans.Equip("cart_export_in_num", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.Equip("branch_ID", SqlDataType.int, AppSettings.CurrentBranchID, ParamDirection.Input, True)
            myTrans.Equip("insurance_type", SqlDataType.varchar, "", ParamDirection.Input, True)
            myTrans.ExecuteSP()

            ' The id read back after ExecuteSP replaces 0 in Label3. This keeps a second save from
            ' inserting again, and it is the id the expense rows attach to.
            Label3.Text = myTrans.Peek("@mrr_id")
            For v As Integer = 0 To GridView2.RowCount - 1
                ' The value does not depend on v, so every row in the pass is tested under the
                ' same rule.
                Dim lookupValue As Object = cmbVehicle.GetColumnValue("column_2")
                ' Under this value a row is saved only when its LoadedColumn parses above 0. For
                ' example, 2.5 is saved, while 0 or a blank cell is skipped.
                If lookupValue = "value_4" Then
                    If Val(GridView2.GetRowCellValue(v, AppSettings.LoadedColumn)) > 0 Then
                        SaveRow(v, CInt(Label3.Text))
                    End If
                ElseIf lookupValue = "value_5" Then
                    ' When ExpenseColumn names this column, any non-blank text qualifies the row.
                    ' Otherwise the cell must parse above 0. Under any other lookup value, no rows
                    ' are saved.
                    If AppSettings.ExpenseColumn = "value_6" Then
                        If Trim(Convert.ToString(GridView2.GetRowCellValue(v, AppSettings.ExpenseColumn))) <> "" Then
                            SaveRow(v, CInt(Label3.Text))
                        End If
                    ElseIf Val(GridView2.GetRowCellValue(v, AppSettings.ExpenseColumn)) > 0 Then
                        SaveRow(v, CInt(Label3.Text))
                    End If
                End If
            Next
        End If

        ' This runs on both paths. After an insert it receives the new id, and on a re-save the
        ' existing one. CInt(Val(...)) turns blank text into 0.
        SaveEntry(CInt(Val(Label3.Text)))

        ' The scalar result is stored in a label and compared after trimming, so surrounding
        ' spaces in the returned text do not affect the match.
        sSQLCommand = "query_1 " & Val(_lookupCategory.EditValue)
        lblVeg_ID.Text = myTrans.Peek(sSQLCommand)
        ' SaveSummary runs only when the trimmed result matches this literal exactly. Any other
        ' result skips it silently.
        If Trim(lblVeg_ID.Text) = "value_7" Then
            SaveSummary()
        End If

        ' This is the same pattern as above, keyed on the customer lookup value. It decides
        ' whether SaveDetail runs.
        sSQLCommand = "query_2 " & Val(CustomerLookup.EditValue)
        PhoneCaptionLabel.Text = myTrans.Peek(sSQLCommand)
        If Trim(PhoneCaptionLabel.Text) = "value_8" Then
            ' These two checks are independent, so a save can call SaveSummary, SaveDetail, both
            ' or neither.
            SaveDetail()
        End If
    End Sub

    ''' <summary>
    ''' e is a GridView2 row handle, not event data. The row is written under mrr_ID through
    ''' MRR_EXPENSE_UPDATE, and each call rebuilds the whole parameter list on myTrans.
    ''' </summary>
    Sub SaveRow(e As Integer, mrr_ID As Integer)
        myTrans.SetCommand("MRR_EXPENSE_UPDATE", CommandKind.StoredProcedure)

        myTrans.Equip("mrr_id", SqlDataType.int, Val(mrr_ID), ParamDirection.Input, True)
        ' Convert.ToString turns a DBNull cell into an empty string, so Trim always receives text.
        myTrans.Equip("exPenseName", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "fees_name"))), ParamDirection.Input, True)
        ' Val reads only the leading number of a cell's text. A blank or non-numeric cell is sent
        ' as 0.
        myTrans.Equip("expen_no", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "loaded")), ParamDirection.Input, True)
        myTrans.Equip("Mazbotat1_Date", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "fees_date"))), ParamDirection.Input, True)
        myTrans.Equip("work_km_Comm", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "no_2_money")), ParamDirection.Input, True)
        myTrans.Equip("km_comm", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "no_3")), ParamDirection.Input, True)
        myTrans.Equip("tariff", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "no_3_money")), ParamDirection.Input, True)
        myTrans.Equip("pass_km_comm", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "no_4")), ParamDirection.Input, True)
        myTrans.Equip("pass_km_tariff", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "no_4_money")), ParamDirection.Input, True)
        myTrans.Equip("work_time_comm", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "no_5")), ParamDirection.Input, True)
        myTrans.Equip("work_time_tariff", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "no_5_money")), ParamDirection.Input, True)
        myTrans.Equip("tow", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "no_6"))), ParamDirection.Input, True)
        myTrans.Equip("tow_tariff", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "no_6_money"))), ParamDirection.Input, True)
        ' IIf maps a missing cell value to DBNull. A cell that already holds DBNull is passed
        ' through unchanged, and both reach the procedure as NULL.
        myTrans.Equip("mNo1", SqlDataType.DateTime, IIf(GridView2.GetRowCellValue(e, "mno1") Is Nothing, DBNull.Value, GridView2.GetRowCellValue(e, "mno1")), ParamDirection.Input, True)
        myTrans.Equip("mNo1_date", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "mno1_date"))), ParamDirection.Input, True)
        myTrans.Equip("mNo2", SqlDataType.DateTime, IIf(GridView2.GetRowCellValue(e, "mno2") Is Nothing, DBNull.Value, GridView2.GetRowCellValue(e, "mno2")), ParamDirection.Input, True)
        myTrans.Equip("mNo2_date", SqlDataType.DateTime, IIf(GridView2.GetRowCellValue(e, "mno2_date") Is Nothing, DBNull.Value, GridView2.GetRowCellValue(e, "mno2_date")), ParamDirection.Input, True)
        myTrans.Equip("mNo3", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "mno3"))), ParamDirection.Input, True)
        myTrans.Equip("mNo3_date", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "mno3_date"))), ParamDirection.Input, True)
        myTrans.Equip("ex_no_exp", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "no_exp"))), ParamDirection.Input, True)
        myTrans.Equip("ex_date_exp", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "date_exp"))), ParamDirection.Input, True)
        myTrans.Equip("body_value", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "body_value"))), ParamDirection.Input, True)
        myTrans.Equip("extra_value", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "extra_value"))), ParamDirection.Input, True)
        myTrans.Equip("extra_tariff", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "extra_tariff")), ParamDirection.Input, True)
        myTrans.Equip("ev_value", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "ev_value")), ParamDirection.Input, True)
        myTrans.Equip("ev_tariff", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "ev_tariff")), ParamDirection.Input, True)
        myTrans.Equip("addition_km", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "addition_km")), ParamDirection.Input, True)
        myTrans.Equip("work_hours", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "work_hours")), ParamDirection.Input, True)
        myTrans.Equip("penality_value", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "penality_value")), ParamDirection.Input, True)
        myTrans.Equip("expense_total_value_m6tw", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_30")), ParamDirection.Input, True)
        myTrans.Equip("expense_total_value_watermelon", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_31")), ParamDirection.Input, True)
        myTrans.Equip("expense_total_value_watermelon_10", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_32")), ParamDirection.Input, True)
        ' fees_date is also sent above as trimmed text. Here Val keeps only the number it can read
        ' from the start of that text.
        myTrans.Equip("fees_date_copy", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "fees_date")), ParamDirection.Input, True)
        ' This cell is not run through Val, so the float parameter receives the raw cell value, or
        ' DBNull when there is none.
        myTrans.Equip("actual_outsourcing_cost", SqlDataType.float, IIf(GridView2.GetRowCellValue(e, "outsourcing_cost") Is Nothing, DBNull.Value, GridView2.GetRowCellValue(e, "outsourcing_cost")), ParamDirection.Input, True)
        myTrans.Equip("allowed_outsourcing_cost", SqlDataType.int, Val(GridView2.GetRowCellValue(e, "column_35")), ParamDirection.Input, True)
        myTrans.Equip("outsourcing_note", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "fees_note"))), ParamDirection.Input, True)
        myTrans.Equip("destination_ID", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "destination_ID")), ParamDirection.Input, True)
        myTrans.Equip("quatity", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_38")), ParamDirection.Input, True)
        myTrans.Equip("d_n_t", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_39")), ParamDirection.Input, True)
        myTrans.Equip("param_40", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_40")), ParamDirection.Input, True)
        myTrans.Equip("param_41", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "column_41"))), ParamDirection.Input, True)
        myTrans.Equip("param_42", SqlDataType.varchar, Trim(Convert.ToString(GridView2.GetRowCellValue(e, "column_42"))), ParamDirection.Input, True)
        myTrans.Equip("param_43", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_43")), ParamDirection.Input, True)
        myTrans.Equip("param_44", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_44")), ParamDirection.Input, True)
        myTrans.Equip("param_45", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_45")), ParamDirection.Input, True)
        myTrans.Equip("param_46", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_46")), ParamDirection.Input, True)
        myTrans.Equip("param_47", SqlDataType.float, Val(GridView2.GetRowCellValue(e, "column_47")), ParamDirection.Input, True)
        ' Each qualifying row executes its own call. A failure on one row leaves the rows saved
        ' before it in place.
        myTrans.ExecuteSP()
    End Sub

End Class
