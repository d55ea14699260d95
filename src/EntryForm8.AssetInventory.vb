Imports System.ComponentModel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks

Partial Public Class EntryForm8
    Inherits Form

    ''' <summary>
    ''' Acts only when AppSettings.CurrentMode is "Điều chỉnh kiểm kê". Mode "Tạo biên bản kiểm kê"
    ''' and any other mode leave every box unchanged. It turns the edited box into a plain number,
    ''' derives two percentage amounts from subtotal, sums them into DetailsTextBox19 and copies
    ''' that into statusBox. For example, subtotal 1000, DetailsTextBox18 10 and DepthTextBox 5 give
    ''' 100, 50 and a total of 1150.
    ''' </summary>
    Private Sub RecalculateTotals(sender As Object, e As CancelEventArgs)
        Select Case AppSettings.CurrentMode
            Case "Tạo biên bản kiểm kê"
            Case "Điều chỉnh kiểm kê"
                ' Val reads only the leading numeric part, so "12abc" becomes 12 and an empty box
                ' becomes 0. Storing the Double back rewrites the text as a bare number. The other
                ' boxes go through CDbl, which throws on empty or non-numeric text.
                sender.Text = Val(sender.Text)
                ' DetailsTextBox17 is a percentage of subtotal, with DetailsTextBox18 as the rate
                ' in percent.
                DetailsTextBox17.Text = Format(CDbl(subtotal.Text) * CDbl(DetailsTextBox18.Text) / 100, "")
                discountTotal.Text = Format(CDbl(subtotal.Text) * CDbl(DepthTextBox.Text) / 100, "")
                ' This sum reads DetailsTextBox17 and discountTotal back from the two lines above,
                ' so those lines must run first.
                DetailsTextBox19.Text = Format(CDbl(subtotal.Text) + CDbl(DetailsTextBox17.Text) + CDbl(discountTotal.Text), "")
                ' statusBox is the input for RecalculateSummary, so this copy must follow the new
                ' total.
                statusBox.Text = CStr(CDbl(DetailsTextBox19.Text))
        End Select
    End Sub

    ''' <summary>
    ''' Runs in every mode and builds a second chain from statusBox. DetailsTextBox7 is statusBox
    ''' scaled by CountryTextBox percent. Three amounts are then each a percentage of
    ''' DetailsTextBox7, and AmountTextBox adds all four. For example, statusBox 1150 and
    ''' CountryTextBox 100 give 1150. DetailsTextBox9 10, reference2Box 0 and ContactTextBox 2 give
    ''' 115, 0 and 23, so AmountTextBox is 1288. The sender is not normalised here, so any empty box
    ''' makes CDbl throw.
    ''' </summary>
    Private Sub RecalculateSummary(ByVal sender As System.Object, ByVal e As CancelEventArgs)
        DetailsTextBox7.Text = Format(CDbl(statusBox.Text) * CDbl(CountryTextBox.Text) / 100, "")
        sourceBox.Text = Format(CDbl(DetailsTextBox7.Text) * CDbl(DetailsTextBox9.Text) / 100, "")
        CityTextBox.Text = Format(CDbl(DetailsTextBox7.Text) * CDbl(reference2Box.Text) / 100, "")
        DetailsTextBox3.Text = Format(CDbl(DetailsTextBox7.Text) * CDbl(ContactTextBox.Text) / 100, "")
        ' Reads the four boxes written just above, so it must stay last.
        AmountTextBox.Text = Format(CDbl(DetailsTextBox7.Text) + CDbl(sourceBox.Text) + CDbl(CityTextBox.Text) + CDbl(DetailsTextBox3.Text), "")
    End Sub

    ''' <summary>
    ''' Recomputes only DetailsTextBox17, in the same mode as RecalculateTotals. DetailsTextBox19
    ''' and statusBox keep their old values until RecalculateTotals or RecalculateNetTotal runs.
    ''' </summary>
    Private Sub RecalculateRatioAmount(sender As Object, e As CancelEventArgs)
        Select Case AppSettings.CurrentMode
            Case "Tạo biên bản kiểm kê"
            Case "Điều chỉnh kiểm kê"
                sender.Text = Val(sender.Text)
                DetailsTextBox17.Text = Format(CDbl(subtotal.Text) * CDbl(DetailsTextBox18.Text) / 100, "")
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes only discountTotal, with the same mode rule. The totals are again left for
    ''' another handler to refresh.
    ''' </summary>
    Private Sub RecalculateSecondRateAmount(sender As Object, e As CancelEventArgs)
        Select Case AppSettings.CurrentMode
            Case "Tạo biên bản kiểm kê"
            Case "Điều chỉnh kiểm kê"
                sender.Text = Val(sender.Text)
                discountTotal.Text = Format(CDbl(subtotal.Text) * CDbl(DepthTextBox.Text) / 100, "")
        End Select
    End Sub

    ''' <summary>
    ''' Unlike RecalculateTotals, this runs in every mode and adds BankTextBox as a fourth term. It
    ''' uses CStr rather than Format. For example, 1000 + 100 + 50 + 20 gives 1170, which is copied
    ''' to statusBox.
    ''' </summary>
    Private Sub RecalculateNetTotal(sender As Object, e As CancelEventArgs)
        sender.Text = Val(sender.Text)
        DetailsTextBox19.Text = CStr(CDbl(subtotal.Text) + CDbl(DetailsTextBox17.Text) + CDbl(discountTotal.Text) + CDbl(BankTextBox.Text))
        statusBox.Text = CStr(CDbl(DetailsTextBox19.Text))
    End Sub

    ''' <summary>
    ''' Filters keystrokes for numeric boxes. Enter clears a box that holds only spaces, then calls
    ''' SendKeys.Send. Every key except Backspace (code 8) is checked. The shared field _isLoading
    ''' lets one '.' through and records that one was accepted. Other keys are kept only if
    ''' AppSettings.IsNumericKey accepts their code.
    ''' </summary>
    Private Sub HandleNumericKeyPress(sender As Object, e As KeyPressEventArgs)
        ' ChrW(13) is the Enter key.
        If e.KeyChar = ChrW(13) Then
            If Trim(sender.Text) = "" Then
                sender.Text = ""
            End If
            SendKeys.Send("")
        End If
        If e.KeyChar <> ChrW(8) Then
            If Not sender.Text.Contains("") Then
                _isLoading = False
            End If
            ' Once _isLoading is True, a later '.' is no longer let through here and is left to
            ' the IsNumericKey check below.
            If e.KeyChar = "."c And Not _isLoading Then
                _isLoading = True
                Exit Sub
            End If
            If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
                ' Replacing the character with ChrW(0) means no character reaches the box.
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' FilterNameBox is FilterRefBox times FilterNotesBox. ResultsTextBox6 is ResultsTextBox5
    ''' percent of that, and ResultsTextBox7 is the difference. For example, 3 × 2000 gives 6000,
    ''' 10% of that is 600, and 5400 remains. Each step reads back the formatted text with CDbl, so
    ''' AmountFormat and DepreciationFormat must produce text that CDbl can parse.
    ''' </summary>
    Private Sub RecalculateAmounts(sender As Object, e As CancelEventArgs)
        FilterNameBox.Text = Format(CDbl(FilterRefBox.Text) * CDbl(FilterNotesBox.Text), AppSettings.AmountFormat)
        ResultsTextBox6.Text = Format(CDbl(FilterNameBox.Text) * CDbl(ResultsTextBox5.Text) / 100, AppSettings.DepreciationFormat)
        ResultsTextBox7.Text = Format(CDbl(FilterNameBox.Text) - CDbl(ResultsTextBox6.Text), AppSettings.AmountFormat)
    End Sub

    ''' <summary>
    ''' Starts one step later than RecalculateAmounts and keeps the existing FilterNameBox.
    ''' </summary>
    Private Sub RecalculateDerivedAmounts(sender As Object, e As CancelEventArgs)
        ResultsTextBox6.Text = Format(CDbl(FilterNameBox.Text) * CDbl(ResultsTextBox5.Text) / 100, AppSettings.DepreciationFormat)
        ResultsTextBox7.Text = Format(CDbl(FilterNameBox.Text) - CDbl(ResultsTextBox6.Text), AppSettings.AmountFormat)
    End Sub

    ''' <summary>
    ''' Only the last subtraction, using whatever ResultsTextBox6 already holds.
    ''' </summary>
    Private Sub RecalculateBalance(sender As Object, e As CancelEventArgs)
        ResultsTextBox7.Text = Format(CDbl(FilterNameBox.Text) - CDbl(ResultsTextBox6.Text), AppSettings.AmountFormat)
    End Sub

    ''' <summary>
    ''' Stores the current cell's value as text in _statusFilter. HandleGridCellClick later shows it
    ''' in its confirmation prompt.
    ''' </summary>
    Private Sub SelectCurrentRow(sender As Object, e As DataGridViewCellCancelEventArgs)
        _statusFilter = CStr(ResultsGrid.CurrentCell.Value)
    End Sub

    ''' <summary>
    ''' Acts on the column of the current cell. For the columns "Phần hao mòn", "Đơn giá" and "Tỉ lệ
    ''' khấu hao", it asks Yes/No and then recomputes the row in a chain. First "Nguyên giá" is "Số
    ''' lượng" × "Đơn giá", except in the "Tỉ lệ khấu hao" case. Then "Giá trị hao mòn" is "% Hao
    ''' mòn" percent of that, and "Giá trị còn lại" is the difference. In mode "Tạo biên bản kiểm
    ''' kê", four allocation cells follow, chosen by _noteFilter. Any other column does nothing.
    ''' </summary>
    Private Sub HandleGridCellClick(sender As Object, e As DataGridViewCellEventArgs)
        Select Case ResultsGrid.Columns(ResultsGrid.CurrentCell.ColumnIndex).Name
            Case "Phần hao mòn"
                If MsgBox("ID tài sản : " & _statusFilter & vbCrLf & ResultsGrid.CurrentCell.Value & vbCrLf, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Each cell is written before the next line reads it back with Val. Val stops
                    ' at the first character it cannot read and accepts only '.' as the decimal
                    ' point, so the formats must yield text it reads in full. For example, 2 × 500
                    ' gives 1000, 20% of that gives 200, and 800 remains.
                    ResultsGrid.CurrentRow.Cells("Nguyên giá").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Số lượng").Value) * Val(ResultsGrid.CurrentRow.Cells("Đơn giá").Value), AppSettings.AmountFormat)
                    ResultsGrid.CurrentRow.Cells("Giá trị hao mòn").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) * Val(ResultsGrid.CurrentRow.Cells("% Hao mòn").Value) / 100, AppSettings.DepreciationFormat)
                    ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) - Val(ResultsGrid.CurrentRow.Cells("Giá trị hao mòn").Value), AppSettings.AmountFormat)
                    If AppSettings.CurrentMode = "Tạo biên bản kiểm kê" Then
                        ' _noteFilter values other than the two listed leave the four allocation
                        ' cells as they were.
                        Select Case _noteFilter
                            Case ""
                                ' With _noteFilter "", each allocation is a plain percentage of
                                ' "Giá trị còn lại". For example, 800 at "% VATvào" 10 gives 80.
                                ResultsGrid.CurrentRow.Cells("Điều chỉnh KK").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% VATvào").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL phòng sử dụng").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% QLPSD").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL cho thuê").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% QLCT").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("KT VAT").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("Diện tích đất").Value) / 100, AppSettings.AllocationFormat)
                            Case "Quản lý phòng ban"
                                ' Division binds before subtraction, so this is "Giá trị còn lại"
                                ' − ("Nguyên giá" / (1 + rate/100)). For example, 800 − 1000/1.1
                                ' gives about −109.09, so results can be negative.
                                ResultsGrid.CurrentRow.Cells("Điều chỉnh KK").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% VATvào").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL phòng sử dụng").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% QLPSD").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL cho thuê").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% QLCT").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("KT VAT").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("Diện tích đất").Value) / 100), AppSettings.AllocationFormat)
                        End Select
                    End If
                    ' Runs after the row has changed so that the totals boxes follow it.
                    RecalculateTotals()
                End If
            Case "Đơn giá"
                ' Same chain as "Phần hao mòn", entered from the unit-price column.
                If MsgBox("ID tài sản : " & _statusFilter & vbCrLf & ResultsGrid.CurrentCell.Value & vbCrLf, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ResultsGrid.CurrentRow.Cells("Nguyên giá").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Số lượng").Value) * Val(ResultsGrid.CurrentRow.Cells("Đơn giá").Value), AppSettings.AmountFormat)
                    ResultsGrid.CurrentRow.Cells("Giá trị hao mòn").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) * Val(ResultsGrid.CurrentRow.Cells("% Hao mòn").Value) / 100, AppSettings.DepreciationFormat)
                    ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) - Val(ResultsGrid.CurrentRow.Cells("Giá trị hao mòn").Value), AppSettings.AmountFormat)
                    If AppSettings.CurrentMode = "Tạo biên bản kiểm kê" Then
                        Select Case _noteFilter
                            Case ""
                                ResultsGrid.CurrentRow.Cells("Điều chỉnh KK").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% VATvào").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL phòng sử dụng").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% QLPSD").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL cho thuê").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% QLCT").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("KT VAT").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("Diện tích đất").Value) / 100, AppSettings.AllocationFormat)
                            Case "Quản lý phòng ban"
                                ResultsGrid.CurrentRow.Cells("Điều chỉnh KK").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% VATvào").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL phòng sử dụng").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% QLPSD").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL cho thuê").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% QLCT").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("KT VAT").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("Diện tích đất").Value) / 100), AppSettings.AllocationFormat)
                        End Select
                    End If
                    RecalculateTotals()
                End If
            ' This branch keeps the existing "Nguyên giá" and recomputes only from the percentage
            ' onward. Its prompt text also differs from the other two branches.
            Case "Tỉ lệ khấu hao"
                If MsgBox("ID tài sản : " & _statusFilter & vbCrLf & ResultsGrid.CurrentCell.Value & " theo nhóm tài sản : ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ResultsGrid.CurrentRow.Cells("Giá trị hao mòn").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) * Val(ResultsGrid.CurrentRow.Cells("% Hao mòn").Value) / 100, AppSettings.DepreciationFormat)
                    ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) - Val(ResultsGrid.CurrentRow.Cells("Giá trị hao mòn").Value), AppSettings.AmountFormat)
                    If AppSettings.CurrentMode = "Tạo biên bản kiểm kê" Then
                        Select Case _noteFilter
                            Case ""
                                ResultsGrid.CurrentRow.Cells("Điều chỉnh KK").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% VATvào").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL phòng sử dụng").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% QLPSD").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL cho thuê").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("% QLCT").Value) / 100, AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("KT VAT").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) * Val(ResultsGrid.CurrentRow.Cells("Diện tích đất").Value) / 100, AppSettings.AllocationFormat)
                            Case "Quản lý phòng ban"
                                ResultsGrid.CurrentRow.Cells("Điều chỉnh KK").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% VATvào").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL phòng sử dụng").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% QLPSD").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("QL cho thuê").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("% QLCT").Value) / 100), AppSettings.AllocationFormat)
                                ResultsGrid.CurrentRow.Cells("KT VAT").Value = Format(Val(ResultsGrid.CurrentRow.Cells("Giá trị còn lại").Value) - Val(ResultsGrid.CurrentRow.Cells("Nguyên giá").Value) / (1 + Val(ResultsGrid.CurrentRow.Cells("Diện tích đất").Value) / 100), AppSettings.AllocationFormat)
                        End Select
                    End If
                    RecalculateTotals()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' On F2 it builds a command from fixed text plus VoucherNumberBox parsed as a number, and
    ''' passes it to builder.Execute. An empty or non-numeric VoucherNumberBox makes CDbl throw
    ''' before anything runs. _sqlText is shared with HandleGridKeyDown, which overwrites it.
    ''' </summary>
    Private Sub HandleF2Key(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            _sqlText = "Đơn giá" & CStr(CDbl(VoucherNumberBox.Text))
            builder.Execute(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' F1 on a matching column may open AssetLookupForm modally and then refreshes totals. Delete
    ''' branches on the row's "Số lượng" read with Val. A value of 0 only removes the row after
    ''' confirmation. A value above 0 also runs two commands and SaveSummary. Negative values match
    ''' neither case, so nothing happens.
    ''' </summary>
    Private Sub HandleGridKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                If ResultsGrid.Columns(ResultsGrid.CurrentCell.ColumnIndex).Name = "" Then
                    If AppSettings.SelectedAssetId = "" Then
                        AppSettings.LookupCaller = ""
                        ' ShowDialog blocks until the lookup form closes, so RecalculateTotals
                        ' sees anything that form changed.
                        My.Forms.AssetLookupForm.ShowDialog()
                    End If
                    RecalculateTotals()
                End If
            Case Keys.Delete
                Select Case Val(ResultsGrid.CurrentRow.Cells("Số lượng").Value)
                    Case 0
                        If MsgBox("Bạn có thực sự muốn xóa tài sản này ra khỏi biên bản ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ResultsGrid.Rows.Remove(ResultsGrid.CurrentRow)
                            RecalculateTotals()
                        End If
                    Case Is > 0
                        If MsgBox("Bạn có thực sự muốn trả số tài sản này vào kho ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' The first command carries the row's quantity and runs before the row
                            ' is removed, while CurrentRow still points at it.
                            _sqlText = "tài sản" & CStr(Val(ResultsGrid.CurrentRow.Cells("Số lượng").Value))
                            builder.Execute(_sqlText)
                            ResultsGrid.Rows.Remove(ResultsGrid.CurrentRow)
                            RecalculateTotals()
                            ' The second command is built after RecalculateTotals and SaveSummary,
                            ' so it reads DetailsTextBox19 as those calls leave it.
                            SaveSummary()

                            ' Replace doubles each single quote in NameTextBox and HeaderNotesBox
                            ' before they are embedded in the text. The dates are formatted with
                            ' AppSettings.DateFormat, and the numeric boxes pass through CDbl,
                            ' which throws if they are empty.
                            _sqlText = "Số quyết định : " & Format(DateToPicker.Value, AppSettings.DateFormat) & "Có hiệu lực đến ngày : " & Format(DateToPicker.Value, AppSettings.DateFormat) & "số biên bản : BBGTS-" & Replace(Trim(NameTextBox.Text), "'", "''") & "Số lượng hiện có : " & Format(DateFromPicker.Value, AppSettings.DateFormat) & "Giá trị : " & CStr(CDbl(DetailsTextBox19.Text)) & "Giá trị (tính bằng chữ) : " & CStr(CDbl(DetailsTextBox19.Text)) & "Thời gian giảm tài sản : " & CStr(CDbl(VoucherNumberBox.Text)) & "Lý do giảm tài sản : " & Replace(HeaderNotesBox.Text, "'", "''") & ""
                            builder.Execute(_sqlText)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Stops with a message and changes nothing when ResultsLabel14 is empty. Otherwise, in mode
    ''' "Tạo biên bản kiểm kê", it switches between two column sets depending on whether
    ''' ResultsLabel14 equals AppSettings.DefaultMinutesName. In other modes the column visibility
    ''' is left as it was.
    ''' </summary>
    Private Sub UpdateColumnEditability(sender As Object, e As CancelEventArgs)
        If ResultsLabel14.Text = "" Then
            MsgBox("Không thể điền rỗng biên bản vào, hãy vào phần Danh mục Biên bản để tạo biên bản", MsgBoxStyle.Information)
            Exit Sub
        End If
        If AppSettings.DefaultMinutesName = ResultsLabel14.Text Then
            ResultsLabel1.Text = ""
            unitSymbol.Text = ""
        Else
            ResultsLabel1.Text = ""
            unitSymbol.Text = ""
        End If
        If AppSettings.CurrentMode = "Tạo biên bản kiểm kê" Then
            ' On a match, "% VATvào" and "Điều chỉnh KK" are hidden and the "% QLCT", "QL cho
            ' thuê", "Diện tích đất" and "KT VAT" columns are shown. On no match the reverse
            ' applies. These are the same cells that HandleGridCellClick fills.
            If AppSettings.DefaultMinutesName = ResultsLabel14.Text Then
                Me.ResultsGrid.Columns("% VATvào").Visible = False
                Me.ResultsGrid.Columns("Điều chỉnh KK").Visible = False
                Me.ResultsGrid.Columns("% QLCT").Visible = True
                Me.ResultsGrid.Columns("QL cho thuê").Visible = True
                Me.ResultsGrid.Columns("Diện tích đất").Visible = True
                Me.ResultsGrid.Columns("KT VAT").Visible = True
            Else
                Me.ResultsGrid.Columns("% VATvào").Visible = True
                Me.ResultsGrid.Columns("Điều chỉnh KK").Visible = True
                Me.ResultsGrid.Columns("% QLCT").Visible = False
                Me.ResultsGrid.Columns("QL cho thuê").Visible = False
                Me.ResultsGrid.Columns("Diện tích đất").Visible = False
                Me.ResultsGrid.Columns("KT VAT").Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected in DetailGrid. With none or several selected,
    ''' nothing opens. It shows the default AssetDetailForm instance as an MDI child of SessionInfo
    ''' and focuses its AssetCodeBox.
    ''' </summary>
    Private Sub RefreshDataOnShown(sender As Object, e As EventArgs)
        If DetailGrid.SelectedRowsCount = 1 Then
            My.Forms.AssetDetailForm.MdiParent = My.Forms.SessionInfo
            My.Forms.AssetDetailForm.Show()
            My.Forms.AssetDetailForm.Activate()
            My.Forms.AssetDetailForm.AssetCodeBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Delegates entirely to SaveRecord, so what this handler resets depends on how that method
    ''' treats its two arguments.
    ''' </summary>
    Private Sub ResetFilter(sender As Object, e As EventArgs)
        SaveRecord("", "")
    End Sub

    ''' <summary>
    ''' Thin event wrapper, so that the public ExportToExcel can also be called directly.
    ''' </summary>
    Private Sub OnExportClicked(sender As Object, e As EventArgs)
        ExportToExcel()
    End Sub

    ''' <summary>
    ''' Writes GridControl to a single .xlsx file through DevExpress printing links. Cancelling the
    ''' dialog writes nothing and shows no message. The Using block disposes the dialog on both
    ''' paths.
    ''' </summary>
    Public Sub ExportToExcel()
        Using dialog As New SaveFileDialog()
            dialog.Filter = "Excel files|*.xlsx"
            If dialog.ShowDialog() = DialogResult.OK Then
                Dim ptbl As New PrintingSystemBase()
                Dim link As New CompositeLinkBase()
                ' The composite link must be bound to its printing system before pages can be
                ' created.
                link.PrintingSystemBase = ptbl
                Dim printableComponentLink1 As New PrintableComponentLinkBase()
                printableComponentLink1.Component = GridControl
                link.Links.Add(printableComponentLink1)
                Dim options As New XlsxExportOptions()
                ' SingleFilePageByPage keeps each printed page's layout but writes them all into
                ' the one chosen file.
                options.ExportMode = XlsxExportMode.SingleFilePageByPage
                ' Generates the pages from the added link, so it must come after Links.Add and
                ' before the export.
                link.CreatePageForEachLink()
                link.ExportToXlsx(dialog.FileName, options)
                ' The link is disposed before the printing system it was attached to.
                link.Dispose()
                ptbl.Dispose()
                MsgBox("Bạn đã lưu bảng danh sách tài sản thanh lí thành công ", MsgBoxStyle.Information)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Late-bound: sender must expose a settable BackgroundColor property, or VB raises a
    ''' MissingMemberException at run time. ApplyWhiteBackground sets the opposite colour.
    ''' </summary>
    Private Sub ApplyAquamarineBackground(sender As Object, e As EventArgs)
        sender.BackgroundColor = Color.Aquamarine
    End Sub

    ''' <summary>
    ''' Same late-bound rule as ApplyAquamarineBackground. This one sets the background back to
    ''' white.
    ''' </summary>
    Private Sub ApplyWhiteBackground(sender As Object, e As EventArgs)
        sender.BackgroundColor = Color.White
    End Sub
End Class
