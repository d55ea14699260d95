' Drives a record-entry form through its modes and moves data between its controls, the main grid
' and the database. Three state methods set which buttons and tab pages are available and store a
' mode flag in _mode (1 for a new record, 0 after clearing, -1 after a full reset). ConfirmClose
' reads that flag to decide whether to ask before closing. LoadRecordDetails copies the focused
' main-grid row into the editors, SaveRecord sends values to a stored procedure and updates a
' running total in InputBox29, and ApplyRowSettings reads a settings table to show, hide and
' caption fields and grid columns. Query text is built into the shared _sqlText field before each
' DbHelper call.
Partial Public Class RecordEntryForm4
    Inherits Form

    ''' <summary>
    ''' Prepares the form for a new record. It enables the filter group and buttons 04, 06 and 07,
    ''' fetches a starting value for InputBox17 from the database, preselects lookups that have a
    ''' single choice, applies fixed class and product values, and leaves focus in InputBox17. The
    ''' mode flag becomes 1, so ConfirmClose will ask before closing.
    ''' </summary>
    Sub LoadNewRecordState()
        SetEnabled(FilterGroup, True)
        SetEnabled(Button01, False)
        SetEnabled(Button02, False)
        SetEnabled(Button03, False)
        SetEnabled(Button04, True)
        SetEnabled(Button05, False)
        SetEnabled(Button06, True)
        SetEnabled(Button07, True)

        _mode = 1
        ' The query is built from the configured date range and the current user id, with each
        ' date formatted by AppSettings.DateFormat. Its single scalar result becomes the
        ' InputBox17 text.
        _sqlText = ConcatenateStrings({"", FormatValue(AppSettings.FromDate, AppSettings.DateFormat), "", FormatValue(AppSettings.ToDate, AppSettings.DateFormat), "", IntToString(AppSettings.UserId), ""})
        SetControlText(InputBox17, ObjectToString(DbHelper.ExecuteScalar(_sqlText)))

        ' The setting is upper-cased before the comparison. When it matches, a second scalar query
        ' fills CodePrefixBox from the trimmed SelectionLookup11 text, with each single quote
        ' doubled so the text can sit inside a SQL string literal; for example, A'B becomes A''B.
        If (CompareStrings(ToUpperText(AppSettings.DefaultCodeOption), "", False) = 0) Then
            _sqlText = ConcatenateStrings({"", Replace(TrimText(GetControlText(SelectionLookup11)), "'", "''"), "", FormatValue(AppSettings.FromDate, AppSettings.DateFormat), "", FormatValue(AppSettings.ToDate, AppSettings.DateFormat),
                         "", IntToString(AppSettings.UserId), ""})
            SetControlText(CodePrefixBox, ObjectToString(DbHelper.ExecuteScalar(_sqlText)))
        End If

        ' A lookup is preselected only when its setting matches and the first table of its dataset
        ' holds exactly one row; with zero or several rows the lookup keeps the value it had. The
        ' same pattern repeats for the color, category and fourth lookups below.
        If (CompareStrings(ToUpperText(AppSettings.DefaultSelectionOption), "", False) = 0 AndAlso GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(_firstLookupData), 0))) = 1) Then
            SetEditValue(SelectionLookup06, GetObjectValue(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_firstLookupData), 0)), 0), "")))
        End If

        If (CompareStrings(ToUpperText(AppSettings.DefaultColorOption), "", False) = 0 AndAlso GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(_secondLookupData), 0))) = 1) Then
            SetEditValue(ColorLookup, GetObjectValue(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_secondLookupData), 0)), 0), "")))
        End If

        If (CompareStrings(ToUpperText(AppSettings.DefaultCategoryOption), "", False) = 0 AndAlso GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(_tempData), 0))) = 1) Then
            SetEditValue(CategoryLookUp, GetObjectValue(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_tempData), 0)), 0), "")))
        End If

        If (CompareStrings(ToUpperText(AppSettings.DefaultFourthOption), "", False) = 0 AndAlso GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(_fourthLookupData), 0))) = 1) Then
            SetEditValue(SelectionLookup08, GetObjectValue(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_fourthLookupData), 0)), 0), "")))
        End If

        ' Both tab pages stay disabled while a new record is being prepared; LoadRecordDetails
        ' enables them once a stored record is loaded.
        SetTabPageEnabled(TabPage01, False)
        SetTabPageEnabled(TabPage02, False)
        SetSelectedIndex(ChoiceBox01, 0)
        SetItemIndex(SelectionLookup10, 0)

        ' With a fixed class or product, the lookup is filled from AppSettings and dropped from
        ' the tab order, so keyboard entry skips that field.
        If (CompareStrings(ToUpperText(AppSettings.FixedClassOption), "", False) = 0) Then
            SetTabStop(ClassLookup, False)
            SetControlText(ClassLookup, AppSettings.DefaultClassText)
        End If

        If (CompareStrings(ToUpperText(AppSettings.FixedProductOption), "", False) = 0) Then
            SetTabStop(ProductLookup, False)
            SetControlText(ProductLookup, AppSettings.DefaultProductText)
        End If

        ' Focus ends in InputBox17, the field just filled from the database, so typing starts
        ' there.
        FocusControl(InputBox17)
    End Sub
    ''' <summary>
    ''' Returns the form to the same button and filter layout as LoadNewRecordState, but loads no
    ''' defaults and leaves field values as they are. _mode becomes 0, which still makes
    ''' ConfirmClose prompt before closing.
    ''' </summary>
    Sub ClearRecordState()
        SetEnabled(FilterGroup, True)
        SetEnabled(Button01, False)
        SetEnabled(Button02, False)
        SetEnabled(Button03, False)
        SetEnabled(Button04, True)
        SetEnabled(Button05, False)
        SetEnabled(Button06, True)
        SetEnabled(Button07, True)
        _mode = 0

        SetTabPageEnabled(TabPage01, False)
        SetTabPageEnabled(TabPage02, False)
    End Sub
    ''' <summary>
    ''' Clears the editors and switches to browsing: the filter group and buttons 03, 04 and 05 are
    ''' disabled, while 01, 02, 06 and 07 are enabled and focus moves to Button02. Setting _mode to
    ''' -1 at the end lets ConfirmClose close without asking.
    ''' </summary>
    Sub ResetControls()
        SetEnabled(FilterGroup, False)
        SetEnabled(Button01, True)
        SetEnabled(Button02, True)
        SetEnabled(Button03, False)
        SetEnabled(Button04, False)
        SetEnabled(Button05, False)
        SetEnabled(Button06, True)
        SetEnabled(Button07, True)

        FocusControl(Button02)
        SetControlText(IdTextBox, "")
        ClearTextBox(InputBox17)
        SetControlText(_idLabel, "")
        SetControlText(Caption58, IntToString(0))
        ClearTextBox(CodePrefixBox)
        SetEditValue(ParentLookup, 0)
        ' Each optional date picker is reset to the current time and then unchecked, so it reads
        ' as having no value. DatePicker08 and _orderDatePicker only receive the current time and
        ' keep their checked state.
        SetPickerValue(DatePicker08, DateTime.Now)
        SetPickerValue(_orderDatePicker, DateTime.Now)
        SetPickerValue(DatePicker01, DateTime.Now)
        SetPickerChecked(DatePicker01, False)
        SetPickerValue(DatePicker02, DateTime.Now)
        SetPickerChecked(DatePicker02, False)
        SetPickerValue(DatePicker03, DateTime.Now)
        SetPickerChecked(DatePicker03, False)
        SetPickerValue(DatePicker04, DateTime.Now)
        SetPickerChecked(DatePicker04, False)
        SetPickerValue(DatePicker05, DateTime.Now)
        SetPickerChecked(DatePicker05, False)
        SetPickerValue(DatePicker06, DateTime.Now)
        SetPickerChecked(DatePicker06, False)
        ClearTextBox(InputBox13)
        SetEditValue(ColorLookup, 0)
        SetEditValue(SelectionLookup06, 0)
        SetEditValue(CategoryLookUp, 0)
        ClearTextBox(BaseValueBox)
        SetEditValue(ClassLookup, "")
        SetEditValue(ProductLookup, "")
        ClearTextBox(BaseAmountBox)
        SetEditValue(AccountLookup, 0)
        SetEditValue(SelectionLookup07, 0)
        ClearTextBox(InputBox19)
        ClearTextBox(AmountTextBox)
        ClearTextBox(ExtraValueBox)
        ClearTextBox(AdjustmentBox)
        ClearTextBox(AreaBox)
        ClearTextBox(InputBox12)
        ClearTextBox(InputBox06)
        ClearTextBox(InputBox02)
        ClearTextBox(InputBox08)
        ClearTextBox(DepthBox)
        ClearTextBox(DiscountBox)
        ClearTextBox(InputBox03)
        ClearTextBox(BalanceBox)
        ClearTextBox(InputBox23)
        ClearTextBox(InputBox18)
        ClearTextBox(GrossBox)
        ClearTextBox(InputBox11)
        ClearTextBox(InputBox10)
        SetEditValue(SelectionLookup08, 0)
        ClearTextBox(InputBox09)
        ClearTextBox(InputBox29)
        ' The detail grid's rows are kept, but their value cells are set to 0. The loop runs from
        ' 0 to row count minus 1, so an empty grid skips it.
        For I% = 0 To (GetRowCount(_detailGridView) - 1) Step 1
            SetRowCellValue(_detailGridView, I%, "", 0)
            SetRowCellValue(_detailGridView, I%, "", 0)
        Next
        _mode = -1
    End Sub
    ''' <summary>
    ''' Refreshes the report with the default filter first, then clears the editors, so the grid
    ''' shows fresh data while the form sits in the browsing state with both tab pages disabled.
    ''' </summary>
    Sub ResetToDefaults()
        RunReport(AppSettings.DefaultFilter, 0)
        ResetControls()
        SetTabPageEnabled(TabPage01, False)
        SetTabPageEnabled(TabPage02, False)
    End Sub

    ''' <summary>
    ''' Runs the same steps, in the same order, as ResetToDefaults.
    ''' </summary>
    Sub ResetToDefaultsOnLoad()
        RunReport(AppSettings.DefaultFilter, 0)
        ResetControls()
        SetTabPageEnabled(TabPage01, False)
        SetTabPageEnabled(TabPage02, False)
    End Sub

    ''' <summary>
    ''' Clears the editors and disables the tab pages without calling RunReport, so the grid keeps
    ''' its current rows.
    ''' </summary>
    Sub ResetFields()
        ResetControls()
        SetTabPageEnabled(TabPage01, False)
        SetTabPageEnabled(TabPage02, False)
    End Sub
    ''' <summary>
    ''' Closes at once when _mode is -1, the state ResetControls leaves behind. For any other mode
    ''' the form closes only if the user answers Yes to the prompt.
    ''' </summary>
    Sub ConfirmClose()
        If _mode = -1 Then
            CloseForm(Me)
            Exit Sub
        End If
        If ShowMessage("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            CloseForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Fills the editors from the focused row of the main grid. Nothing happens unless the focused
    ''' row handle is 0 or more and at least one row is selected; in the DevExpress grid, negative
    ''' handles belong to group rows and the new-item row, which are not data rows.
    ''' </summary>
    Sub LoadRecordDetails()
        If GetFocusedRowHandle(_mainGridView) >= 0 AndAlso GetSelectedRowCount(_mainGridView) > 0 Then
            ' Each editor is filled from a cell of the focused row: ObjectToString for controls
            ' that take text, and GetObjectValue for lookups that take a key value.
            SetControlText(IdTextBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox17, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetPickerValue(DatePicker08, ToDateValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(_idLabel, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(CodePrefixBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(SelectionLookup11, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox13, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetPickerValue(_orderDatePicker, ToDateValue(GetFocusedRowCellValue2(_mainGridView, "")))
            ' ParentLookup is set before SelectionLookup07 is rebuilt, because the lookup's filter
            ' text embeds the parent value converted to a number and back to text. Setting
            ' SelectionLookup07 afterwards lets its value match an item in the rebuilt list.
            SetEditValue(ParentLookup, GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            OnFormClosing2(Nothing, Nothing)
            InitLookUpOptional(SelectionLookup07, ConcatenateThree("", DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(ParentLookup)))), ""), "")
            SetEditValue(SelectionLookup07, GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetEditValue(SelectionLookup06, GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetEditValue(ColorLookup, GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetEditValue(CategoryLookUp, GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            ' Once a category is set, its key is converted through a double and back to text and
            ' embedded in a query whose scalar result is shown in Caption13. AccountLookup fills
            ' Caption10 the same way below.
            _sqlText = JoinStrings("", DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp)))))
            SetControlText(Caption13, ObjectToString(DbHelper.ExecuteScalar(_sqlText)))
            SetEditValue(AccountLookup, GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            _sqlText = JoinStrings("", DoubleToString(ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup)))))
            SetControlText(Caption10, ObjectToString(DbHelper.ExecuteScalar(_sqlText)))
            SetControlText(ClassLookup, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(ProductLookup, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(BaseValueBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(BaseAmountBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(ExtraValueBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox02, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(SelectionLookup10, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(ChoiceBox01, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(AdjustmentBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox19, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox18, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(AmountTextBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(AreaBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(DiscountBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(GrossBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(DepthBox, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox08, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox03, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox11, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox10, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetEditValue(SelectionLookup08, GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox09, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            ' The detail grid is written by fixed row index, so these lines rely on rows 0 to 4
            ' existing in the detail grid.
            SetRowCellValue(_detailGridView, 0, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 1, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 2, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 3, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 4, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 0, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 1, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 2, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 3, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetRowCellValue(_detailGridView, 4, "", GetObjectValue(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox12, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))
            SetControlText(InputBox06, ObjectToString(GetFocusedRowCellValue2(_mainGridView, "")))

            ' A stored date-time is split over two pickers: DatePicker03 gets the date part and
            ' DatePicker04 the full value. The time picker is checked only when the time of day is
            ' non-zero, so a value at exactly midnight leaves it unchecked while one at 14:30
            ' checks it. A database null unchecks both pickers.
            If IsDbNullValue(GetObjectValue(GetFocusedRowCellValue2(_mainGridView, ""))) Then
                SetPickerChecked(DatePicker03, False)
                SetPickerChecked(DatePicker04, False)
            Else
                Dim f As Date = ToDateValue(GetFocusedRowCellValue2(_mainGridView, ""))
                DatePicker03.Value = f.Date
                DatePicker03.Checked = True
                DatePicker04.Value = f
                DatePicker04.Checked = f.TimeOfDay.Ticks > 0L
            End If

            ' The same date and time split is applied to DatePicker05 and DatePicker06, reading
            ' the cell directly through the DevExpress ColumnView.
            If IsDBNull(DirectCast(_mainGridView, DevExpress.XtraGrid.Views.Base.ColumnView).GetFocusedRowCellValue("")) Then
                DatePicker05.Checked = False
                DatePicker06.Checked = False
            Else
                Dim f As Date = CDate(DirectCast(_mainGridView, DevExpress.XtraGrid.Views.Base.ColumnView).GetFocusedRowCellValue(""))
                DatePicker05.Value = f.Date
                DatePicker05.Checked = True
                DatePicker06.Value = f
                DatePicker06.Checked = f.TimeOfDay.Ticks > 0L
            End If

            ' DatePicker01 and DatePicker02 each hold a single optional date: a null cell unchecks
            ' the picker, and any other value is shown and checked.
            If IsDBNull(DirectCast(_mainGridView, DevExpress.XtraGrid.Views.Base.ColumnView).GetFocusedRowCellValue("")) Then
                DatePicker01.Checked = False
            Else
                DatePicker01.Value = CDate(DirectCast(_mainGridView, DevExpress.XtraGrid.Views.Base.ColumnView).GetFocusedRowCellValue(""))
                DatePicker01.Checked = True
            End If

            If IsDBNull(DirectCast(_mainGridView, DevExpress.XtraGrid.Views.Base.ColumnView).GetFocusedRowCellValue("")) Then
                DatePicker02.Checked = False
            Else
                DatePicker02.Value = CDate(DirectCast(_mainGridView, DevExpress.XtraGrid.Views.Base.ColumnView).GetFocusedRowCellValue(""))
                DatePicker02.Checked = True
            End If

            ' The tab pages are enabled here once a stored record has been loaded; the reset and
            ' new-record methods disable them.
            TabPage01.Enabled = True
            TabPage02.Enabled = True
            ' Val reads the leading number from the id text, so non-numeric text gives 0 and
            ' "42abc" gives 42. The query also embeds _codeLength, and its scalar result becomes
            ' the InputBox29 total that SaveRecord later adds to.
            _sqlText = "" & Val(IdTextBox.Text) & "" & _codeLength & ""
            InputBox29.Text = DbHelper.ExecuteScalar(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Saves through a stored procedure whose parameters come from the arguments, InputBox27,
    ''' InputBox28, ParentLookup and AppSettings. It then refreshes Caption50 from a query on tg and
    ''' fc and adds the saved amount to the InputBox29 total. The lm argument supplies the date-time
    ''' parameter values.
    ''' </summary>
    Sub SaveRecord(ByVal fc%, th%, pa%, MaNVGH%, tg%, lm$)
        ' ResolveFormulaTokens must run before the parameters are built, because _formulaText is
        ' passed to the procedure below.
        ResolveFormulaTokens()
        ' Each AddParameter call adds to the command created here, so the list from here to
        ' ExecuteNonQuery makes up the whole call. When editing it, keep each SQL type paired with
        ' its value.
        DbHelper.CreateCommand("", CommandKind.StoredProcedure)
        DbHelper.AddParameter("", SqlDataType.DateTime, lm, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.DateTime, lm, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, fc, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, MaNVGH, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The InputBox28 text is parsed with ParseDouble for each parameter that carries the
        ' amount, so all three receive the same number.
        DbHelper.AddParameter("", SqlDataType.float, ParseDouble(GetControlText(InputBox28)), ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, th, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.float, ParseDouble(GetControlText(InputBox28)), ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, pa, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, _formulaText, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, TrimText(GetControlText(InputBox27)), ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, MaNVGH, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, tg, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.float, ParseDouble(GetControlText(InputBox28)), ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, 0, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(ParentLookup))), ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' When ApprovalMode matches, the approval date parameter is taken from lm; otherwise
        ' DBNull.Value is sent for it.
        If CompareStrings(AppSettings.ApprovalMode, "", False) = 0 Then
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.DateTime, lm, ParamDirection.Input, True)
        Else
            DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            DbHelper.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' Every save records the machine name, the current time formatted with
        ' AppSettings.TimeFormatPart, the user name and the user id.
        DbHelper.AddParameter("", SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.DateTime, DateTime.Now.ToString(JoinStrings(AppSettings.TimeFormatPart, "")), ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, AppSettings.CurrentUserName, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.ExecuteNonQuery()

        ' After the procedure runs, a scalar query built from tg and fc refreshes Caption50.
        _sqlText = "" & tg & "" & fc
        Caption50.Text = DbHelper.ExecuteScalar(_sqlText)
        ' This is a running total kept in InputBox29: the saved amount is added to it. Both values
        ' are parsed the same way as the amount sent to the stored procedure; an empty total is 0.
        InputBox29.Text = Format(If(GetControlText(InputBox29) = "", 0, ParseDouble(GetControlText(InputBox29))) + ParseDouble(GetControlText(InputBox28)), "")
    End Sub
    ''' <summary>
    ''' Returns the integer id for a code. Single quotes in the code are doubled before it is
    ''' embedded in the query, so A'B is sent as A''B, and the scalar result is converted with
    ''' ObjectToInt.
    ''' </summary>
    Function LookupIdByCode(ByVal tm$) As Integer
        _sqlText = ConcatenateThree("", Replace(tm, "'", "''"), "")
        Return ObjectToInt(DbHelper.ExecuteScalar(_sqlText))
    End Function

    ''' <summary>
    ''' Loads the settings table and applies each row to one field group: the label's visibility and
    ''' text, the matching input's visibility and tab stop, and in most branches the visibility and
    ''' caption of its main-grid column. After the rows, it forces certain grid columns visible with
    ''' fixed captions, sets date display formats, hides the code prefix and order date fields, and
    ''' finally fills _exportData. Its sender and EventArgs parameters let it serve as an event
    ''' handler.
    ''' </summary>
    Private Sub ApplyRowSettings(ByVal sd As Object, ByVal e As System.EventArgs)
        _sqlText = ""
        DbHelper.FillDataSet(_sqlText, _settingsData)
        ' Only the first table is read. The loop runs from row 0 to count minus 1, so an empty
        ' table applies nothing.
        For r% = 0 To GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0))) - 1
            Dim col = GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")
            ' Each row is tested against the branches in order and only the first matching branch
            ' runs; a row matching none is skipped. If two rows match the same branch, the later
            ' row's values remain because it runs last.
            If ObjectsEqualConditional(col, "", False) Then
                SetVisible(Caption19, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetControlText(Caption19, ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetVisible(InputBox11, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetTabStopControl(InputBox11, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))

            ElseIf ObjectsEqualConditional(col, "", False) Then
                SetVisible(Caption18, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetControlText(Caption18, ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetVisible(InputBox10, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetTabStopControl(InputBox10, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))

            ElseIf ObjectsEqualConditional(col, "", False) Then
                SetVisible(Caption17, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetControlText(Caption17, ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetVisible(ChoiceBox01, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetTabStopControl(ChoiceBox01, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))

            ElseIf ObjectsEqualConditional(col, "", False) Then
                SetVisible(Caption14, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetControlText(Caption14, ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                ' This branch sets only the label and the input; it changes no grid column.
                SetVisible(InputBox09, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetTabStopControl(InputBox09, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))

            ElseIf ObjectsEqualConditional(col, "", False) Then
                SetVisible(Caption16, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetControlText(Caption16, ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetVisible(SelectionLookup10, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetTabStop(SelectionLookup10, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                ' A further column of the same row chooses the source for SelectionLookup10:
                ' either a fixed list of four strings or a lookup bound from the database. Any
                ' other value leaves the current source in place.
                Dim sourceKind = GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")
                If ObjectsEqualConditional(sourceKind, "", False) Then
                    Dim items As New List(Of String)
                    items.Add("")
                    items.Add("")
                    items.Add("")
                    items.Add("")
                    SetLookUpDataSource(GetLookUpProperties(SelectionLookup10), items)
                ElseIf ObjectsEqualConditional(sourceKind, "", False) Then
                    BindLookup(SelectionLookup10, "", "")
                End If

            ElseIf ObjectsEqualConditional(col, "", False) Then
                SetVisible(Caption35, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetControlText(Caption35, ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetTabStopControl(InputBox17, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetVisible(InputBox17, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))

            ElseIf ObjectsEqualConditional(col, "", False) Then
                SetVisible(Caption12, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetControlText(Caption12, ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetTabStopControl(DatePicker08, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetVisible(DatePicker08, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
                SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), ObjectToString(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))

            ElseIf ObjectsEqualConditional(col, "", False) Then
                ' This branch only shows or hides ActiveCheck.
                SetVisible(ActiveCheck, ObjectToBool(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_settingsData), 0)), r%), "")))
            End If

        Next
        ' These columns are made visible with AppSettings captions after the loop, so no settings
        ' row can hide them.
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), AppSettings.ColumnCaption1)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), AppSettings.ColumnCaption2)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), AppSettings.ColumnCaption3)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), AppSettings.ColumnCaption4)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)

        SetVisible(Caption21, True)
        SetControlText(Caption21, "")
        SetVisible(DatePicker01, True)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), "")
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)

        SetVisible(Caption20, True)
        SetControlText(Caption20, "")
        SetVisible(DatePicker02, True)
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), "")
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)

        SetControlText(Caption22, "")
        SetControlText(Caption23, "")
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), "")
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)
        ' The column displays its value as a date-time, using the current culture's short date
        ' pattern joined with a further format part, so the display follows the user's regional
        ' settings.
        SetFormatType(GetDisplayFormat(GetGridColumnByName(GetGridColumns(_mainGridView), "")), DevExpress.Utils.FormatType.DateTime)
        SetFormatString(GetDisplayFormat(GetGridColumnByName(GetGridColumns(_mainGridView), "")), JoinStrings(GetShortDatePattern(GetDateTimeFormat(GetCurrentCulture())), ""))

        SetControlText(Caption24, "")
        SetControlText(Caption25, "")
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), "")
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)
        SetFormatType(GetDisplayFormat(GetGridColumnByName(GetGridColumns(_mainGridView), "")), DevExpress.Utils.FormatType.DateTime)
        SetFormatString(GetDisplayFormat(GetGridColumnByName(GetGridColumns(_mainGridView), "")), JoinStrings(GetShortDatePattern(GetDateTimeFormat(GetCurrentCulture())), ""))

        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), "")
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)

        SetVisible(Caption26, True)
        SetControlText(Caption26, "")
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_mainGridView), ""), "")
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_mainGridView), ""), True)

        ' The code prefix box, SelectionLookup11 and the order date picker are hidden with their
        ' captions after the settings loop, so no settings row can show them.
        SetVisible(Caption34, False)
        SetVisible(CodePrefixBox, False)
        SetVisible(Caption60, False)
        SetVisible(SelectionLookup11, False)
        SetVisible(Caption11, False)
        SetVisible(_orderDatePicker, False)

        ' Caption21 and DatePicker01 are shown again after the hide block, and DatePicker01 is put
        ' back in the tab order, so it stays reachable by keyboard whatever the settings rows
        ' said.
        SetVisible(Caption21, True)
        SetControlText(Caption21, "")
        SetVisible(DatePicker01, True)
        SetTabStopControl(DatePicker01, True)

        ' The last step loads _exportData with its own query, separate from the settings data used
        ' above.
        _sqlText = ""
        DbHelper.FillDataSet(_sqlText, _exportData)

    End Sub

End Class
