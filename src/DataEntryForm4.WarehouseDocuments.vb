Imports DevExpress.XtraEditors

Partial Public Class DataEntryForm4
    Inherits Form

    Friend SecondDetailView As New DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' Runs only when exactly one row is selected and its "Код" cell equals the number in
    ''' _countLabel. It then loads that document's priem lines joined to product names and asks the
    ''' user which form to print. Val reads only the leading digits of the label, so "12abc" gives
    ''' 12, and text with no leading number gives 0.
    ''' </summary>
    Private Sub ExportSelectedRecord(ByVal sender As Object, ByVal e As EventArgs)
        If _gridView.SelectedRowsCount = 1 Then
            If _gridView.GetFocusedRowCellValue("Код") = Val(_countLabel.Text) Then
                Dim Tb As DataSet = New DataSet()
                ' Lines are tied to their product through priem.Product = product.ID. Only lines
                ' whose priem.doc equals the label's number are returned.
                _sqlText = "SELECT priem.ID, Product.Name as Товар,priem.Kol as [Кол-во],priem.Summa as Сумма FROM priem,product WHERE priem.Product=product.ID and priem.doc=" & Val(_countLabel.Text)
                DataAdapter.FillDataSet(_sqlText, Tb)
                ' The prompt text reads cells from rows 0 through 3 of the result, so the document
                ' needs at least four lines or Rows(n) throws. The default answer is "1", and -1
                ' for both positions leaves the box at its default screen position.
                Dim sw As String = InputBox("SELECT DataDoc as Дата, Name_Firm as Фирма, product.Name as Приходный_Склад,Rashod_Sklad.Name as Расходный_Склад," & Tb.Tables(0).Rows(0)("Фирма") & "   " & "" & Tb.Tables(0).Rows(1)("Фирма") & "   " & "" & Tb.Tables(0).Rows(2)("Расходный_Склад") & "" & "" & Tb.Tables(0).Rows(3)("    ") & "  " & "", "", "1", -1, -1)
                ' "Приходная накладная" (receipt note) and "Расходная накладная" (issue note) each
                ' print one copy through PrintReport. Text that matches no case gets an
                ' information box.
                Select Case sw
                    Case "Приходная накладная"
                        ' Every PrintReport call here passes the document number from _countLabel,
                        ' the same flags, the configured printer and one cell of the loaded table.
                        PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.PrinterName, CStr(Tb.Tables(0).Rows(0)("     ")), True)
                    Case ""
                        PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.PrinterName, CStr(Tb.Tables(0).Rows(1)("Расходный_Склад")), True)
                    Case "Расходная накладная"
                        PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.PrinterName, CStr(Tb.Tables(0).Rows(2)("Фирма")), True)
                    Case ""
                        PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.PrinterName, CStr(Tb.Tables(0).Rows(3)("    ")), True)
                    Case ""
                        PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.PrinterName, CStr(Tb.Tables(0).Rows(0)("     ")), True)
                        PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.PrinterName, CStr(Tb.Tables(0).Rows(1)("     ")), True)
                        PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.PrinterName, CStr(Tb.Tables(0).Rows(2)("Дата")), True)
                        PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.PrinterName, CStr(Tb.Tables(0).Rows(3)("    ")), True)
                    Case Else
                        MsgBox("", MsgBoxStyle.Information)
                End Select
            Else
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same work as OnFormClosingSave. The first totals are refreshed before the second, and
    ''' e.Cancel is left alone, so the closing goes ahead.
    ''' </summary>
    Private Sub OnEditorClosingSave(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        UpdateFirstTotals()
        UpdateSecondTotals()
    End Sub

    Private Sub OnFormClosingSave(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        UpdateFirstTotals()
        UpdateSecondTotals()
    End Sub

    ''' <summary>
    ''' Ctrl-free Z shortcut: when AddressTextBox holds a positive number, the user confirms
    ''' deleting the batch. A statement is then run with the number from DateRangeLabel, the
    ''' controls are cleared and the record is saved with the default filter.
    ''' </summary>
    Private Sub UndoLastChange(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Z Then
            If Val(AddressTextBox.Text) > 0 Then
                If MsgBox("Вы действительно хотите удалить пачку?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _sqlText = "" & Val(DateRangeLabel.Text)
                    DataAdapter.ExecuteNonQuery(_sqlText)
                    ' The controls are cleared before SaveRecord runs.
                    ResetControls()
                    SaveRecord(AppSettings.DefaultFilter, 0)
                End If
            End If
        End If
    End Sub

    Private Sub SetAquamarineBackground(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is typed Object, so this assignment is late bound, and a sender without a
        ' BackColor property fails only at run time. SetWhiteBackground does the same with white.
        sender.BackColor = Color.Aquamarine
    End Sub

    ''' <summary>
    ''' On Delete, after confirmation, this removes the focused line of SecondDetailView from priem
    ''' and its roll rows from PR_Product and Rash_Product, all for the document in DateRangeLabel.
    ''' The three statements run one after another with no transaction, so if a later one fails the
    ''' earlier deletes stay done.
    ''' </summary>
    Private Sub DeleteDetailRow(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Удалить документ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                _sqlText = "DELETE FROM priem WHERE priem.ID=" & Val(SecondDetailView.GetFocusedRowCellValue("iD_priem")) & "" & Val(SecondDetailView.GetFocusedRowCellValue("")) & " AND priem.doc=" & Val(DateRangeLabel.Text)
                DataAdapter.ExecuteNonQuery(_sqlText)
                ' PR_Product and Rash_Product rows are matched on the focused row's "ID" column,
                ' while the priem delete uses "iD_priem".
                _sqlText = "DELETE FROM PR_Product WHERE PR_Product.Doc=" & Val(DateRangeLabel.Text) & " AND PR_Product.RollID=" & Val(SecondDetailView.GetFocusedRowCellValue("ID"))
                DataAdapter.ExecuteNonQuery(_sqlText)
                _sqlText = "DELETE FROM Rash_Product WHERE Rash_Product.Doc=" & Val(DateRangeLabel.Text) & " AND Rash_Product.RollID=" & Val(SecondDetailView.GetFocusedRowCellValue("ID"))
                DataAdapter.ExecuteNonQuery(_sqlText)
                ' The grid is rebuilt only after all three deletes, so it shows the state after
                ' every table has been changed.
                ConfigureSecondGrid()
                SaveRecord("", 0)
            End If
        End If
    End Sub

    Private Sub HandleResetKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Only the P and R keys are handled; any other key does nothing.
        Select Case e.KeyCode
            Case Keys.P
                If MsgBox("Печать", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _sqlText = ""
                End If
            Case Keys.R
                MsgBox("", MsgBoxStyle.YesNo)
        End Select
    End Sub

    Private Sub ShowGridCustomization(ByVal sender As Object, ByVal e As EventArgs)
        AppSettings.CustomizeGridView(_gridView, "", Me)
    End Sub

    ''' <summary>
    ''' F5 rebinds CustomerLookup to visible, enabled warehouses whose IDs are in
    ''' AppSettings.WarehouseId, sorted by name, then opens the list. WarehouseId is pasted inside
    ''' IN(...), so it must be a comma-separated list of numeric IDs such as "1,4,7".
    ''' </summary>
    Private Sub RefreshLookUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            BindLookup(CustomerLookup, "SELECT ID, Name as Склад FROM Sklad WHERE Visible=1 and enabled=1 and ID in(" & AppSettings.WarehouseId & ") ORDER by Name", "")
            CustomerLookup.ShowPopup()
        End If
    End Sub

    Private Sub ReloadLookUp(ByVal sender As Object, ByVal e As EventArgs)
        ' Opens the list as it is. Only F5 in RefreshLookUp reloads it from the database.
        CustomerLookup.ShowPopup()
    End Sub

    Private Sub HandleF5Selection(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            ' Select Case True takes the first case whose test is true, so the branch is picked by
            ' which control raised the key. Any other sender is ignored.
            Select Case True
                Case sender Is FilterComboBox
                    FillStatusCombo()
                Case sender Is _typeComboBox
                    FillTypeCombo()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works like DeleteDetailRow, but for XtraDetailView. It deletes the focused label's
    ''' Rash_Product rows, then its Rash_Prod_temp and Rash_Prod_All rows, then rebuilds the first
    ''' grid and saves.
    ''' </summary>
    Private Sub DeleteLineItem(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Удалить ярлык", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                _sqlText = "DELETE FROM Rash_Product WHERE Rash_Product.RollID=" & Val(XtraDetailView.GetFocusedRowCellValue("iD_Temp")) & "" & Val(XtraDetailView.GetFocusedRowCellValue("")) & " AND Rash_Product.Doc=" & Val(DateRangeLabel.Text)
                DataAdapter.ExecuteNonQuery(_sqlText)
                ' In these two tables the document number goes in RollID and the focused "iD_Temp"
                ' value goes in ID. In Rash_Product it is the other way round.
                _sqlText = "DELETE FROM Rash_Prod_temp WHERE RollID=" & Val(DateRangeLabel.Text) & "   AND Rash_Prod_temp.ID=" & Val(XtraDetailView.GetFocusedRowCellValue("iD_Temp"))
                DataAdapter.ExecuteNonQuery(_sqlText)
                _sqlText = "DELETE FROM Rash_Prod_All WHERE RollID=" & Val(DateRangeLabel.Text) & " AND Rash_Prod_All.ID=" & Val(XtraDetailView.GetFocusedRowCellValue("iD_Temp"))
                DataAdapter.ExecuteNonQuery(_sqlText)
                ConfigureFirstGrid()
                SaveRecord("", 0)
            End If
        End If
    End Sub

    Private Sub SetWhiteBackground(ByVal sender As Object, ByVal e As EventArgs)
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Runs on validation. Up to three independent lookups, each switched on by an AppSettings
    ''' flag, write a scalar into row 0 of DetailGrid. They run in order, so when several are on,
    ''' the last one to run decides the value.
    ''' </summary>
    Private Sub ValidateAndSaveEntries(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If UCase(AppSettings.AutoFillOnEdit) = "" Then
            ' And, unlike AndAlso, evaluates all three tests. The lookup needs a positive
            ' category, non-blank discount text and _editMode 1.
            If Val(CategoryLabel.Text) > 0 And Trim(DiscountBox.Text) <> "" And _editMode = 1 Then
                ' Doubling each single quote keeps the typed text inside the SQL string literal;
                ' for example O'Neil becomes O''Neil.
                _sqlText = "" & Val(CategoryLabel.Text) & "" & Replace(Trim(DiscountBox.Text), "'", "''") & ""
                DetailGrid.Rows(0).Cells("").Value = DataAdapter.ExecuteScalar(_sqlText)
                ' When DescriptionTextBox does not read as a nonzero number, a second lookup runs
                ' and overwrites the first result.
                If Val(DescriptionTextBox.Text) = 0 Then
                    _sqlText = "" & Replace(Trim(DiscountBox.Text), "'", "''") & ""
                    DetailGrid.Rows(0).Cells("").Value = DataAdapter.ExecuteScalar(_sqlText)
                End If
            End If
        End If
        If UCase(AppSettings.AutoFillByTotal) = "" Then
            _sqlText = "" & Val(TotalLabel.Text) & "" & Replace(Trim(NameBox.Text), "'", "''") & "" & Replace(Trim(DiscountBox.Text), "'", "''") & ""
            DetailGrid.Rows(0).Cells("").Value = DataAdapter.ExecuteScalar(_sqlText)
        End If
        If UCase(AppSettings.AutoFillByCategory) = "" Then
            _sqlText = "" & Val(CategoryLabel.Text) & "" & Replace(Trim(NameBox.Text), "'", "''") & "" & Replace(Trim(DiscountBox.Text), "'", "''") & ""
            DetailGrid.Rows(0).Cells("").Value = DataAdapter.ExecuteScalar(_sqlText)
        End If
    End Sub

    Private Sub InitializeForm(ByVal sender As Object, ByVal e As EventArgs)
        ' Every member access on sender goes through CallByName, so a member the sender lacks
        ' raises an error only at run time.
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

End Class
