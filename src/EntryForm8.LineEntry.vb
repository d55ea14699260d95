' Checks the line-entry boxes and appends each accepted entry as a new ResultsGrid row, then
' recomputes the subtotal, two percentage totals and grand total from the grid. It also routes
' keystrokes, focus changes and leave events to modal lookup dialogs. OnSaveClick2 fills a row and
' then calls RecalculateTotals. OnRowChanged refills the two percentage boxes that
' RecalculateTotals reads in one company-type branch, so the totals follow the selected category.
' State passes through AppSettings values (TypedKey, HelpTable, SearchTable, LookupResult), which
' are set before each dialog opens, and through the fields _noteFilter, _formMode, _isLoading and
' _minusEntered.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class EntryForm8
    Inherits Form

    ''' <summary>
    ''' Runs four checks in order and stops at the first failure, after showing a message and
    ''' focusing the offending control. Only when all four pass is a row added, totals recalculated,
    ''' the row numbered and the boxes reset for the next entry.
    ''' </summary>
    Private Sub OnSaveClick2(sender As Object, e As EventArgs)
        ' Trim makes a code made only of spaces count as blank.
        If Trim(FilterCodeBox.Text) = "" Then
            MsgBox([Module].ur(Of String)(1231573747UI), MsgBoxStyle.Information)
            FilterCodeBox.Focus()
            Exit Sub
        End If
        ' Empty or non-numeric text in either numeric box is turned away with the same message as
        ' a zero, before CDbl reads the box.
        If Not IsNumeric(FilterRefBox.Text) OrElse CDbl(FilterRefBox.Text) = 0 Then
            MsgBox([Module].ur(Of String)(560349069UI), MsgBoxStyle.Information)
            FilterRefBox.Focus()
            Exit Sub
        End If
        ' Uses the same rule as the box above: empty, non-numeric or zero text is turned away
        ' before CDbl reads it.
        If Not IsNumeric(FilterNotesBox.Text) OrElse CDbl(FilterNotesBox.Text) = 0 Then
            MsgBox([Module].up(Of String)(239927733UI), MsgBoxStyle.Information)
            FilterNotesBox.Focus()
            Exit Sub
        End If

        ' SelectedIndex is -1 when nothing is chosen in the combo box.
        If UnitComboBox.SelectedIndex = -1 Then
            MsgBox([Module].us(Of String)(2048305577UI), MsgBoxStyle.Information)
            UnitComboBox.Focus()
            Exit Sub
        End If

        '======================== DESDE AQUI GUARDAMOS LAS FILAS CARGADAS EN LA GRILLA

        ResultsGrid.Rows.Add()
        ' Every write below targets Rows.Count - 1, the row just added. That holds only while the
        ' grid shows no trailing new-row placeholder (AllowUserToAddRows off); otherwise Rows.Add
        ' inserts above the placeholder and the last index is the placeholder. FilterNameBox,
        ' ResultsTextBox5 to 7, ResultsLabel9 and RemarkLabel are not checked above, so they must
        ' already hold numeric text, because CDbl raises an exception on empty or non-numeric
        ' text.
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].us(Of String)(2715008816UI)).Value = 0
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(2833120249UI)).Value = 0
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(700082604UI)).Value = CDbl(ResultsLabel9.Text)
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(275206629UI)).Value = FilterCodeBox.Text
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(530892047UI)).Value = CDbl(FilterRefBox.Text)
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].uq(Of String)(2170723063UI)).Value = UnitComboBox.Text
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(667567292UI)).Value = CDbl(FilterNotesBox.Text)
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(3590188532UI)).Value = CDbl(FilterNameBox.Text)
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ut(Of String)(4210064564UI)).Value = CDbl(ResultsTextBox5.Text)
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(3814515166UI)).Value = CDbl(ResultsTextBox6.Text)
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].us(Of String)(1339394332UI)).Value = CDbl(ResultsTextBox7.Text)
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(3010358306UI)).Value = 0
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(66915337UI)).Value = CDbl(RemarkLabel.Text)
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(3398191346UI)).Value = Trim(ResultsLabel20.Text)

        ' The extra columns are filled only for one company type. For any other type the row keeps
        ' just the columns set above.
        If AppSettings.CompanyType = [Module].uq(Of String)(2815902512UI) Then
            ' UCase on both sides makes the location comparison case-insensitive. Both branches
            ' read only the first row of ExportDataSet's first table, so that row must exist or
            ' the indexing raises an exception.
            If UCase(AppSettings.HomeLocation) = UCase(ResultsLabel14.Text) Then
                AddRow([Module].ur(Of String)(1813108325UI), [Module].ur(Of String)(2650377191UI), CDbl(DetailTextBox.Text))
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].uq(Of String)(211672688UI)).Value = 0
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(613071459UI)).Value = 0
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ut(Of String)(2913225748UI)).Value = 0
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(1545166726UI)).Value = 0
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(2919616203UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].us(Of String)(2833880615UI))
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].uq(Of String)(4150031916UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].up(Of String)(2536088076UI))
                ' If _noteFilter matches neither case, both amount columns stay unset for this
                ' row.
                Select Case _noteFilter
                    Case [Module].uq(Of String)(208108348UI)
                        ' Applies each percentage straight to the amount in ResultsTextBox7.
                        ' Example: 200 with a value of 10 gives 200 * 10 / 100 = 20, formatted
                        ' with AmountFormat.
                        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ut(Of String)(3280570611UI)).Value = Format(CDbl(ResultsTextBox7.Text) * Val(ExportDataSet.Tables(0).Rows(0)([Module].ut(Of String)(844591221UI))) / 100, AppSettings.AmountFormat)
                        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].us(Of String)(3026222690UI)).Value = Format(CDbl(ResultsTextBox7.Text) * Val(ExportDataSet.Tables(0).Rows(0)([Module].us(Of String)(3002004459UI))) / 100, AppSettings.AmountFormat)
                    Case [Module].ut(Of String)(1698379956UI)
                        ' Treats the ResultsTextBox7 amount as already including both percentages
                        ' and divides them back out before splitting. Example: 121 with values 21
                        ' and 0 gives divisor 1 + 21 / 100 = 1.21, so the net value is 100.
                        Dim divisor As Double = 1 + (Val(ExportDataSet.Tables(0).Rows(0)([Module].ur(Of String)(3118589971UI))) + Val(ExportDataSet.Tables(0).Rows(0)([Module].ur(Of String)(1835934015UI)))) / 100
                        ' The net value is rounded through Format with NumberFormat and read back
                        ' with CDbl, so both amounts below are computed from the rounded figure,
                        ' not the raw quotient.
                        Dim netValue As Double = CDbl(Format(CDbl(ResultsTextBox7.Text) / divisor, AppSettings.NumberFormat))
                        ' Continuing the example: a net value of 100 with a value of 21 gives 21.
                        ' The cell receives the formatted string, not a Double.
                        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].uq(Of String)(899089105UI)).Value = Format(netValue * Val(ExportDataSet.Tables(0).Rows(0)([Module].up(Of String)(20581744UI))) / 100, AppSettings.AmountFormat)
                        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].us(Of String)(3026222690UI)).Value = Format(netValue * Val(ExportDataSet.Tables(0).Rows(0)([Module].up(Of String)(2536088076UI))) / 100, AppSettings.AmountFormat)
                End Select
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(3540299195UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].us(Of String)(3764967258UI))
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(2415817819UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].ut(Of String)(4223053853UI))
                ' Moves the category combo to the value stored in the export row, keeping the
                ' combo in step with the row just written.
                CategoryComboBox.SelectedValue = ExportDataSet.Tables(0).Rows(0)([Module].uq(Of String)(687150112UI))
            Else
                ' Used when the home location differs from ResultsLabel14. Here the first pair of
                ' columns is filled from the export row, and the second pair is zeroed below, the
                ' reverse of the branch above.
                AddRow([Module].us(Of String)(672691093UI), [Module].us(Of String)(498503251UI), CDbl(DetailTextBox.Text))
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].uq(Of String)(211672688UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].uq(Of String)(4056962279UI))
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(918787098UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].ur(Of String)(1835934015UI))
                Select Case _noteFilter
                    Case [Module].us(Of String)(1050969742UI)
                        ' Same direct percentage rule as the matching branch above: the gross
                        ' amount times the value, divided by 100.
                        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ut(Of String)(1046816645UI)).Value = Format(CDbl(ResultsTextBox7.Text) * Val(ExportDataSet.Tables(0).Rows(0)([Module].uq(Of String)(4056962279UI))) / 100, AppSettings.AmountFormat)
                        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(1545166726UI)).Value = Format(CDbl(ResultsTextBox7.Text) * Val(ExportDataSet.Tables(0).Rows(0)([Module].ur(Of String)(1835934015UI))) / 100, AppSettings.AmountFormat)
                    Case [Module].ur(Of String)(940806458UI)
                        ' Same back-out rule as above: the divisor is 1 plus the sum of two
                        ' percentages over 100, and the net value is rounded before the split.
                        Dim divisor As Double = 1 + (Val(ExportDataSet.Tables(0).Rows(0)([Module].up(Of String)(20581744UI))) + Val(ExportDataSet.Tables(0).Rows(0)([Module].uq(Of String)(3700354211UI)))) / 100
                        Dim netValue As Double = CDbl(Format(CDbl(ResultsTextBox7.Text) / divisor, AppSettings.NumberFormat))
                        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(613071459UI)).Value = Format(netValue * Val(ExportDataSet.Tables(0).Rows(0)([Module].ur(Of String)(3118589971UI))) / 100, AppSettings.AmountFormat)
                        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(2162896911UI)).Value = Format(netValue * Val(ExportDataSet.Tables(0).Rows(0)([Module].up(Of String)(2536088076UI))) / 100, AppSettings.AmountFormat)
                End Select
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ut(Of String)(664629388UI)).Value = 0
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].us(Of String)(569210449UI)).Value = 0
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].us(Of String)(3933091102UI)).Value = 0
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ut(Of String)(1571859750UI)).Value = 0
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].uq(Of String)(1471163119UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].ur(Of String)(1590011776UI))
                ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].up(Of String)(2415817819UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].ut(Of String)(4223053853UI))
                CategoryComboBox.SelectedValue = ExportDataSet.Tables(0).Rows(0)([Module].ur(Of String)(1590011776UI))
            End If
            ' Set for both location branches, but only inside the company-type check.
            ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].us(Of String)(877053761UI)).Value = ExportDataSet.Tables(0).Rows(0)([Module].uq(Of String)(1731174597UI))
        End If

        ' Called after all cells are filled so the new row is included in the totals.
        RecalculateTotals()

        ' The first row takes its number from the database. Every later row takes the previous
        ' row's value plus one through Val, so a previous value of 7 gives 8, and an empty
        ' previous cell gives 1.
        If ResultsGrid.Rows.Count = 1 Then
            ' The query text is built by concatenating the period start and end, formatted with
            ' DateFormat, and the branch id. The single value it returns is written into the row.
            _sqlText = [Module].uq(Of String)(3975998782UI) & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & [Module].ut(Of String)(2165616949UI) & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & [Module].ut(Of String)(3249050272UI) & AppSettings.BranchId
            ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].uq(Of String)(2739270124UI)).Value = _dataAccess.ExecuteScalar(_sqlText)
        Else
            ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells([Module].ur(Of String)(186317948UI)).Value = Val(ResultsGrid.Rows(ResultsGrid.Rows.Count - 2).Cells([Module].uq(Of String)(2739270124UI)).Value) + 1
        End If

        'SE AJUSTAN LOS ANCHOS DE COLUMNAS AL TAMAÑO MAYOR DE CARACTERES INGRESADOS
        ResultsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        'VACIA LAS CAJAS PARA SEGUIR LA CARGA DE LA GRILLA
        FilterCodeBox.Clear()
        FilterNotesBox.Clear()
        FilterRefBox.Clear()
        FilterNameBox.Clear()
        ResultsTextBox5.Clear()
        ResultsTextBox6.Clear()
        ResultsTextBox7.Clear()
        ResultsLabel8.Text = [Module].us(Of String)(1020959374UI)
        FilterCodeBox.Focus()
        ResultsLabel9.Text = [Module].ut(Of String)(1052384737UI)
        ' Resetting to "0" rather than clearing keeps the later CDbl(DetailTextBox.Text) from
        ' failing on empty text.
        DetailTextBox.Text = CStr(0)
        ' Index 0 requires the combo to hold at least one item; otherwise the assignment raises an
        ' exception.
        UnitComboBox.SelectedIndex = 0
        FilterNotesBox.Clear()
        FilterNameBox.Clear()
        ResultsLabel20.Text = [Module].ur(Of String)(2703928673UI)
        RemarkLabel.Text = [Module].uq(Of String)(2455784005UI)
    End Sub


    ''' <summary>
    ''' Rebuilds every total from the grid rows and never adds to the previous totals. The subtotal
    ''' depends on _noteFilter, the two percentage boxes depend on AppSettings.CompanyType, and the
    ''' grand total adds them with BankTextBox. Callers include OnSaveClick2 after each new row and
    ''' OnRowChanged after a category change.
    ''' </summary>
    Public Sub RecalculateTotals()
        Dim extraTotal As Double = 0

        ' SubtotalBox itself is the accumulator. It is reset to "0" and each row is added through
        ' a CDbl/CStr round trip, so if _noteFilter matches neither case the subtotal stays 0.
        SubtotalBox.Text = CStr(0)
        Select Case _noteFilter
            Case [Module].up(Of String)(1774040241UI)
                For i As Integer = 0 To ResultsGrid.Rows.Count - 1
                    ' Val turns an empty or non-numeric cell into 0, so blank rows add nothing.
                    SubtotalBox.Text = CStr(CDbl(SubtotalBox.Text) + Val(ResultsGrid.Rows(i).Cells([Module].us(Of String)(1339394332UI)).Value))
                    extraTotal = extraTotal + ResultsGrid.Rows(i).Cells([Module].ur(Of String)(2978757254UI)).Value
                Next
            Case [Module].ur(Of String)(940806458UI)
                For i As Integer = 0 To ResultsGrid.Rows.Count - 1
                    ' The net line value is the gross column minus four deduction columns.
                    ' Example: 121 gross with deductions 21, 0, 0 and 0 adds 100 to the subtotal.
                    SubtotalBox.Text = CStr(CDbl(SubtotalBox.Text) + Val(ResultsGrid.Rows(i).Cells([Module].us(Of String)(1339394332UI)).Value) _
                        - Val(ResultsGrid.Rows(i).Cells([Module].us(Of String)(1626389975UI)).Value) - Val(ResultsGrid.Rows(i).Cells([Module].uq(Of String)(2180852302UI)).Value) _
                        - Val(ResultsGrid.Rows(i).Cells([Module].up(Of String)(2791773494UI)).Value) - Val(ResultsGrid.Rows(i).Cells([Module].us(Of String)(3026222690UI)).Value))
                    extraTotal = extraTotal + ResultsGrid.Rows(i).Cells([Module].ut(Of String)(3525470112UI)).Value
                Next
        End Select

        Select Case AppSettings.CompanyType
            ' This company type sums the per-row amount columns filled in OnSaveClick2 into the
            ' two boxes, then formats both with TaxFormat.
            Case [Module].us(Of String)(3857736266UI)
                DetailsTextBox17.Text = [Module].ur(Of String)(3843872852UI)
                DiscountTotalBox.Text = [Module].up(Of String)(857781897UI)
                For i As Integer = 0 To ResultsGrid.Rows.Count - 1
                    DetailsTextBox17.Text = CStr(CDbl(DetailsTextBox17.Text) + Val(ResultsGrid.Rows(i).Cells([Module].ut(Of String)(1046816645UI)).Value) + Val(ResultsGrid.Rows(i).Cells([Module].ut(Of String)(3280570611UI)).Value))
                    DiscountTotalBox.Text = CStr(CDbl(DiscountTotalBox.Text) + Val(ResultsGrid.Rows(i).Cells([Module].up(Of String)(2162896911UI)).Value) + Val(ResultsGrid.Rows(i).Cells([Module].us(Of String)(3026222690UI)).Value))
                Next
                DetailsTextBox17.Text = Format(CDbl(DetailsTextBox17.Text), AppSettings.TaxFormat)
                DiscountTotalBox.Text = Format(CDbl(DiscountTotalBox.Text), AppSettings.TaxFormat)
            ' This company type applies the percentages held in DetailsTextBox18 and DepthTextBox,
            ' which OnRowChanged fills, to the whole subtotal. Example: subtotal 100 at 21 gives
            ' 21.00.
            Case [Module].ut(Of String)(2013600900UI)
                DetailsTextBox17.Text = Format(CDbl(SubtotalBox.Text) * CDbl(DetailsTextBox18.Text) / 100, AppSettings.TaxFormat)
                DiscountTotalBox.Text = Format(CDbl(SubtotalBox.Text) * CDbl(DepthTextBox.Text) / 100, AppSettings.TaxFormat)
            ' For any other company type a message is shown and both boxes keep their earlier
            ' text, which the grand total below still reads.
            Case Else
                MsgBox([Module].uq(Of String)(1055864320UI), MsgBoxStyle.Information)
        End Select

        ' The grand total is subtotal + both percentage boxes + BankTextBox, for example 100 + 21
        ' + 0 + 5 = 126. Each box must hold numeric text, because CDbl raises an exception on
        ' empty text.
        DetailsTextBox19.Text = Format(CDbl(SubtotalBox.Text) + CDbl(DetailsTextBox17.Text) + CDbl(DiscountTotalBox.Text) + CDbl(BankTextBox.Text), AppSettings.TotalFormat)
    End Sub


    ''' <summary>
    ''' On Enter with a non-empty sender value, a default is written into a blank target property
    ''' and a key sequence is sent on. Every property here is read and written by name through late
    ''' binding, so the sender may be any control that exposes them.
    ''' </summary>
    Private Sub OnCodeKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) And NewLateBinding.LateGet(sender, Nothing, [Module].up(Of String)(29589805UI), New Object() {}, Nothing, Nothing, Nothing) <> "" Then
            If Trim(CStr(NewLateBinding.LateGet(sender, Nothing, [Module].ur(Of String)(3354492888UI), New Object() {}, Nothing, Nothing, Nothing))) = "" Then
                NewLateBinding.LateSet(sender, Nothing, [Module].uq(Of String)(1145949912UI), New Object() {[Module].ut(Of String)(844635106UI)}, Nothing, Nothing)
            End If
            SendKeys.Send([Module].uq(Of String)(1427840335UI))
        End If

        ' In Visual Basic And binds tighter than Or, so the test is three ranges: A-Z (65-90), a-z
        ' (97-122) and 0-9 (48-57). For example, 'b' is 98 and passes, while '.' is 46 and does
        ' not.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or
            Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or
            Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

            ' TypedKey is set for every letter or digit, even when no dialog follows.
            AppSettings.TypedKey = CStr(e.KeyChar)

            ' The modal dialog opens only for FilterCodeBox and only while LookupResult is empty.
            ' ShowDialog blocks this handler until the dialog closes.
            If sender.Equals(FilterCodeBox) AndAlso AppSettings.LookupResult = "" Then
                AppSettings.HelpTable = [Module].up(Of String)(1352077497UI)
                My.Forms.HelpLookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the help lookup only while LookupResult is empty. F2 opens NewRecordForm as a
    ''' non-modal MDI child of SessionInfo, but only when a company code is set. Escape moves focus
    ''' to SubtotalBox.
    ''' </summary>
    Private Sub OnLineKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                If AppSettings.LookupResult = "" Then
                    AppSettings.HelpTable = [Module].uq(Of String)(1898675860UI)
                    My.Forms.HelpLookupForm.ShowDialog()
                End If
            Case Keys.F2
                If AppSettings.CompanyCode <> "" Then
                    ' IsNewRecord and HelpView are set before Show, so they are already in place
                    ' when the form is shown.
                    AppSettings.IsNewRecord = True
                    AppSettings.HelpView = [Module].ut(Of String)(796682578UI)
                    My.Forms.NewRecordForm.MdiParent = My.Forms.SessionInfo
                    My.Forms.NewRecordForm.Show()
                End If
            Case Keys.Escape
                SubtotalBox.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the same help table as F1 in OnLineKeyDown, but does so on every entry into the
    ''' control while LookupResult is empty.
    ''' </summary>
    Private Sub OnStatusEnter(sender As Object, e As EventArgs)
        If AppSettings.LookupResult = "" Then
            AppSettings.HelpTable = [Module].uq(Of String)(1898675860UI)
            My.Forms.HelpLookupForm.ShowDialog()
        End If
    End Sub

    Private Sub OnEntryFocus(sender As Object, e As EventArgs)
        ' Does nothing unless _formMode is 1.
        If _formMode <> 1 Then Exit Sub

        If (sender Is FilterCodeBox) = True AndAlso AppSettings.LookupResult = "" Then
            AppSettings.HelpTable = [Module].us(Of String)(254752710UI)
            My.Forms.HelpLookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Every property is reached by name through late binding. If a value two property steps deep
    ''' is positive and another value on the sender equals -1, that value is set to 0. A boolean
    ''' property is set to True every time. Both operands of And are always evaluated.
    ''' </summary>
    Private Sub OnValidateRow(sender As Object, e As EventArgs)
        If NewLateBinding.LateGet(NewLateBinding.LateGet(sender, Nothing, [Module].ut(Of String)(3165581554UI), New Object() {}, Nothing, Nothing, Nothing), Nothing, [Module].up(Of String)(3591424964UI), New Object() {}, Nothing, Nothing, Nothing) > 0 And
            NewLateBinding.LateGet(sender, Nothing, [Module].ut(Of String)(3352964584UI), New Object() {}, Nothing, Nothing, Nothing) = -1 Then
            NewLateBinding.LateSet(sender, Nothing, [Module].uq(Of String)(4061139942UI), New Object() {0}, Nothing, Nothing)
        End If
        NewLateBinding.LateSet(sender, Nothing, [Module].ut(Of String)(3532926417UI), New Object() {True}, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Enter sends the same key sequence that OnCodeKeyPress sends.
    ''' </summary>
    Private Sub OnQuantityKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then SendKeys.Send([Module].uq(Of String)(1427840335UI))
    End Sub

    ''' <summary>
    ''' Allows digits through IsNumericKey, always allows backspace, allows one '.' gate opening,
    ''' and allows one '-' gate opening on BankTextBox only. During KeyPress the sender's text does
    ''' not yet include the key being pressed.
    ''' </summary>
    Private Sub OnAmountKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then SendKeys.Send([Module].ut(Of String)(829766381UI))

        ' Backspace leaves before any filtering, so it is never cancelled.
        If e.KeyChar = ChrW(8) Then Exit Sub

        ' _isLoading works as a one-shot gate for '.'. It is cleared whenever the late-bound test
        ' on the sender's current text returns False.
        If Not NewLateBinding.LateGet(NewLateBinding.LateGet(sender, Nothing, [Module].uq(Of String)(1145949912UI), New Object() {}, Nothing, Nothing, Nothing), Nothing, [Module].up(Of String)(3247741185UI), New Object() {[Module].up(Of String)(583718220UI)}, Nothing, Nothing, Nothing) Then
            _isLoading = False
        End If

        ' The first '.' after the gate is cleared is let through and closes the gate. Later '.'
        ' keys fall through to the IsNumericKey check.
        If e.KeyChar = "."c And Not _isLoading Then
            _isLoading = True
            Exit Sub
        End If

        ' The same gate logic runs for '-', tracked by _minusEntered, but only when the sender is
        ' BankTextBox.
        If sender.Equals(BankTextBox) Then
            If Not NewLateBinding.LateGet(NewLateBinding.LateGet(sender, Nothing, [Module].uq(Of String)(1145949912UI), New Object() {}, Nothing, Nothing, Nothing), Nothing, [Module].ut(Of String)(1813061818UI), New Object() {[Module].uq(Of String)(1055918221UI)}, Nothing, Nothing, Nothing) Then
                _minusEntered = False
            End If

            If e.KeyChar = "-"c And Not _minusEntered Then
                _minusEntered = True
                Exit Sub
            End If
        End If

        'Valida que sólo se ingresen números en esa caja de texto
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0) 'Cancela la pulsación de teclas!
        End If
    End Sub

    ''' <summary>
    ''' Uses the same letter and digit ranges as OnCodeKeyPress. Each of the three boxes selects its
    ''' own SearchTable before the modal search dialog opens, and any other sender only records
    ''' TypedKey.
    ''' </summary>
    Private Sub OnSearchKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then SendKeys.Send([Module].ur(Of String)(224990171UI))

        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or
            Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or
            Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

            AppSettings.TypedKey = CStr(e.KeyChar)

            If sender.Equals(HeaderRefBox) Then
                AppSettings.SearchTable = [Module].uq(Of String)(3334105911UI)
                My.Forms.SearchLookupForm.ShowDialog()
            End If

            If sender.Equals(DescriptionTextBox) Then
                AppSettings.SearchTable = [Module].ut(Of String)(4186298948UI)
                My.Forms.SearchLookupForm.ShowDialog()
            End If

            If sender.Equals(KeyBox) Then
                AppSettings.SearchTable = [Module].uq(Of String)(1008318229UI)
                My.Forms.SearchLookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only warns when From is later than To. e.Cancel is left unchanged, so focus still leaves the
    ''' picker.
    ''' </summary>
    Private Sub OnDateRangeValidating(sender As Object, e As CancelEventArgs)
        If DateFromPicker.Value.Date > DateToPicker.Value.Date Then
            MsgBox([Module].up(Of String)(1242625986UI) & DateFromPicker.Value.Date & [Module].up(Of String)(1125120239UI) & DateToPicker.Value.Date & [Module].up(Of String)(1626154113UI), MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnRowChanged(sender As Object, e As EventArgs)
        ' Not binds looser than =, so each test reads as "index is not -1" and "mode is not -1".
        ' And evaluates both tests, while AndAlso skips them when the company type differs.
        If AppSettings.CompanyType = [Module].up(Of String)(3081195491UI) AndAlso (Not CategoryComboBox.SelectedIndex = -1 And Not _formMode = -1) Then
            ' The combo's SelectedIndex is used as a row index into ResultDataSet's first table,
            ' so the combo items must be in the same order as that table's rows.
            Dim unitType As Object = ResultDataSet.Tables(0).Rows(CategoryComboBox.SelectedIndex)([Module].ur(Of String)(3670227849UI))
            ' unitType is an Object compared with strings through late binding. A value matching
            ' neither string leaves both labels unchanged.
            If unitType = [Module].up(Of String)(1301828296UI) Then
                ResultsLabel1.Text = [Module].uq(Of String)(2963965967UI)
                UnitSymbolLabel.Text = [Module].us(Of String)(3759883301UI)
            ElseIf unitType = [Module].ur(Of String)(902364592UI) Then
                ResultsLabel1.Text = [Module].ut(Of String)(393970734UI)
                UnitSymbolLabel.Text = [Module].up(Of String)(4132290247UI)
            End If
            ' Refills the two percentage boxes and then recalculates, so the percentage branch of
            ' RecalculateTotals picks up the new category at once.
            DetailsTextBox18.Text = CStr(ResultDataSet.Tables(0).Rows(CategoryComboBox.SelectedIndex)([Module].us(Of String)(2833880615UI)))
            DepthTextBox.Text = CStr(ResultDataSet.Tables(0).Rows(CategoryComboBox.SelectedIndex)([Module].us(Of String)(3002004459UI)))
            RecalculateTotals()
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the search dialog with the same table that OnSearchKeyPress uses for HeaderRefBox.
    ''' F2 opens NewEntryForm as a non-modal MDI child of SessionInfo.
    ''' </summary>
    Private Sub OnPriceKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.SearchTable = [Module].uq(Of String)(3334105911UI)
                My.Forms.SearchLookupForm.ShowDialog()
            Case Keys.F2
                My.Forms.NewEntryForm.MdiParent = My.Forms.SessionInfo
                My.Forms.NewEntryForm.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the modal search on every entry into the control, with no check of LookupResult or
    ''' _formMode.
    ''' </summary>
    Private Sub OnPriceEnter(sender As Object, e As EventArgs)
        AppSettings.SearchTable = [Module].us(Of String)(2696759767UI)
        My.Forms.SearchLookupForm.ShowDialog()
    End Sub

    Private Sub OnPriceLeave(sender As Object, e As EventArgs)
        ' Only in _formMode 1, and only when HeaderRefBox is the control being left.
        If _formMode = 1 AndAlso (sender Is HeaderRefBox) = True Then
            AppSettings.SearchTable = [Module].ur(Of String)(3700815459UI)
            My.Forms.SearchLookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same layout as OnPriceKeyDown, but F1 selects a different search table.
    ''' </summary>
    Private Sub OnDiscountKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.SearchTable = [Module].uq(Of String)(863649154UI)
                My.Forms.SearchLookupForm.ShowDialog()
            Case Keys.F2
                My.Forms.NewEntryForm.MdiParent = My.Forms.SessionInfo
                My.Forms.NewEntryForm.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the search with the same table as F1 in OnDiscountKeyDown, on every entry into the
    ''' control.
    ''' </summary>
    Private Sub OnDiscountEnter(sender As Object, e As EventArgs)
        AppSettings.SearchTable = [Module].uq(Of String)(863649154UI)
        My.Forms.SearchLookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only in _formMode 1, and only when DescriptionTextBox is the control being left. It uses the
    ''' table that OnSearchKeyPress uses for that box.
    ''' </summary>
    Private Sub OnDiscountLeave(sender As Object, e As EventArgs)
        If _formMode = 1 AndAlso (sender Is DescriptionTextBox) = True Then
            AppSettings.SearchTable = [Module].ut(Of String)(4186298948UI)
            My.Forms.SearchLookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the selected quantity and price in AppSettings and puts each related box back
    ''' to its starting text. Escape moves focus to DeleteButton, and F1 opens the search dialog.
    ''' </summary>
    Private Sub OnGridKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                AppSettings.SelectedQuantity = 0
                AppSettings.SelectedPrice = 0
                OpeningBox.Text = CStr(0)
                AmountLabel.Text = CStr(0)
                KeyBox.Text = ""
                DetailsTextBox1.Text = [Module].ut(Of String)(3516388904UI)
                StatusBox.Text = [Module].uq(Of String)(4285114660UI)
                CountryTextBox.Text = [Module].ur(Of String)(3843872852UI)
                DetailsTextBox9.Text = [Module].uq(Of String)(4285114660UI)
                Reference2Box.Text = [Module].uq(Of String)(4285114660UI)
                ContactTextBox.Text = [Module].ut(Of String)(844635106UI)
                DetailsTextBox7.Text = [Module].up(Of String)(857781897UI)
                SourceBox.Text = [Module].ur(Of String)(3843872852UI)
                CityTextBox.Text = [Module].uq(Of String)(4285114660UI)
                DetailsTextBox3.Text = [Module].ut(Of String)(844635106UI)
                AmountTextBox.Text = [Module].ur(Of String)(3843872852UI)
            Case Keys.Escape
                DeleteButton.Focus()
            Case Keys.F1
                AppSettings.SearchTable = [Module].ut(Of String)(1787425543UI)
                My.Forms.SearchLookupForm.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same search table that OnSearchKeyPress uses for KeyBox.
    ''' </summary>
    Private Sub OnNoteEnter(sender As Object, e As EventArgs)
        AppSettings.SearchTable = [Module].uq(Of String)(1008318229UI)
        My.Forms.SearchLookupForm.ShowDialog()
    End Sub

    Private Sub OnNoteLeave(sender As Object, e As EventArgs)
        ' Only in _formMode 1, and only when KeyBox is the control being left.
        If _formMode = 1 AndAlso (sender Is KeyBox) = True Then
            AppSettings.SearchTable = [Module].up(Of String)(3278819962UI)
            My.Forms.SearchLookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' StartDatePicker is the From date plus the number of days in HeaderEndBox. For example, "30"
    ''' gives 30 days later and "1.5" gives a day and a half. HeaderEndBox must hold numeric text
    ''' for CDbl.
    ''' </summary>
    Private Sub OnStartDateChanged(sender As Object, e As EventArgs)
        StartDatePicker.Value = DateFromPicker.Value.AddDays(CDbl(HeaderEndBox.Text))
    End Sub

    ''' <summary>
    ''' Uses the same rule as OnStartDateChanged, so a change to either date recomputes
    ''' StartDatePicker the same way.
    ''' </summary>
    Private Sub OnEndDateChanged(sender As Object, e As EventArgs)
        StartDatePicker.Value = DateFromPicker.Value.AddDays(CDbl(HeaderEndBox.Text))
    End Sub

    ''' <summary>
    ''' Acts only when DetailGrid has a selected row. It shows that row and switches the buttons
    ''' into edit mode: Save, Cancel and ActionButton3 on; Delete and Print off.
    ''' </summary>
    Private Sub OnSearchChanged(sender As Object, e As EventArgs)
        If DetailGrid.GetSelectedRows().Length <> 0 Then
            ShowSelectedRow()
            SaveButton.Enabled = True
            CancelEditButton.Enabled = True
            ActionButton3.Enabled = True
            DeleteButton.Enabled = False
            PrintButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The row is shown and the buttons are switched before the checks below, so they stay switched
    ''' even when a check stops the method. EnableBrowsing runs only after both checks pass.
    ''' </summary>
    Private Sub OnPostClick(sender As Object, e As EventArgs)
        If DetailGrid.GetSelectedRows().Length <> 0 Then
            ShowSelectedRow()
            SaveButton.Enabled = True
            CancelEditButton.Enabled = True
            ActionButton3.Enabled = True
            DeleteButton.Enabled = False
            PrintButton.Enabled = False

            ' A role at index 0 skips the permission test. And still evaluates HasPermission for
            ' that role, but the result then has no effect.
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasPermission([Module].us(Of String)(3140579428UI)) Then
                MsgBox([Module].uq(Of String)(425286049UI), MsgBoxStyle.Information)
                Exit Sub
            End If

            If Not AppSettings.IsOptionEnabled([Module].ut(Of String)(1280878380UI)) Then
                MsgBox([Module].ut(Of String)(1601562092UI), MsgBoxStyle.Information)
                Exit Sub
            End If

            EnableBrowsing()
        End If
    End Sub

    ''' <summary>
    ''' Same selection handling as OnSearchChanged, driven by a key press.
    ''' </summary>
    Private Sub OnSearchKeyDown(sender As Object, e As KeyEventArgs)
        If DetailGrid.GetSelectedRows().Length <> 0 Then
            ShowSelectedRow()
            SaveButton.Enabled = True
            CancelEditButton.Enabled = True
            ActionButton3.Enabled = True
            DeleteButton.Enabled = False
            PrintButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the numeric value of one late-bound property back into another. OnCodeKeyPress reads
    ''' both properties. Val keeps the leading number, so "12abc" gives 12 and empty text gives 0.
    ''' </summary>
    Private Overloads Sub OnFormClosing(sender As Object, e As CancelEventArgs)
        NewLateBinding.LateSet(sender, Nothing, [Module].ur(Of String)(3354492888UI), New Object() {Val(NewLateBinding.LateGet(sender, Nothing, [Module].up(Of String)(29589805UI), New Object() {}, Nothing, Nothing, Nothing))}, Nothing, Nothing)
    End Sub

End Class
