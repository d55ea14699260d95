Partial Public Class RecordEditorForm8
    Inherits Form

#Region "Global Variable Part Declaration..."
    'Common Global Variable Declaration Part
    Dim _minusEntered As Boolean
    ''' <summary>
    ''' Scope code appended to the end of the SQL built in SubmitRecord and IsDuplicateEntry, so
    ''' every query from those two methods is filtered by whatever value this field holds when they
    ''' run.
    ''' </summary>
    Dim _scopeCode As String
#End Region

    ''' <summary>
    ''' Output box filled by RefreshSummary; it is only written, never read back by this code.
    ''' </summary>
    Friend SummaryBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Cleared together with the other charge fields when Delete is pressed in OnGridDeleteKey.
    ''' </summary>
    Friend bkke As System.Windows.Forms.TextBox

#Region "Comman Procedure Part Declaration..."

    ''' <summary>
    ''' Runs only in edit mode 1 and is triggered by OnTypeChanged; it picks a query from the
    ''' category and ComboBox2 texts, runs it, and puts the resulting date into the end date picker.
    ''' If ComboBox2 holds a value no branch expects, it shows a message, focuses the combo and
    ''' leaves the picker unchanged.
    ''' </summary>
    Public Sub SubmitRecord()
        If _editMode = 1 Then
            Select Case _categoryComboBox.Text
                Case ""
                    Select Case ComboBox2.Text
                        Case ""
                            ' CountMatches is evaluated while this expression is built, and it
                            ' overwrites _sqlText itself; the assignment happens afterwards, so
                            ' the outer query replaces the inner one rather than being clobbered
                            ' by it.
                            _sqlText = "" & ComboBox2.Text & "" & _
                            CountMatches("") & "" & _
                            _scopeCode & "" & AppSettings.CompanyId
                        Case ""
                            _sqlText = "" & ComboBox2.Text & "" & _
                            CountMatches("") & "" & _
                            _scopeCode & "" & AppSettings.CompanyId
                        ' An unmatched ComboBox2 value exits before any query runs.
                        Case Else
                            MsgBox("", MsgBoxStyle.Information)
                            ComboBox2.Focus()
                            Exit Sub
                    End Select
                Case ""
                    Select Case ComboBox2.Text
                        Case ""
                            _sqlText = "" & ComboBox2.Text & "" & _
                            CountMatches("") & "" & _
                            _scopeCode & "" & AppSettings.CompanyId
                        Case ""
                            _sqlText = "" & ComboBox2.Text & "" & _
                            CountMatches("") & "" & _
                            _scopeCode & "" & AppSettings.CompanyId
                        Case Else
                            MsgBox("", MsgBoxStyle.Information)
                            ComboBox2.Focus()
                            Exit Sub
                    End Select
                Case ""
                    Select Case ComboBox2.Text
                        Case ""
                            _sqlText = "" & ComboBox2.Text & "" & _
                            CountMatches("") & "" & _
                            _scopeCode & "" & AppSettings.CompanyId
                        Case Else
                            MsgBox("", MsgBoxStyle.Information)
                            ComboBox2.Focus()
                            Exit Sub
                    End Select
                Case ""
                    Select Case ComboBox2.Text
                        Case ""
                            _sqlText = "" & ComboBox2.Text & "" & _
                            CountMatches("") & "" & _
                            _scopeCode & "" & AppSettings.CompanyId
                        Case ""
                            _sqlText = "" & ComboBox2.Text & "" & _
                            CountMatches("") & "" & _
                            _scopeCode & "" & AppSettings.CompanyId
                        Case Else
                            MsgBox("", MsgBoxStyle.Information)
                            ComboBox2.Focus()
                            Exit Sub
                    End Select
            End Select
            ' ExecuteScalar is called twice, once to test for DBNull and once to read the date. If
            ' the result is null, the picker falls back to Today. If that assignment throws, for
            ' example when Today lies outside the picker's MinDate/MaxDate range, it falls back to
            ' AppSettings.PeriodStart.
            If Not IsDBNull(_database.ExecuteScalar(_sqlText)) Then
                _endDatePicker.Value = CDate(_database.ExecuteScalar(_sqlText))
            Else
                Try
                    _endDatePicker.Value = Today
                Catch ex As Exception
                    _endDatePicker.Value = AppSettings.PeriodStart
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shares _sqlText with every other query method, so calling it replaces whatever text was
    ''' there. The scalar is converted with CInt, so a DBNull result raises an InvalidCastException
    ''' instead of returning 0.
    ''' </summary>
    Public Function CountMatches(ByVal key As String) As Integer
        _sqlText = "" & key & ""
        Return CInt(_database.ExecuteScalar(_sqlText))
    End Function
    ''' <summary>
    ''' Same pattern as CountMatches but converts with CStr; a DBNull result throws rather than
    ''' returning an empty string.
    ''' </summary>
    Public Function LookupValue(ByVal key As String) As String
        _sqlText = "" & key & ""
        Return CStr(_database.ExecuteScalar(_sqlText))
    End Function
    ''' <summary>
    ''' Counts rows that match ComboBox2's text, the id, the AppSettings period range and the
    ''' company, then adds one to give the next sequence number, e.g. 4 existing rows gives 5.
    ''' Quotes in the combo text are doubled before being embedded.
    ''' </summary>
    Public Function CountItems(ByVal id As Integer) As Integer
        _sqlText = "" & EscapeSqlLiteral(ComboBox2.Text) & "" & _
        id & "" & _
        Format(AppSettings.PeriodStart, "") & "" & _
        Format(AppSettings.PeriodEnd, "") & "" & _
        AppSettings.CompanyId
        Return CInt(_database.ExecuteScalar(_sqlText) + 1)
    End Function
    ''' <summary>
    ''' Counts rows for the id within the current period and company, narrowed further to this
    ''' machine's name and the logged-in user.
    ''' </summary>
    Public Function CountPending(ByVal id As Integer) As Integer
        _sqlText = "" & id & "" & _
            My.Computer.Name & "" & _
            AppSettings.UserName & "" & _
            Format(AppSettings.PeriodStart, "") & "" & _
            Format(AppSettings.PeriodEnd, "") & "" & _
            AppSettings.CompanyId
        Return CInt(_database.ExecuteScalar(_sqlText))
    End Function
    ''' <summary>
    ''' Looks up a string keyed by two ids plus machine and user name; unlike CountPending, it
    ''' applies no period or company filter.
    ''' </summary>
    Public Function FetchName(ByVal id As Integer, ByVal secondId As Integer) As String
        _sqlText = "" & id & "" & _
            secondId & "" & _
            My.Computer.Name & "" & _
            AppSettings.UserName & ""
        Return CStr(_database.ExecuteScalar(_sqlText))
    End Function
    ''' <summary>
    ''' Next-number calculation like CountItems, without the ComboBox2 filter: scalar plus one.
    ''' </summary>
    Public Function CountRelated(ByVal id As Integer) As Integer
        _sqlText = "" & id & "" & _
            Format(AppSettings.PeriodStart, "") & "" & _
            Format(AppSettings.PeriodEnd, "") & "" & _
            AppSettings.CompanyId
        Return CInt(_database.ExecuteScalar(_sqlText) + 1)
    End Function
    ''' <summary>
    ''' Maps the current category text to a code; text that matches no case reaches the final
    ''' Return.
    ''' </summary>
    Public Function GetActionCode() As String
        Select Case _categoryComboBox.Text
            Case ""
                Return ""
            Case ""
                Return ""
            Case ""
                Return ""
            Case ""
                Return ""
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Doubles every single quote so embedded text stays inside a SQL literal, e.g. O'Neil becomes
    ''' O''Neil. In this code it is applied to ComboBox2's text in CountItems and to the customer
    ''' text in IsDuplicateEntry.
    ''' </summary>
    Private Function EscapeSqlLiteral(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' True when at least one row matches the trimmed customer text, the numeric value of
    ''' LabelField11 and the scope code. Val reads only the leading number, so "12ab" gives 12 and
    ''' non-numeric text gives 0.
    ''' </summary>
    Public Function IsDuplicateEntry() As Boolean
        _sqlText = "" & EscapeSqlLiteral(Trim(CustomerBox.Text)) & "" & _
                   Val(LabelField11.Text) & "" & _
                   _scopeCode
        If CInt(_database.ExecuteScalar(_sqlText)) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "Control Event Segment.."

    Private Sub OnNewClick(ByVal sender As Object, ByVal e As System.EventArgs)
        InitializeForm()
    End Sub
    Private Sub OnAddClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The permission check comes first; without rights, PrepareNewEntry never runs.
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        PrepareNewEntry()
    End Sub
    Private Sub OnEditClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Editing is gated by permission before ApplySelectedRow; OnRecordDoubleClick repeats the
        ' same check.
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ApplySelectedRow()
    End Sub

#Region "Save And Update...."
    ''' <summary>
    ''' Validates the fields in a fixed order. The first failure shows a message, moves focus and
    ''' exits, so nothing is saved until every check passes.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If _categoryComboBox.SelectedIndex = -1 Or Trim(_categoryComboBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryCombo.Focus()
            Exit Sub
        End If

        If CategoryCombo.SelectedIndex = -1 Or Trim(CategoryCombo.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CategoryCombo.Focus()
            Exit Sub
        End If

        If ComboBox2.SelectedIndex = -1 Or Trim(ComboBox2.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ComboBox2.Focus()
            Exit Sub
        End If
        If TextBox6.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            TextBox6.Focus()
            Exit Sub
        End If

        If ReferenceBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            ReferenceBox.Focus()
            Exit Sub
        End If

        If Trim(CustomerBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CustomerBox.Focus()
            Exit Sub
        End If
        If ComboBox4.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            TextBox6.Focus()
            Exit Sub
        End If
        If Trim(BaseBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            BaseBox.Focus()
            Exit Sub
        End If
        If Trim(GrandBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            GrandBox.Focus()
            Exit Sub
        End If
        ' Rejects a zero total. Because Val turns non-numeric text into 0, text such as "abc" is
        ' rejected here too.
        If Val(GrandBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            GrandBox.Focus()
            Exit Sub
        End If
        ' CodeBox becomes mandatory only when TextBox14, the total computed in
        ' OnSubtotalsValidating, is positive.
        If Val(TextBox14.Text) > 0 AndAlso CodeBox.Text = "" Then
            MsgBox("", MsgBoxStyle.Information)
            CodeBox.Focus()
            Exit Sub
        End If

        ' Mode 1 checks for duplicates and then calls SaveReport; every other mode calls
        ' SaveRecord2 without that check. SetEditingLayout runs after either save, but not when a
        ' duplicate causes an early exit.
        If _editMode = 1 Then
            If IsDuplicateEntry() Then
                MsgBox("", MsgBoxStyle.Information)
                CustomerBox.Focus()
                Exit Sub
            Else
                SaveReport()
            End If
        Else
            SaveRecord2()
        End If
        SetEditingLayout()
    End Sub
#End Region

    Private Sub OnDeleteClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The layout switches only after the user confirms; answering No leaves the form exactly
        ' as it was.
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            RemoveRecord()
            SetInsertingLayout()
        End If
    End Sub
    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetViewingLayout()
    End Sub

#Region "Close..."
    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As System.EventArgs)
        CloseWithConfirmation()
    End Sub
#End Region

#Region "Element Enter Event Segment..."
    ''' <summary>
    ''' Filter and search changes both route to ApplyFilter, so both inputs always refresh through
    ''' the same path.
    ''' </summary>
    Private Sub OnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyFilter()
    End Sub
    Private Sub OnSearchChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyFilter()
    End Sub
    Private Sub OnFormShown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Members of the sender are reached late bound through CallByName, so any member that
        ' fails to resolve throws at run time. `And` evaluates both sides, so both property reads
        ' always run. The nested value must be positive and the direct one -1 before the reset to
        ' 0 happens.
        If CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 And _
            CallByName(sender, "", CallType.Get) = -1 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
        CallByName(sender, "", CallType.Let, True)
    End Sub
#End Region

#Region "Textbox Key Press Segment..."
    Private Sub OnCodeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter is converted into a SendKeys call; the key itself is neither suppressed nor marked
        ' handled.
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("")
        End If
    End Sub
#End Region

    Private Sub OnTabEnter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Private Sub OnGridKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilt from the current label and customer text each time it is called; it stores no state
    ''' of its own.
    ''' </summary>
    Public Sub RefreshSummary()
        SummaryBox.Text = "" & CountLabel2.Text & "" & _
            _averageLabel.Text & "" & CustomerBox.Text
    End Sub
    Public Sub RefreshReport()
        ' The rate and final amounts pass through Val before formatting, so non-numeric text
        ' appears as 0.
        ReportBox.Text = "" & Format(Val(RateBox.Text), "") & _
        "" & CountLabel2.Text & "" & _
        _averageLabel.Text & "" & CustomerBox.Text & "" & Format(Val(FinalBox.Text), "")
    End Sub

    Private Sub OnSummaryRefresh(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshSummary()
    End Sub
    Private Sub OnReportRefresh(ByVal sender As Object, ByVal e As System.EventArgs)
        RefreshReport()
    End Sub
    ''' <summary>
    ''' Shared by several numeric boxes. _decimalEntered is one field for all of them, so it is
    ''' re-derived from the sender on every keypress. Enter also falls through to the IsAllowedKey
    ''' filter at the end.
    ''' </summary>
    Private Sub OnDecimalKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("")
        End If

        ' Backspace is always accepted and skips both the flag resets and the key filter.
        If e.KeyChar = ChrW(Keys.Back) Then Exit Sub

        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then _decimalEntered = False

        ' The first "." is accepted and sets the flag. Once the flag is set, a later "." falls
        ' through to the IsAllowedKey filter.
        If e.KeyChar = "."c And Not _decimalEntered Then
            _decimalEntered = True
            Exit Sub
        End If

        ' A single minus sign is accepted only in DecimalBox, which is why OnGrandValidating can
        ' add a negative adjustment.
        If sender Is DecimalBox Then
            If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then _minusEntered = False
            If e.KeyChar = "-"c And Not _minusEntered Then
                _minusEntered = True
                Exit Sub
            End If
        End If

        If Not AppSettings.IsAllowedKey(Asc(e.KeyChar)) Then
            ' Setting KeyChar to ChrW(0) drops the keystroke.
            e.KeyChar = ChrW(0)
        End If
    End Sub
    Private Sub OnLetterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("")
        End If
        ' VB gives And higher precedence than Or, so this tests three ranges: A–Z, a–z or 0–9.
        ' Only those keys seed a lookup.
        If Asc(e.KeyChar) >= CInt(AscW("A")) And Asc(e.KeyChar) <= CInt(AscW("Z")) Or Asc(e.KeyChar) >= CInt(AscW("a")) And Asc(e.KeyChar) <= CInt(AscW("z")) _
            Or Asc(e.KeyChar) >= CInt(AscW("0")) And Asc(e.KeyChar) <= CInt(AscW("9")) Then
            ' The typed key is stored as LookupSeed before the modal dialog opens. Senders other
            ' than the three boxes below set the seed but open no dialog.
            AppSettings.LookupSeed = e.KeyChar
            If sender Is TextBox6 Then
                AppSettings.LookupMode = ""
                My.Forms.LookupDialog.ShowDialog()
            End If
            If sender Is ReferenceBox Then
                AppSettings.LookupMode = ""
                My.Forms.LookupDialog.ShowDialog()
            End If
            If sender Is CodeBox Then
                AppSettings.LookupMode = ""
                My.Forms.LookupDialog.ShowDialog()
            End If
        End If
    End Sub

    Private Sub OnPanelEnter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub OnPanelValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub
    Private Sub OnDateValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Only warns; e.Cancel is never set, so focus can still leave with the start date after
        ' the end date.
        If (_startDatePicker.Value.Date > _endDatePicker.Value.Date) Then
            MsgBox("" & _startDatePicker.Value.Date & "" & _endDatePicker.Value.Date & "", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A type change with no selection is ignored; otherwise the end date is recalculated
        ' through SubmitRecord.
        If ComboBox2.SelectedIndex <> -1 Then SubmitRecord()
    End Sub

    Private Sub OnItemChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Assumes ComboBox4's items are in the same order as the rows of LookupDataSet table 0,
        ' because SelectedIndex is used as the row index.
        If ComboBox4.SelectedIndex <> -1 Then
            Dim itemType As Object
            itemType = LookupDataSet.Tables(0).Rows(ComboBox4.SelectedIndex)("")
            ' itemType is an Object, so these comparisons are late bound; a value matching neither
            ' branch leaves both labels unchanged.
            If itemType = "" Then
                LabelField35.Text = ""
                DetailLabel.Text = ""
            ElseIf itemType = "" Then
                LabelField35.Text = ""
                DetailLabel.Text = ""
            End If
            ' The percentages copied here feed the Extra and Fee calculations in
            ' OnRatioValidating, OnFeeValidating and OnTotalsValidating.
            RatioBox.Text = CStr(LookupDataSet.Tables(0).Rows(ComboBox4.SelectedIndex)(""))
            ShareBox.Text = CStr(LookupDataSet.Tables(0).Rows(ComboBox4.SelectedIndex)(""))
        End If
    End Sub

#Region "Function Button Press Event  Segment"

    Private Sub OnToolbarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' F1 opens the modal lookup. F2 opens QuickEntryForm non-modally as an MDI child of
        ' SessionInfo, so the editor stays usable.
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupMode = ""
                My.Forms.LookupDialog.ShowDialog()
            Case Keys.F2
                My.Forms.QuickEntryForm.MdiParent = My.Forms.SessionInfo
                My.Forms.QuickEntryForm.Show()
        End Select
    End Sub
    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.LookupMode = ""
        My.Forms.LookupDialog.ShowDialog()
    End Sub
    Private Sub OnListKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupMode = ""
                My.Forms.LookupDialog.ShowDialog()
            Case Keys.F2
                My.Forms.QuickEntryForm.MdiParent = My.Forms.SessionInfo
                My.Forms.QuickEntryForm.Show()
        End Select
    End Sub
    Private Sub OnExportClick(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.LookupMode = ""
        My.Forms.LookupDialog.ShowDialog()
    End Sub
    Private Sub OnGridDeleteKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            ' Resets the running totals and clears every charge input and output, so the next
            ' OnSubtotalsValidating pass starts from empty fields.
            Case Keys.Delete

                AppSettings.RunningTotal = 0
                AppSettings.RunningBalance = 0
                CountLabel.Text = CStr(0)
                LabelField20.Text = CStr(0)

                CodeBox.Text = ""
                NoteBox.Text = ""
                FinalBox.Text = ""
                RateBox.Text = ""
                TextBox17.Text = ""
                bkke.Text = ""
                BrandBox.Text = ""
                SubtotalBox.Text = ""
                MarginBox.Text = ""
                ProfitBox.Text = ""
                TaxBox.Text = ""
                TextBox14.Text = ""

            Case Keys.F1
                AppSettings.LookupMode = ""
                My.Forms.LookupDialog.ShowDialog()
        End Select
    End Sub

#End Region
#Region "Grid Click Event..."
    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.LookupMode = ""
        My.Forms.LookupDialog.ShowDialog()
    End Sub

    Private Sub OnStartDateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The target date is the start date plus DaysBox days, e.g. a start on the 10th with "30"
        ' lands 30 days later. Non-numeric text adds 0 days, and a fractional value adds hours.
        DatePicker1.Value = _startDatePicker.Value.AddDays(Val(DaysBox.Text))
    End Sub
    Private Sub OnEndDateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This handler also computes from the start date, so changing the end picker gives the
        ' same result.
        DatePicker1.Value = _startDatePicker.Value.AddDays(Val(DaysBox.Text))
    End Sub

    Private Sub OnRecordCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Selecting a row loads its fields and sets a fixed enabled pattern for the buttons.
        ' Nothing happens when no row is selected.
        If GridSecondary.SelectedRows.Count <> 0 Then
            LoadFormFields()
            AddButton.Enabled = True
            Button6.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = False
            Button7.Enabled = False
        End If
    End Sub
    Private Sub OnRecordKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If GridSecondary.SelectedRows.Count <> 0 Then
            LoadFormFields()
            AddButton.Enabled = True
            Button6.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = False
            Button7.Enabled = False
        End If
    End Sub
    Private Sub OnRecordDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' A double-click needs edit permission, then loads the row before ApplySelectedRow runs.
        If GridSecondary.SelectedRows.Count <> 0 Then
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            LoadFormFields()
            ApplySelectedRow()
        End If
    End Sub
#End Region

#Region "Enter Event For All Element Control..."
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Writes a late-bound property of the sender back as its Val-parsed number. The prompt
        ' decides only whether RefreshReport runs; e.Cancel is never set, so this handler never
        ' blocks the close.
        CallByName(sender, "", CallType.Let, Val(CallByName(sender, "", CallType.Get)))
        If MsgBox("", _
                MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            RefreshReport()
        End If
    End Sub
    Private Sub OnTotalsValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Worked case: Base 200, Ratio 5, Share 2 gives Extra 10, Fee 4 and Grand 214, before the
        ' format string is applied. Unlike OnGrandValidating, DecimalBox is not added here.
        CallByName(sender, "", CallType.Let, Val(CallByName(sender, "", CallType.Get)))
        ExtraBox.Text = Format(Val(BaseBox.Text) * _
               Val(RatioBox.Text) / 100, "")
        FeeBox.Text = Format(Val(BaseBox.Text) * _
               Val(ShareBox.Text) / 100, "")
        GrandBox.Text = Format(Val(BaseBox.Text) + _
               Val(ExtraBox.Text) + _
               Val(FeeBox.Text), "")
        FinalBox.Text = CStr(Val(GrandBox.Text))
    End Sub
    Private Sub OnSubtotalsValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Subtotal is computed first because Margin, Profit and Tax read SubtotalBox's formatted
        ' text, so any rounding from the format string carries into them. Example: Final 214 and
        ' Rate 50 give 107, and TextBox17 at 10 then gives Margin 10.7.
        SubtotalBox.Text = Format(Val(FinalBox.Text) * _
               Val(RateBox.Text) / 100, "")
        MarginBox.Text = Format(Val(SubtotalBox.Text) * _
               Val(TextBox17.Text) / 100, "")
        ProfitBox.Text = Format(Val(SubtotalBox.Text) * _
               Val(TextBox12.Text) / 100, "")
        TaxBox.Text = Format(Val(SubtotalBox.Text) * _
               Val(BrandBox.Text) / 100, "")
        ' TextBox14 is the total that OnSaveClick checks before requiring CodeBox.
        TextBox14.Text = Format(Val(SubtotalBox.Text) + _
               Val(MarginBox.Text) + _
               Val(ProfitBox.Text) + _
               Val(TaxBox.Text), "")
    End Sub
    Private Sub OnRatioValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        CallByName(sender, "", CallType.Let, Val(CallByName(sender, "", CallType.Get)))
        ' Recomputes only Extra; Grand and Final stay stale until OnTotalsValidating or
        ' OnGrandValidating runs.
        ExtraBox.Text = Format(Val(BaseBox.Text) * _
               Val(RatioBox.Text) / 100, "")
    End Sub
    Private Sub OnFeeValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        CallByName(sender, "", CallType.Let, Val(CallByName(sender, "", CallType.Get)))
        ' Recomputes only Fee, with the same staleness as the ratio handler.
        FeeBox.Text = Format(Val(BaseBox.Text) * _
               Val(ShareBox.Text) / 100, "")
    End Sub
    Private Sub OnGrandValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        CallByName(sender, "", CallType.Let, Val(CallByName(sender, "", CallType.Get)))
        ' Adds the signed DecimalBox adjustment, e.g. 200 + 10 + 4 + (-14) = 200. CStr is used
        ' instead of Format, so the result is not passed through a format string.
        GrandBox.Text = CStr(Val(BaseBox.Text) + _
              Val(ExtraBox.Text) + _
              Val(FeeBox.Text) + _
              Val(DecimalBox.Text))
        FinalBox.Text = CStr(Val(GrandBox.Text))
    End Sub
#End Region

#End Region

End Class
