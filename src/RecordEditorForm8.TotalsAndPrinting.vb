' Sums the ticked rows of `_itemsGrid` into the form's total boxes and labels, and sends four
' click handlers to two report methods with the number read from `_codeLabel`. `RecalculateTotals`
' treats column 0 as the tick and reads columns 9 and 11 to 14 with `Val`, so blank cells add
' zero. The closing handler calls `RefreshSummary` only on Yes.
Partial Public Class RecordEditorForm8
    Inherits System.Windows.Forms.Form

    Friend txt_cvr As System.Windows.Forms.Label

    Sub RecalculateTotals()

        Dim jumlahqty As Integer = 0
        Dim totaltare As Double = 0
        Dim totalgross As Double = 0
        Dim totalnetto As Double = 0
        Dim totalbruto As Double = 0
        Dim jumlahmobil As Integer = 0

        For i As Integer = 0 To _itemsGrid.Rows.Count - 1
            If _itemsGrid.Item(0, i).Value = True Then

                totalgross += Val(_itemsGrid.Item(12, i).Value)
                jumlahqty = jumlahqty + 1

                totaltare += Val(_itemsGrid.Item(11, i).Value)
                totalnetto += Val(_itemsGrid.Item(13, i).Value)
                totalbruto += Val(_itemsGrid.Item(14, i).Value)
                ' A row counts toward `ItemCountLabel` only when column 9 is above zero, so zero,
                ' negative or blank cells are skipped.
                If Val(_itemsGrid.Item(9, i).Value) > 0 Then
                    jumlahmobil = jumlahmobil + 1
                End If
            End If
        Next

        BaseBox.Text = Format(totalgross, "#,##0")
        ' For example, gross 1000 with `ExtraBox` "50", `FeeBox` "" and `DecimalBox` "2.4" gives
        ' 1052.4, which is shown as "1,052".
        GrandBox.Text = Format(totalgross + Val(ExtraBox.Text) + Val(FeeBox.Text) + Val(DecimalBox.Text), "#,##0")
        CountLabel2.Text = jumlahqty
        _averageLabel.Text = Format(totaltare, "")
        txt_cvr.Text = Format(totalnetto, "#,##0")
        LabelField54.Text = Format(totalbruto, "")
        ItemCountLabel.Text = jumlahmobil

    End Sub

    Private Sub OnNavigateFirstClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' `CInt(Val(...))` passes 0 when the label holds no leading number.
        PrintReport(CInt(Val(_codeLabel.Text)), True, True, "", "", False)
    End Sub

    Private Sub OnNavigatePreviousClick(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintReport(CInt(Val(_codeLabel.Text)), False, True, "", "", False)
    End Sub

    Private Sub OnJumpFirstClick(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintDetailedReport(CInt(Val(_codeLabel.Text)), True, True, "", "", False)
    End Sub

    Private Sub OnJumpLastClick(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintDetailedReport(CInt(Val(_codeLabel.Text)), False, True, "", "", False)
    End Sub

    Private Sub ConfirmFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' This handler never sets `e.Cancel`, so answering No only skips the refresh.
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            RefreshSummary()
        End If
    End Sub
End Class
