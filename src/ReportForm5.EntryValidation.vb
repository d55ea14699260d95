Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the form's field layout from a settings result set. The query text from InputbyVal is
    ''' run into FieldSettingsData, then each row of that data set's first table is matched by its
    ''' key column against a fixed list of keys. A matching row sets a caption label's visibility
    ''' and text, an input control's visibility and tab stop, and a grid column's visibility and
    ''' caption. Rows whose key matches no branch are skipped. If two rows share a key, the later
    ''' row's values win because they are applied last. ListData is filled only after the loop ends.
    ''' </summary>
    Private Sub ApplyRowChanges(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SqlText = InputbyVal(3643452371)
        ' The loop below reads only table 0 of FieldSettingsData, so any further tables this query
        ' returns are ignored.
        DataAccess.FillDataSet(SqlText, FieldSettingsData)
        ' VB evaluates the For upper bound once, before the first pass, so the row count is fixed
        ' at this point. With zero rows the bound is -1 and the body never runs, which leaves
        ' every control in its designer state. Each row access below walks again from the data set
        ' to table 0 and then to row intC.
        For intC = 0 To GetCount(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0))) - 1 Step 1
            ' Data holds the row's key value, and the ElseIf chain picks the branch. Only the
            ' first branch whose key is equal runs, so one row configures at most one group of
            ' controls.
            Dim Data = GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2727862586))
            If (IsEqualObject(Data, InputbyVal(3564861132), False)) Then
                ' In this branch the label and the text box read their visibility from the same
                ' settings column, so they show and hide together.
                SetControlVisible(CodeCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2796427650))))
                SetControlText(CodeCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2442732879))))

                SetControlVisible(CodeTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2796427650))))
                SetControlTabStop(CodeTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3000795460))))
                ' MainGridView columns are found by key through GetGridColumn. The caption and the
                ' visibility are read from different settings columns and applied to the columns
                ' that their own keys select.
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(3564861132)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(4109810651))))
                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(424040476)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3367888008))))
            ElseIf (IsEqualObject(Data, InputbyVal(670526389), False)) Then
                ' The serial caption label, SerialTextBox and the grid column visibility all read
                ' the same settings column, so these three stay in step.
                SetControlVisible(SerialCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetControlText(SerialCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(4109810651))))

                SetControlVisible(SerialTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetControlTabStop(SerialTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2086124811))))
                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(4240451674)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(2558878951)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1865341007))))
            ElseIf (IsEqualObject(Data, InputbyVal(3014202097), False)) Then
                ' Here the label and AmountTextBox share one visibility column, but the grid
                ' column visibility in this branch reads a different settings column. The form
                ' field and the grid column can therefore differ.
                SetControlVisible(AmountCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3367888008))))
                SetControlText(AmountCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2442732879))))

                SetControlVisible(AmountTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3367888008))))
                SetControlTabStop(AmountTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(501529817))))
                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(3014202097)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(702203670)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1865341007))))
            ElseIf (IsEqualObject(Data, InputbyVal(2280816654), False)) Then
                SetControlVisible(BranchCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2796427650))))
                SetControlText(BranchCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2442732879))))

                ' For BranchLookupEdit the tab stop is set before the visibility, using SetTabStop
                ' rather than SetControlTabStop.
                SetTabStop(BranchLookupEdit, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(441222983))))
                SetControlVisible(BranchLookupEdit, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2581232456))))
                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(236491074)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2581232456))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(2655237128)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(126763757))))
            ElseIf (IsEqualObject(Data, InputbyVal(2829739476), False)) Then
                SetControlVisible(NoteCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3367888008))))
                SetControlText(NoteCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(126763757))))

                SetControlVisible(NoteTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetControlTabStop(NoteTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(441222983))))
                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(2829739476)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2796427650))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(440439898)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2442732879))))
            ElseIf (IsEqualObject(Data, InputbyVal(480752360), False)) Then
                ' This branch configures only the label and ExtraTextBox. No grid column is
                ' touched.
                SetControlVisible(ExtraCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2371918877))))
                SetControlText(ExtraCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(126763757))))

                SetControlVisible(ExtraTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetControlTabStop(ExtraTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2838458611))))
            ElseIf (IsEqualObject(Data, InputbyVal(1066819526), False)) Then
                SetControlVisible(MobileCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2581232456))))
                SetControlText(MobileCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2442732879))))

                ' MobileLookUp takes its visibility from a different settings column than its
                ' caption label, so the label can be visible while the lookup is hidden, or the
                ' reverse.
                SetControlVisible(MobileLookUp, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3367888008))))
                SetTabStop(MobileLookUp, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2086124811))))
                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(1066819526)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(1057173024)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1865341007))))
                ' Besides the layout, this branch reads one more column of the same row to decide
                ' where MobileLookUp gets its items. If the value equals neither expected key, the
                ' lookup's data source is left as it was.
                Dim Data1 = GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1865341007))
                If (IsEqualObject(Data1, InputbyVal(2161998038), False)) Then
                    ' This is a fixed list of four strings, set directly as the lookup's data
                    ' source. The order in which they are added is the order they are offered in.
                    Dim listStr As New List(Of String)
                    listStr.Add(InputbyVal(3759883301))
                    listStr.Add(InputbyVal(1359514167))
                    listStr.Add(InputbyVal(2047652345))
                    listStr.Add(InputbyVal(4196098370))
                    SetDataSource(GetLookUpEditProperties(MobileLookUp), listStr)
                ElseIf (IsEqualObject(Data1, InputbyVal(2063107416), False)) Then
                    ' The other source binds the lookup through BindLookUp using two fixed
                    ' arguments rather than a local list.
                    BindLookUp(MobileLookUp, InputbyVal(116945197), InputbyVal(97078969))
                End If
            ElseIf (IsEqualObject(Data, InputbyVal(1613945650), False)) Then
                ' This branch changes only a SummaryGridView column and no controls on the form.
                SetColumnVisible(GetGridColumn(GetGridColumns(SummaryGridView), InputbyVal(3141015747)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetColumnCaption(GetGridColumn(GetGridColumns(SummaryGridView), InputbyVal(147092539)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1865341007))))

            ElseIf (IsEqualObject(Data, InputbyVal(1916787477), False)) Then
                ' Likewise, this branch touches only a HistoryGridView column.
                SetColumnVisible(GetGridColumn(GetGridColumns(HistoryGridView), InputbyVal(439910093)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2581232456))))
                SetColumnCaption(GetGridColumn(GetGridColumns(HistoryGridView), InputbyVal(3241839723)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2244076168))))

            ElseIf (IsEqualObject(Data, InputbyVal(2618783772), False)) Then
                ' For NameTextBox the tab stop is set before the visibility, and the two read
                ' different settings columns.
                SetControlVisible(NameCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1805789830))))
                SetControlText(NameCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1865341007))))

                SetControlTabStop(NameTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2838458611))))
                SetControlVisible(NameTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2371918877))))
                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(2193243343)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3367888008))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(2618783772)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2442732879))))
            ElseIf (IsEqualObject(Data, InputbyVal(92940478), False)) Then
                ' The caption label for this key is paired with DeliveryDatePicker, so one
                ' settings row controls both the label and the date picker.
                SetControlVisible(PostalCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2371918877))))
                SetControlText(PostalCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2442732879))))
                SetControlTabStop(DeliveryDatePicker, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3000795460))))
                SetControlVisible(DeliveryDatePicker, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2796427650))))

                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(20847131)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3367888008))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(767958025)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2442732879))))
            ElseIf (IsEqualObject(Data, InputbyVal(4094079216), False)) Then
                SetControlVisible(ReferenceCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2371918877))))
                SetControlText(ReferenceCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2244076168))))
                SetControlTabStop(ReferenceTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2086124811))))
                SetControlVisible(ReferenceTextBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2581232456))))

                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(4094079216)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2796427650))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(3357468650)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(4109810651))))
            ElseIf (IsEqualObject(Data, InputbyVal(2426382007), False)) Then
                ' The ShipDatePicker group follows the same pattern: the label's visibility, the
                ' picker's tab stop and the picker's visibility each come from their own settings
                ' column.
                SetControlVisible(ShipDateCaptionLabel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2581232456))))
                SetControlText(ShipDateCaptionLabel, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(1865341007))))
                SetControlTabStop(ShipDatePicker, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3000795460))))
                SetControlVisible(ShipDatePicker, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2371918877))))

                SetColumnVisible(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(1123280480)), ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(3367888008))))
                SetColumnCaption(GetGridColumn(GetGridColumns(MainGridView), InputbyVal(3069070885)), ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(126763757))))
            ElseIf (IsEqualObject(Data, InputbyVal(1560179409), False)) Then
                ' A single settings row can hide the whole DetailsPanel together with every
                ' control inside it.
                SetControlVisible(DetailsPanel, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2371918877))))
            ElseIf (IsEqualObject(Data, InputbyVal(2478661837), False)) Then
                ' ArchivedCheckBox has only its visibility driven by settings. Its tab stop and
                ' any caption are left unchanged.
                SetControlVisible(ArchivedCheckBox, ToBool(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(FieldSettingsData), 0)), intC), InputbyVal(2581232456))))
            End If
        Next
        ' This runs after the loop whether or not any rows matched, and it reuses the shared
        ' SqlText field before filling ListData.
        SqlText = InputbyVal(2907824419)
        DataAccess.FillDataSet(SqlText, ListData)
    End Sub

    ''' <summary>
    ''' Prepares the form for entry. It clamps both date pickers to the configured period, then
    ''' shows or hides the code field and may fetch NextNumber before calling InitializeForm. Each
    ''' setting marked as fixed loads its own filtered list and removes the matching lookup from the
    ''' tab order. Price editing unlocks or locks detail grid columns, and the saved grid layouts
    ''' are applied last.
    ''' </summary>
    Private Sub RefreshControlStates(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both pickers get AppSettings.PeriodStart as their minimum and PeriodEnd as their
        ' maximum, so dates outside the configured period cannot be picked.
        SetMinDate(DeliveryDatePicker, AppSettings.PeriodStart)
        SetMaxDate(DeliveryDatePicker, AppSettings.PeriodEnd)
        SetMinDate(ShipDatePicker, AppSettings.PeriodStart)
        SetMaxDate(ShipDatePicker, AppSettings.PeriodEnd)

        ' CompareStrings returns 0 when the two strings are equal. Only an exact match with the
        ' flag value shows the code field, and any other value hides both the label and the text
        ' box.
        If CompareStrings(AppSettings.ShowCodeField, InputbyVal(3843435222), False) = 0 Then
            SetControlVisible(CodeCaptionLabel, True)
            SetControlVisible(CodeTextBox, True)

        Else
            SetControlVisible(CodeCaptionLabel, False)
            SetControlVisible(CodeTextBox, False)
        End If
        If CompareStrings(AppSettings.AutoNumbering, InputbyVal(3843435222), False) = 0 Then
            ' The scalar query text is built by joining fixed text, the branch id as text and more
            ' fixed text. Its single result is stored in NextNumber as a string.
            NextNumber = ToStringValue(DataAccess.ExecuteScalar(InputbyVal(3499546758) & NumberToString(AppSettings.BranchId) & InputbyVal(254777211)))
        End If
        ' InitializeForm is called only after the code field visibility and NextNumber have been
        ' set above.
        InitializeForm()
        ' The setting is upper-cased before comparison. When it matches, CompanyLookUp leaves the
        ' tab order and CompanyData is filled from a query with AppSettings.CompanyFilter
        ' appended.
        If CompareStrings(ToUpperText(AppSettings.FixedCompany), InputbyVal(2326903233), False) = 0 Then
            SetTabStop(CompanyLookUp, False)
            SqlText = ConcatText(InputbyVal(2876740104), AppSettings.CompanyFilter)
            DataAccess.FillDataSet(SqlText, CompanyData)
            ' An empty result shows an information message only. The method carries on, and the
            ' tab stop stays off.
            If GetCount(GetRows(GetDataTable(GetDataTables(CompanyData), 0))) = 0 Then
                ShowMessageBox(InputbyVal(1798620689), MsgBoxStyle.Information, Nothing)
            End If
        End If
        ' The category and branch blocks compare against the same flag value and use the same
        ' query prefix. They differ only in the filter setting appended and the data set filled.
        If CompareStrings(ToUpperText(AppSettings.FixedCategory), InputbyVal(3393519186), False) = 0 Then
            SetTabStop(CategoryLookUp, False)
            SqlText = ConcatText(InputbyVal(2104336328), AppSettings.CategoryFilter)
            DataAccess.FillDataSet(SqlText, CategoryData)
            If GetCount(GetRows(GetDataTable(GetDataTables(CategoryData), 0))) = 0 Then
                ShowMessageBox(InputbyVal(2413266725), MsgBoxStyle.Information, Nothing)
            End If
        End If

        ' The customer block follows the same pattern with its own flag, prefix, filter and
        ' CustomerData.
        If CompareStrings(ToUpperText(AppSettings.FixedCustomer), InputbyVal(1414187839), False) = 0 Then
            SetTabStop(CustomerLookup, False)
            SqlText = ConcatText(InputbyVal(1721435394), AppSettings.CustomerFilter)
            DataAccess.FillDataSet(SqlText, CustomerData)
            If GetCount(GetRows(GetDataTable(GetDataTables(CustomerData), 0))) = 0 Then
                ShowMessageBox(InputbyVal(1484705339), MsgBoxStyle.Information, Nothing)
            End If
        End If
        If CompareStrings(ToUpperText(AppSettings.FixedBranch), InputbyVal(3393519186), False) = 0 Then
            SetTabStop(BranchLookupEdit, False)
            SqlText = ConcatText(InputbyVal(2104336328), AppSettings.BranchFilter)
            DataAccess.FillDataSet(SqlText, BranchData)
            If GetCount(GetRows(GetDataTable(GetDataTables(BranchData), 0))) = 0 Then
                ShowMessageBox(InputbyVal(4244412499), MsgBoxStyle.Information, Nothing)
            End If
        End If
        ' Unlike the blocks above, this one does not change any tab stop and shows no message when
        ' ExtraData comes back empty.
        If CompareStrings(ToUpperText(AppSettings.FixedExtra), InputbyVal(1782541917), False) = 0 Then
            SqlText = ConcatText(InputbyVal(1208886400), AppSettings.ExtraFilter)
            DataAccess.FillDataSet(SqlText, ExtraData)
            Dim o = GetCount(GetRows(GetDataTable(GetDataTables(ExtraData), 0)))
        End If
        ' When price editing matches its flag, the chosen DetailGridView columns allow editing and
        ' are not read-only. Otherwise the columns in the Else branch are blocked from editing and
        ' made read-only. Columns are selected by key.
        If CompareStrings(ToUpperText(AppSettings.PriceEditing), InputbyVal(3192424213), False) = 0 Then
            SetAllowEdit(GetOptionsColumn(GetGridColumn(GetGridColumns(DetailGridView), InputbyVal(641875198))), True)
            SetReadOnly(GetOptionsColumn(GetGridColumn(GetGridColumns(DetailGridView), InputbyVal(2547962192))), False)
            SetAllowEdit(GetOptionsColumn(GetGridColumn(GetGridColumns(DetailGridView), InputbyVal(1423599049))), True)
            SetReadOnly(GetOptionsColumn(GetGridColumn(GetGridColumns(DetailGridView), InputbyVal(346398122))), False)
        Else
            SetAllowEdit(GetOptionsColumn(GetGridColumn(GetGridColumns(DetailGridView), InputbyVal(3004919408))), False)
            SetReadOnly(GetOptionsColumn(GetGridColumn(GetGridColumns(DetailGridView), InputbyVal(2547962192))), True)
            SetAllowEdit(GetOptionsColumn(GetGridColumn(GetGridColumns(DetailGridView), InputbyVal(346398122))), False)
            SetReadOnly(GetOptionsColumn(GetGridColumn(GetGridColumns(DetailGridView), InputbyVal(1844810359))), True)
        End If
        ' The stored layouts are applied after the column options above, for MainGridView and
        ' DetailGridView each with its own DataVal key.
        AppSettings.ApplyGridLayout(MainGridView, DataVal(616609815))
        AppSettings.ApplyGridLayout(DetailGridView, DataVal(2665187359))
    End Sub

    ''' <summary>
    ''' Opens the report data only after two gates pass: a role and permission check, then a view
    ''' check. Each failure shows a message and returns before LoadReportData.
    ''' </summary>
    Private Sub ValidateThenOpen(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' VB's And does not short-circuit, so HasPermission is called even when the role index is
        ' 0. The message is shown only when the role index is not 0 and the permission is missing,
        ' so role index 0 always passes this first gate.
        If (GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0) And AppSettings.HasPermission(InputbyVal(823670242)) = False Then
            ShowMessageBox(InputbyVal(1453083561), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' Unlike the role gate, this view check applies to every role.
        If (AppSettings.CanView(InputbyVal(3860012677)) = False) Then
            ShowMessageBox(InputbyVal(3899754640), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' Reached only when both gates pass.
        LoadReportData()
    End Sub

    ''' <summary>
    ''' After the same two-gate pattern (with an edit check), runs two scalar queries keyed by the
    ''' number in IdTextBox. A zero result enters browse mode directly. A non-zero result asks the
    ''' user, and answering No to the first question ends the method before the second query runs.
    ''' </summary>
    Private Sub ConfirmAndSave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0) And AppSettings.HasPermission(InputbyVal(3860012677)) = False Then
            ShowMessageBox(InputbyVal(3613912405), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        If (AppSettings.CanEdit(InputbyVal(843377361)) = False) Then
            ShowMessageBox(InputbyVal(2085334210), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' The Id text goes through ParseNumber and then back to text, so only the numeric form is
        ' placed in the query. For example, an Id of 42 is appended as the number 42.
        SqlText = ConcatText(InputbyVal(1926382087), NumberToText(ParseNumber(GetControlText(IdTextBox))))
        ' The scalar is compared with 0. A zero result skips the question entirely.
        If IsEqualObject(DataAccess.ExecuteScalar(SqlText), 0, False) Then
            EnterBrowseMode()
        Else
            ' Only Yes continues. Any other answer exits here and skips the second query.
            If ShowMessageBox(InputbyVal(85604237), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                EnterBrowseMode()
            Else
                Exit Sub
            End If
        End If

        ' The second check can call EnterBrowseMode a second time after the first check already
        ' did.
        SqlText = ConcatText(InputbyVal(3093828118), NumberToText(ParseNumber(GetControlText(IdTextBox))))
        If IsEqualObject(DataAccess.ExecuteScalar(SqlText), 0, False) Then
            EnterBrowseMode()
        Else
            ' Here a No answer simply leaves the method, since nothing follows this block.
            Dim o = ShowMessageBox(InputbyVal(2091501526), MsgBoxStyle.YesNo, Nothing)
            If o = MsgBoxResult.Yes Then
                EnterBrowseMode()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks the entry in a fixed order before saving. The first failing check shows its message,
    ''' moves focus to the control concerned and exits, so the user sees at most one message per
    ''' attempt. The quantity and city checks can be overridden with Yes. Once every check passes,
    ''' EditMode picks the save routine and the form is reset.
    ''' </summary>
    Private Sub ValidateBeforeSubmit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The reference text is compared untrimmed here. A text of only spaces is not equal to ""
        ' and passes this check.
        If CompareStrings(GetControlText(ReferenceTextBox), "", False) = 0 Then
            ShowMessageBox(InputbyVal(4227415232), MsgBoxStyle.Information, Nothing)
            FocusControl(ReferenceTextBox)
            Exit Sub
        End If
        ' A quantity that parses to 0 is accepted only when the user answers Yes. Any other answer
        ' focuses QuantityTextBox and stops.
        If ParseNumber(GetControlText(QuantityTextBox)) = 0 Then
            If ShowMessageBox(InputbyVal(1926107752), MsgBoxStyle.YesNo, Nothing) <> MsgBoxResult.Yes Then
                FocusControl(QuantityTextBox)
                Exit Sub
            End If
        End If
        ' CityTextBox is also read as a number, and a zero value follows the same Yes-to-continue
        ' rule.
        If ParseNumber(GetControlText(CityTextBox)) = 0 Then
            If ShowMessageBox(InputbyVal(974624543), MsgBoxStyle.YesNo, Nothing) <> MsgBoxResult.Yes Then
                FocusControl(CityTextBox)
                Exit Sub
            End If
        End If
        ' A lookup whose edit value equals 0 counts as having no selection.
        If IsEqualObject(GetEditValue(CompanyLookUp), 0, False) Then
            ShowMessageBox(InputbyVal(42940420), MsgBoxStyle.Information, Nothing)
            FocusControl(CompanyLookUp)
            Exit Sub
        End If
        If IsEqualObject(GetEditValue(CategoryLookUp), 0, False) Then
            ShowMessageBox(InputbyVal(4128934049), MsgBoxStyle.Information, Nothing)
            FocusControl(CategoryLookUp)
            Exit Sub
        End If
        If IsEqualObject(GetEditValue(CustomerLookup), 0, False) Then
            ShowMessageBox(InputbyVal(2599614982), MsgBoxStyle.Information, Nothing)
            FocusControl(CustomerLookup)
            Exit Sub
        End If
        ' BranchLookupEdit and BranchLookUp are separate controls, and each is checked by its
        ' trimmed text being empty.
        If CompareStrings(TrimText(GetControlText(BranchLookupEdit)), "", False) = 0 Then
            ShowMessageBox(InputbyVal(4176819694), MsgBoxStyle.Information, Nothing)
            FocusControl(BranchLookupEdit)
            Exit Sub
        End If
        If CompareStrings(TrimText(GetControlText(RouteLookUp)), "", False) = 0 Then
            ShowMessageBox(InputbyVal(492618125), MsgBoxStyle.Information, Nothing)
            FocusControl(RouteLookUp)
            Exit Sub
        End If
        If CompareStrings(TrimText(GetControlText(BranchLookUp)), "", False) = 0 Then
            ShowMessageBox(InputbyVal(79315209), MsgBoxStyle.Information, Nothing)
            FocusControl(BranchLookUp)
            Exit Sub
        End If
        ' _lookupCategory is checked by edit value, like the lookups above.
        If IsEqualObject(GetEditValue(_lookupCategory), 0, False) Then
            ShowMessageBox(InputbyVal(4138004448), MsgBoxStyle.Information, Nothing)
            FocusControl(_lookupCategory)
            Exit Sub
        End If
        ' The duplicate check uses the Critical icon and sends focus to NameTextBox, not to the
        ' reference field.
        If (HasMatchingRecord() = True) Then
            ShowMessageBox(InputbyVal(1395290982), MsgBoxStyle.Critical, Nothing)
            FocusControl(NameTextBox)
            Exit Sub
        End If
        ' UniqueScope is upper-cased and compared with a flag. A match uses HasMatchingEntry, and
        ' any other value uses HasMatchingAlternate. Both failures return focus to
        ' ReferenceTextBox.
        If (CompareStrings(ToUpperText(AppSettings.UniqueScope), InputbyVal(1782541917), False) = 0) Then

            If (HasMatchingEntry() = True) Then
                ShowMessageBox(InputbyVal(1328473200), MsgBoxStyle.Information, Nothing)
                FocusControl(ReferenceTextBox)
                Exit Sub
            End If
        Else
            If (HasMatchingAlternate() = True) Then
                ShowMessageBox(InputbyVal(3935647038), MsgBoxStyle.Information, Nothing)
                FocusControl(ReferenceTextBox)
                Exit Sub
            End If
        End If
        ' A column of PaymentTypeLookUp is read by key, and its value picks which detail-grid
        ' check follows. A value matching neither key skips both checks.
        Dim o = GetLookUpColumnValue(PaymentTypeLookUp, InputbyVal(1922721971))

        If (IsEqualObject(o, InputbyVal(3685521654), False)) Then

            ' Only row 0 of DetailGridView is examined, in the column named by
            ' AppSettings.AmountColumn. A value of zero or below blocks the save.
            If (ToNumber(GetObjectValue(GetRowCellValue4(DetailGridView, 0, AppSettings.AmountColumn))) <= 0) Then
                ShowMessageBox(InputbyVal(3172750955), MsgBoxStyle.Information, Nothing)
                FocusControl(DetailGridControl)
                Exit Sub
            End If
        ElseIf (IsEqualObject(o, InputbyVal(2087768985), False)) Then
            ' When the ValueColumn setting equals a fixed name, that cell's trimmed text is
            ' compared with a fixed text. For any other column name, the cell is read as a number
            ' and must be above zero.
            If (CompareStrings(AppSettings.ValueColumn, InputbyVal(167417966), False) = 0) Then
                If (CompareStrings(TrimText(ToStringValue(GetRowCellValue4(DetailGridView, 0, AppSettings.ValueColumn))), InputbyVal(0), False) = 0) Then
                    ShowMessageBox(InputbyVal(3668461011), MsgBoxStyle.Information, Nothing)
                    FocusControl(DetailGridControl)
                    Exit Sub
                End If
            Else
                If (ToNumber(GetObjectValue(GetRowCellValue4(DetailGridView, 0, AppSettings.ValueColumn))) <= 0) Then
                    ShowMessageBox(InputbyVal(486524260), MsgBoxStyle.Information, Nothing)
                    FocusControl(DetailGridControl)
                    Exit Sub
                End If
            End If
        End If
        ' EditMode 1 calls SaveRecords. Any other mode value calls SaveRecord.
        If EditMode = 1 Then
            SaveRecords()
        Else
            SaveRecord()
        End If
        ' The reset runs only after one of the save calls returns, and every early Exit Sub above
        ' skips it.
        ResetToDefaultState()
    End Sub

    ''' <summary>
    ''' Compares the number typed in NameTextBox with a scalar from the database and stores that
    ''' scalar in RecordCount as a side effect. The query covers the configured period (dates
    ''' formatted with AppSettings.DateFormat) and the current branch. Outside EditMode 1 it also
    ''' includes the number from IdTextBox. For example, typing 15 returns True only if the query
    ''' also returns 15. Typing 0 when the query returns 0 also counts as a match.
    ''' </summary>
    Public Function HasMatchingRecord() As Boolean
        If EditMode = 1 Then
            RecordCount = ToIntegerValue(DataAccess.ExecuteScalar(InputbyVal(888360593) & NumberToText(ParseNumber(GetControlText(NameTextBox))) & InputbyVal(1985804325) & FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat) & InputbyVal(4108659027) & FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat) & InputbyVal(2143445180) & NumberToString(AppSettings.BranchId)))
            ' ParseDouble of the trimmed text is compared with the integer count, so 15 and 15.0
            ' both match a result of 15.
            If ParseDouble(TrimText(GetControlText(NameTextBox))) = RecordCount Then
                Return (True)
            Else
                Return (False)
            End If
        End If
        ' This query also carries the IdTextBox number, which the EditMode 1 query above does not.
        RecordCount = ToIntegerValue(DataAccess.ExecuteScalar(InputbyVal(4219558291) & NumberToText(ParseNumber(GetControlText(IdTextBox))) & InputbyVal(4062868211) & NumberToText(ParseNumber(GetControlText(NameTextBox))) & InputbyVal(956278880) & FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat) & InputbyVal(2165616949) & FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat) & InputbyVal(1559717051) & NumberToString(AppSettings.BranchId)))
        If ParseDouble(TrimText(GetControlText(NameTextBox))) = RecordCount Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

    ''' <summary>
    ''' Checks the reference text against a database count for the period and branch, and stores the
    ''' count in EntryCount. The reference is trimmed and its single quotes are doubled before it
    ''' goes into the query literal. True is returned only when the reference is numeric and its
    ''' value equals the count.
    ''' </summary>
    Public Function HasMatchingEntry() As Boolean
        If EditMode = 1 Then
            EntryCount = ToIntegerValue(DataAccess.ExecuteScalar(InputbyVal(4155019813) & Replace(TrimText(GetControlText(ReferenceTextBox)), "'", "''") & InputbyVal(3013574282) & FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat) & InputbyVal(2165616949) & FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat) & InputbyVal(3655970382) & NumberToString(AppSettings.BranchId) & InputbyVal(363984216)))
            ' AndAlso short-circuits, so a non-numeric reference returns False without calling
            ' ParseDouble, whatever the query returned.
            If IsNumeric(TrimText(GetControlText(ReferenceTextBox))) AndAlso ParseDouble(TrimText(GetControlText(ReferenceTextBox))) = EntryCount Then
                Return (True)
            Else
                Return (False)
            End If
        End If
        ' Outside EditMode 1 the query also includes the number from EntryIdTextBox, and it is
        ' assembled into SqlText before being run.
        SqlText = InputbyVal(1139743982) & NumberToText(ParseNumber(GetControlText(EntryIdTextBox))) & InputbyVal(1412428103) & Replace(TrimText(GetControlText(ReferenceTextBox)), "'", "''") & InputbyVal(3744301612) & FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat) & InputbyVal(2165616949) & FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat) & InputbyVal(3249050272) & NumberToString(AppSettings.BranchId) & InputbyVal(1604292139)

        EntryCount = ToIntegerValue(DataAccess.ExecuteScalar(SqlText))
        If IsNumeric(TrimText(GetControlText(ReferenceTextBox))) AndAlso ParseDouble(TrimText(GetControlText(ReferenceTextBox))) = EntryCount Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

    ''' <summary>
    ''' Works in one of two modes chosen by DuplicateCheckMode, and each mode has an EditMode 1 form
    ''' and another form. The text mode puts the quoted type text, the quoted reference, the period,
    ''' the company edit value and the branch id into the query. The numeric mode puts the reference
    ''' in as a number. In every path the result is stored in AlternateCount and compared with the
    ''' reference value.
    ''' </summary>
    Public Function HasMatchingAlternate() As Boolean
        If CompareStrings(AppSettings.DuplicateCheckMode, InputbyVal(2456966953), False) = 0 Then
            If EditMode = 1 Then
                ' ConcatObjects is used because the company edit value is an object. The pieces
                ' are joined in this order: the text built so far, then the company value, then
                ' fixed text, then the branch id. ToStringValue turns the result into the query
                ' text.
                AlternateCount = ToIntegerValue(DataAccess.ExecuteScalar(ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(InputbyVal(821163554) & Replace(GetControlText(TypeTextBox), "'", "''") & InputbyVal(3180179898) & Replace(TrimText(GetControlText(ReferenceTextBox)), "'", "''") & InputbyVal(3744301612) & FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat) & InputbyVal(1949969072) & FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat) & InputbyVal(1505209409), GetEditValue(CompanyLookUp)), InputbyVal(2829619209)), AppSettings.BranchId))))
                ' As in HasMatchingEntry, a non-numeric reference short-circuits to False.
                If IsNumeric(TrimText(GetControlText(ReferenceTextBox))) AndAlso ParseDouble(TrimText(GetControlText(ReferenceTextBox))) = AlternateCount Then
                    Return (True)
                Else
                    Return (False)
                End If
            End If
            AlternateCount = ToIntegerValue(DataAccess.ExecuteScalar(ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(InputbyVal(1924956128) & NumberToText(ParseNumber(GetControlText(EntryIdTextBox))) & InputbyVal(2442124559) & Replace(GetControlText(TypeTextBox), "'", "''") & InputbyVal(3374244284) & Replace(TrimText(GetControlText(ReferenceTextBox)), "'", "''") & InputbyVal(3013574282) & FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat) & InputbyVal(1790942887) & FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat) & InputbyVal(3870296611), GetEditValue(CompanyLookUp)), InputbyVal(1692592439)), AppSettings.BranchId))))
            If IsNumeric(TrimText(GetControlText(ReferenceTextBox))) AndAlso ParseDouble(TrimText(GetControlText(ReferenceTextBox))) = AlternateCount Then
                Return (True)
            Else
                Return (False)
            End If
        End If
        If EditMode = 1 Then
            ' In numeric mode the reference passes through ParseNumber and NumberToText, so only
            ' its numeric form reaches the query.
            SqlText = InputbyVal(292382720) & NumberToText(ParseNumber(GetControlText(ReferenceTextBox))) & InputbyVal(312389632) & FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat) & InputbyVal(1398953575) & FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat) & InputbyVal(603408) & NumberToString(AppSettings.BranchId)
            AlternateCount = ToIntegerValue(DataAccess.ExecuteScalar(SqlText))
            ' This EditMode 1 path compares ParseNumber of the untrimmed text, while the path
            ' below uses ParseDouble of the trimmed text. Neither path has an IsNumeric guard.
            If ParseNumber(GetControlText(ReferenceTextBox)) = AlternateCount Then
                Return (True)
            Else
                Return (False)
            End If
        End If
        ' The non-edit numeric query adds the EntryIdTextBox number ahead of the reference.
        AlternateCount = ToIntegerValue(DataAccess.ExecuteScalar(InputbyVal(310195450) & NumberToText(ParseNumber(GetControlText(EntryIdTextBox))) & InputbyVal(1412428103) & NumberToText(ParseNumber(GetControlText(ReferenceTextBox))) & InputbyVal(3744301612) & FormatValue(AppSettings.PeriodStart, AppSettings.DateFormat) & InputbyVal(1790942887) & FormatValue(AppSettings.PeriodEnd, AppSettings.DateFormat) & InputbyVal(3379859376) & NumberToString(AppSettings.BranchId)))
        If ParseDouble(TrimText(GetControlText(ReferenceTextBox))) = AlternateCount Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

    ''' <summary>
    ''' Passes two gates, a role and permission check and then a delete check. It then asks the
    ''' user, and only a Yes answer calls ValidateAndSave followed by RefreshAllState.
    ''' </summary>
    Private Sub ConfirmAndReset(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' With the non-short-circuit And, HasPermission is always evaluated. Only a non-zero role
        ' index combined with a missing permission blocks here.
        If ((GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0) And AppSettings.HasPermission(InputbyVal(843377361)) = False) Then
            ShowMessageBox(InputbyVal(4254905160), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        If (AppSettings.CanDelete(InputbyVal(843377361)) = False) Then
            ShowMessageBox(InputbyVal(1414926213), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        Dim o = ShowMessageBox(InputbyVal(3890753895), MsgBoxStyle.YesNo, Nothing)
        If o = MsgBoxResult.Yes Then
            ' RefreshAllState runs after ValidateAndSave returns, and both are skipped on any
            ' answer other than Yes.
            ValidateAndSave()
            RefreshAllState()
        End If

    End Sub

    ''' <summary>
    ''' The handler only forwards to ClearAndHideTabs and does not read its arguments.
    ''' </summary>
    Private Sub RunPrimaryAction(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClearAndHideTabs()
    End Sub

    ''' <summary>
    ''' The handler only forwards to ConfirmAndClose.
    ''' </summary>
    Private Sub RunSecondaryAction(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ConfirmAndClose()
    End Sub

    Private Sub ShowEmptyView(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs the report with a fixed filter value from DataVal and 0 as the second argument.
        RunReport(DataVal(-402624217), 0)
    End Sub

    ''' <summary>
    ''' Runs only when MainGridView has at least one selected row. It loads that record, enables
    ''' Edit, Delete and Print, and disables Save and Undo. With no selection the buttons are left
    ''' as they are.
    ''' </summary>
    Private Sub ApplyLockState(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRows(MainGridView).Length <> 0 Then
            LoadSelectedRecord()
            SetControlEnabled(EditButton, True)
            SetControlEnabled(DeleteButton, True)
            SetControlEnabled(PrintButton, True)
            SetControlEnabled(SaveButton, False)
            SetControlEnabled(UndoButton, False)
        End If
    End Sub

    ''' <summary>
    ''' Repeats ApplyLockState, then runs the same two-query confirmation flow as ConfirmAndSave
    ''' under its own permission key. The selected record is loaded and the buttons are switched
    ''' before the permission checks, so they change even when access is then refused.
    ''' </summary>
    Private Sub ConfirmAndSaveLocked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If GetSelectedRows(MainGridView).Length = 0 Then
            Exit Sub
        End If
        LoadSelectedRecord()
        SetControlEnabled(EditButton, True)
        SetControlEnabled(DeleteButton, True)
        SetControlEnabled(PrintButton, True)
        SetControlEnabled(SaveButton, False)
        SetControlEnabled(UndoButton, False)
        ' The same non-short-circuit role and permission gate is used as in the other handlers.
        If (GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0) And AppSettings.HasPermission(InputbyVal(1036559085)) = False Then
            ShowMessageBox(InputbyVal(1421600259), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        If (AppSettings.CanEdit(InputbyVal(843377361)) = False) Then
            ShowMessageBox(InputbyVal(1350441178), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If
        ' A zero result enters browse mode directly. Otherwise only Yes continues, and any other
        ' answer exits before the second query.
        SqlText = ConcatText(InputbyVal(2316274349), NumberToText(ParseNumber(GetControlText(IdTextBox))))
        If IsEqualObject(DataAccess.ExecuteScalar(SqlText), 0, False) Then
            EnterBrowseMode()
        Else
            Dim o = ShowMessageBox(InputbyVal(2582457282), MsgBoxStyle.YesNo, Nothing)
            If o = MsgBoxResult.Yes Then
                EnterBrowseMode()
            Else
                Exit Sub
            End If
        End If

        ' The second query reuses the same prefix as ConfirmAndSave's second check. Answering No
        ' here just ends the method.
        SqlText = ConcatText(InputbyVal(3093828118), NumberToText(ParseNumber(GetControlText(IdTextBox))))
        If IsEqualObject(DataAccess.ExecuteScalar(SqlText), 0, False) Then
            EnterBrowseMode()
        Else
            If ShowMessageBox(InputbyVal(1910114776), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                EnterBrowseMode()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does the same as ApplyLockState on any key event, because the key arguments in e are never
    ''' read.
    ''' </summary>
    Private Sub HandleKeyLockState(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If GetSelectedRows(MainGridView).Length <> 0 Then
            LoadSelectedRecord()
            SetControlEnabled(EditButton, True)
            SetControlEnabled(DeleteButton, True)
            SetControlEnabled(PrintButton, True)
            SetControlEnabled(SaveButton, False)
            SetControlEnabled(UndoButton, False)
        End If
    End Sub

    ''' <summary>
    ''' Reruns the report with AppSettings.DefaultFilter. e.Cancel is never set, so this handler
    ''' does not stop the event.
    ''' </summary>
    Private Sub ShowClosingView(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RunReport(AppSettings.DefaultFilter, 0)
    End Sub
End Class
