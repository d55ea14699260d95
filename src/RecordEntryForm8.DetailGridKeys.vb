' Handles key presses and cell clicks on DetailGrid2, plus form load. Delete asks for
' confirmation. A row whose key cell reads as zero is then only removed from the grid; otherwise a
' command built from that value runs and ResetInputs follows. F1 sets AppSettings.bvyi and opens
' LookupForm modally when certain columns are current. A click on certain columns rewrites a cell
' as the product of two others, formatted by AppSettings.AmountFormat, then calls UpdateTotal.
Partial Class RecordEntryForm8
    Inherits Form

    Private Sub HandleKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Val returns 0 for a blank or non-numeric cell, so such rows are dropped from
                    ' the grid without running the command.
                    If Val(DetailGrid2.CurrentRow.Cells("").Value) = 0 Then
                        DetailGrid2.Rows.RemoveAt(DetailGrid2.CurrentCell.RowIndex)
                    Else
                        _commandText = "" & Val(DetailGrid2.CurrentRow.Cells("").Value)
                        _command.ExecuteNonQuery(_commandText)
                        ResetInputs()
                    End If
                End If
            Case Keys.F1
                Dim columnName As String = DetailGrid2.Columns(DetailGrid2.CurrentCell.ColumnIndex).Name
                If columnName = "" Then
                    AppSettings.bvyi = ""
                    My.Forms.LookupForm.ShowDialog()
                ElseIf columnName = "" Then
                    AppSettings.bvyi = ""
                    My.Forms.LookupForm.ShowDialog()
                End If
            ' Case e.KeyCode matches every key not caught above, so Escape and Return are tested
            ' inside this branch.
            Case e.KeyCode
                If e.KeyCode = Keys.Escape Then
                    If CategoryCombo.Text = "" Then
                        NoteTextBox.Focus()
                    Else
                        PrintButton.Focus()
                    End If
                End If
                If e.KeyCode = Keys.Return Then
                    ' Suppressing the key press keeps Return's own KeyPress from reaching the
                    ' control before SendKeys sends its keys.
                    e.SuppressKeyPress = True
                    SendKeys.Send("")
                End If
        End Select
    End Sub

    Private Sub HandleCellClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim columnName As String = DetailGrid2.Columns(DetailGrid2.CurrentCell.ColumnIndex).Name
        If columnName = "" OrElse columnName = "" Then
            DetailGrid2.CurrentRow.Cells("").Value = Format(Val(DetailGrid2.CurrentRow.Cells("").Value) * Val(DetailGrid2.CurrentRow.Cells("").Value), AppSettings.AmountFormat)
            UpdateTotal()
        End If
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs)
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub
End Class
