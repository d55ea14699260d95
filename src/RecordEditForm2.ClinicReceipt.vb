' Keeps a receipt form's amounts consistent as the user leaves its fields. RecalculateTax builds
' the gross total in aiag from BaseAmount plus percentage and fixed additions, then copies it into
' aiep. RecalculateAllRows multiplies aiep by aiem to get PrimarySplit, splits that into
' percentage amounts, and sums them into PaidBox. Each recalculation ends by setting aiev to aiag
' minus aiet, PaidBox and aiex, plus AdjustmentBox. splitRates remembers each split box's
' percentage across passes and is cleared when Delete resets the fields, and RefreshSummary
' composes the text in aidw from these values.
Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    Friend aiab As System.Windows.Forms.TextBox
    Friend aiad As System.Windows.Forms.TextBox
    Friend aiae As System.Windows.Forms.TextBox
    Friend aiag As System.Windows.Forms.TextBox
    Friend aiai As System.Windows.Forms.TextBox
    Friend aiaz As System.Windows.Forms.Label
    Friend aids As System.Windows.Forms.TextBox
    Friend aidw As System.Windows.Forms.TextBox
    Friend aiea As System.Windows.Forms.Label
    Friend aieb As System.Windows.Forms.TextBox
    Friend aiec As System.Windows.Forms.TextBox
    Friend aiee As System.Windows.Forms.TextBox
    Friend aief As System.Windows.Forms.TextBox
    Friend aieh As System.Windows.Forms.TextBox
    Friend aiem As System.Windows.Forms.TextBox
    Friend aien As System.Windows.Forms.TextBox
    Friend aiep As System.Windows.Forms.TextBox
    Friend aier As System.Windows.Forms.TextBox
    Friend aies As System.Windows.Forms.TextBox
    Friend aiet As System.Windows.Forms.TextBox
    Friend aiev As System.Windows.Forms.TextBox
    Friend aiex As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Maps each split box to the percentage it was last computed from and the amount string
    ''' written back, so a box still showing its own result can be recognised on the next pass.
    ''' </summary>
    Private ReadOnly splitRates As New System.Collections.Generic.Dictionary(Of System.Windows.Forms.TextBox, System.Collections.Generic.KeyValuePair(Of Double, String))

    Private Function SplitAmount(ByVal box As System.Windows.Forms.TextBox) As String
        Dim rate As Double = Val(box.Text)
        Dim saved As System.Collections.Generic.KeyValuePair(Of Double, String)
        ' Example: after a pass writes "20000" into a box from rate 10, the text still equals the
        ' saved amount, so 10 is reused rather than 20000. Any edit that changes the text makes
        ' the typed value the new rate.
        If splitRates.TryGetValue(box, saved) AndAlso saved.Value = box.Text Then rate = saved.Key
        ' Val reads non-numeric text as 0, and the "0" format rounds to a whole number, so the
        ' saved string matches exactly what the box will display.
        Dim amount As String = Format(Val(PrimarySplit.Text) * rate / 100, "0")
        splitRates(box) = New System.Collections.Generic.KeyValuePair(Of Double, String)(rate, amount)
        Return amount
    End Function

    Private Sub HandleKeyDownShortcuts(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                AppSettings.bwkd = 0
                AppSettings.bwke = 0
                ' Clearing is needed because a box reset to "0" could equal a saved amount of "0"
                ' and silently bring back its old percentage.
                splitRates.Clear()
                aiea.Text = 0
                aies.Text = ""
                aieb.Text = "0"
                aiep.Text = "0"
                aiem.Text = "0"
                aien.Text = "0"
                aief.Text = "0%"
                aiec.Text = "0"
                PrimarySplit.Text = "0"
                aier.Text = "0"
                aieh.Text = "0"
                aiee.Text = "0"
                PaidBox.Text = "0"
            Case Keys.F1
                AppSettings.bvyj = "MS0201"
                DisplayModal(My.Forms.cisu)
        End Select
    End Sub

    Private Sub RecalculateAllRows(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RecalculateTotals()
        ' PrimarySplit must be set before the SplitAmount calls below, which read it. Example:
        ' aiep 200000 and aiem 50 give 100000.
        PrimarySplit.Text = Format(Val(aiep.Text) * Val(aiem.Text) / 100, "0")
        ' Each of these fields is read as a percentage of PrimarySplit and then overwritten with
        ' the resulting amount. For example, 200000 at 10 gives 20000. While a field still shows
        ' the amount written here, its remembered percentage is used again.
        aier.Text = SplitAmount(aier)
        aieh.Text = SplitAmount(aieh)
        aiee.Text = SplitAmount(aiee)
        PaidBox.Text = Format(Val(PrimarySplit.Text) + Val(aier.Text) + Val(aieh.Text) + Val(aiee.Text), "0")
        ' The same balance formula appears in ConfirmAndRecalculate and RecalculateTax, so a
        ' change to it must be made in all three places.
        aiev.Text = Val(aiag.Text) - Val(aiet.Text) - Val(PaidBox.Text) - Val(aiex.Text) + Val(AdjustmentBox.Text)
    End Sub

    Private Sub RefreshSummaryOnLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshSummary()
    End Sub

    Public Sub RefreshSummary()
        ' Example: aiep holding 1234567890 appears as 123-456-7890, and aiem is shown with two
        ' decimals.
        aidw.Text = "Ttd Klinik Fisioterapi" & _
                    Format(Val(aiem.Text), "0.00") & _
                    vbNewLine & _
                    vbNewLine & _
                    vbNewLine & _
                    aiaz.Text & vbNewLine & _
                    NoteTextBox.Text & _
                    vbNewLine & _
                    "Telp. " & Format(Val(aiep.Text), "###-###-####")
    End Sub

    Private Sub ConfirmAndRecalculate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' sender is late-bound, and writing Val back turns text such as "12abc" into "12" before
        ' it feeds the balance.
        sender.Text = Val(sender.Text)
        aiev.Text = Val(aiag.Text) - Val(aiet.Text) - Val(PaidBox.Text) - Val(aiex.Text) + Val(AdjustmentBox.Text)
        ' Answering Yes only rebuilds the summary text through RefreshSummary. No leaves that text
        ' as it was.
        If MsgBox("Cetak Struk Kuitansi Ini Sekarang ?", MsgBoxStyle.YesNo) = vbYes Then
            RefreshSummary()
        End If
    End Sub

    Private Sub RecalculateTax(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        sender.Text = Val(sender.Text)
        aiab.Text = Format(Val(BaseAmount.Text) * Val(PrimaryInfoBox.Text) / 100, "0")
        aiae.Text = Format(Val(BaseAmount.Text) * Val(aiad.Text) / 100, "0")
        ' Example: BaseAmount 100000 with PrimaryInfoBox 10 and aiad 5 gives aiab 10000 and aiae
        ' 5000, so with the other additions at 0, aiag is 115000.
        aiag.Text = Format(Val(BaseAmount.Text) + Val(aiab.Text) + Val(aiae.Text) + Val(aiai.Text) + Val(aids.Text) + Val(Insurance.Text), "0")
        ' aiep follows the gross total here, which overwrites any earlier choice made in
        ' ResolveRateChoice.
        aiep.Text = Val(aiag.Text)
        aiev.Text = Val(aiag.Text) - Val(aiet.Text) - Val(PaidBox.Text) - Val(aiex.Text) + Val(AdjustmentBox.Text)
    End Sub

    Private Sub ResolveRateChoice(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim da As String
        da = InputBox("Pilih Dokter:" & vbNewLine _
                    & "(1. Gross " & aiag.Text & vbNewLine _
                    & ", 2. Cash Flow " & BaseAmount.Text & vbNewLine _
                    & ")" _
                    , "Total", 1)
        ' InputBox returns an empty string on Cancel, and that or any answer other than 1 or 2
        ' leaves aiep unchanged.
        If da = CStr(1) Then
            aiep.Text = Val(aiag.Text)
        ElseIf da = CStr(2) Then
            aiep.Text = Val(BaseAmount.Text)
        End If
    End Sub

    Private Sub ShowAquamarineHighlight(ByVal sender As Object, ByVal e As System.EventArgs)
        ' BackColor is resolved at run time, so sender must be a control that has this property.
        sender.BackColor = System.Drawing.Color.Aquamarine
    End Sub

    Private Sub ShowWhiteHighlight(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = System.Drawing.Color.White
    End Sub

End Class
