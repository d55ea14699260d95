' Handles deleting entries and keeping the amount fields in step. The Delete key first picks a
' deletion by the exact text of StatusBox and EntryTypeBox. It then removes the grid's current
' row, writes the boxes' amounts to the Totals table, resets the fields and saves. The other
' handlers enable controls by code, show or hide discount columns by status, reformat amounts on
' validation, and colour controls on focus.
Partial Public Class RecordEntryForm9
    Inherits System.Windows.Forms.Form

    Friend DetailLabel As Label
    Friend EntryTypeBox As ComboBox
    Friend _netLabel As Label

    Private Sub DeleteKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Only the Delete key does anything; all other keys fall through untouched.
        Select Case e.KeyCode

            Case Keys.Delete
                Dim total As Double
                Dim i As Integer

                Select Case StatusBox.Text

                    ' For "LOAD ENTRY", the entry type decides between deleting only the details
                    ' or the whole record.
                    Case "LOAD ENTRY"

                        Select Case EntryTypeBox.Text

                            Case "DETAILS"
                                DeleteDetails()

                            Case "ALL"
                                DeleteRecord()

                        End Select

                    Case "UNLOADING ENTRY"

                        ResetDetails()

                End Select

                ' This runs for every status, including ones matched by no case above. The null
                ' check stops an error when no row is selected.
                If DetailGrid.CurrentRow IsNot Nothing Then DetailGrid.Rows.Remove(DetailGrid.CurrentRow)

                total = 0
                For i = 0 To DetailGrid.Rows.Count - 1
                    total = total + Val(DetailGrid.Rows(i).Cells("GROSS AMOUNT").Value)
                Next i
                UpdateBalance()
                ' Val turns blank or non-numeric text into 0, so such boxes write 0 into the
                ' statement.
                _sqlText = "UPDATE Totals SET Code1 = " & CStr(Val(CodeTextBox.Text)) & ", Code2 = " & CStr(Val(CodeTextBox.Text)) & ", Gross = " & CStr(Val(GrossTextBox.Text)) & ", Amount = " & CStr(Val(AmountTextBox.Text)) & ", Net = " & CStr(Val(_netLabel.Text)) & ", Total = " & CStr(Val(_totalLabel.Text))
                _dataAccess.ExecuteCommand(_sqlText)
                ' Fields are reset only after the UPDATE, because the statement reads their
                ' current text.
                ResetFields()
                SaveRecord(AppSettings.DefaultFilter)

        End Select

    End Sub

    Private Sub UpdateDetailVisibility(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only codes 12 and 13 change anything; any other value leaves the controls as they were.
        Select Case Val(CodeLabel2.Text)

            Case 12
                EmailLabel.Enabled = True
                _amountBox.Enabled = True
                DescriptionLabel.Enabled = True
                DescriptionTextBox.Enabled = True
                DetailLabel.Enabled = True

            Case 13
                EmailLabel.Enabled = False
                _amountBox.Enabled = False
                DescriptionLabel.Enabled = False
                DescriptionTextBox.Enabled = False
                DetailLabel.Enabled = False

        End Select
    End Sub

    Private Sub ApplyGridVisibility(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Other status texts leave the column visibility unchanged.
        Select Case StatusBox.Text
            Case "CREDIT SALES"
                HistoryGrid.Columns("DISCOUNT").Visible = True
                HistoryGrid.Columns("NET AMOUNT").Visible = True
                DetailGrid.Columns("DISCOUNT").Visible = True
                DetailGrid.Columns("NET AMOUNT").Visible = True

            Case "CREDIT PURCHASE"
                HistoryGrid.Columns("DISCOUNT").Visible = False
                HistoryGrid.Columns("NET AMOUNT").Visible = False
                DetailGrid.Columns("DISCOUNT").Visible = False
                DetailGrid.Columns("NET AMOUNT").Visible = False

        End Select
    End Sub

    Private Sub RefreshTotals(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        GrossTextBox.Text = Format(Val(GrossTextBox.Text), "0.00")
        AmountTextBox.Text = Format(Val(AmountTextBox.Text), "0.00")
        ' Code is gross minus amount after both are rounded; for example, "100" and "12.5" become
        ' "100.00" and "12.50", giving "87.50".
        CodeTextBox.Text = Format(Val(GrossTextBox.Text) - Val(AmountTextBox.Text), "0.00")
        UpdateBalance()
    End Sub

    Private Sub HighlightOnEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is a late-bound Object, so BackColor is resolved at run time on whichever control
        ' raised the event.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub ResetHighlight(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

End Class
