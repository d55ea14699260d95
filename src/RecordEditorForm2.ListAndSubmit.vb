Imports DevExpress.Data
Imports DevExpress.Utils

Partial Public Class RecordEditorForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the statement text from ID into the shared _sqlText, runs it with ExecuteScalar and
    ''' converts the result with CInt. A result of 0 gives False and a positive result gives True.
    ''' Any other value reaches End Function without a Return, so VB yields the default False. CInt
    ''' throws if the scalar is DBNull or not numeric. ExecuteDeleteRows calls this check once for
    ''' each row it accepts.
    ''' </summary>
    Public Function IsEditAllowed(ByVal ID As Integer) As Boolean
        _sqlText = "" & ID & ""
        Dim kq As Integer = CInt(_dataGateway.ExecuteScalar(_sqlText))
        If kq = 0 Then
            Return False
        ElseIf kq > 0 Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Follows the same scalar-count pattern as IsEditAllowed, with 0 mapping to False and a
    ''' positive count to True. BuildDetailText calls it with its TYPEausa argument to decide
    ''' whether any detail text is produced at all.
    ''' </summary>
    Public Function IsViewAllowed(ByVal ID As Integer) As Boolean
        _sqlText = "" & ID & ""
        Dim kq As Integer = CInt(_dataGateway.ExecuteScalar(_sqlText))
        If kq = 0 Then
            Return False
        ElseIf kq > 0 Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Follows the same scalar-count pattern as IsEditAllowed. Because it overwrites the shared
    ''' _sqlText, the previous statement text is lost after any of these checks runs.
    ''' </summary>
    Public Function IsApproveAllowed(ByVal ID As Integer) As Boolean
        _sqlText = "" & ID & ""
        Dim kq As Integer = CInt(_dataGateway.ExecuteScalar(_sqlText))
        If kq = 0 Then
            Return False
        ElseIf kq > 0 Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Follows the same scalar-count pattern as IsEditAllowed: the ID goes into the statement, and
    ''' the CInt result is tested for 0 or greater than 0.
    ''' </summary>
    Public Function IsCancelAllowed(ByVal ID As Integer) As Boolean
        _sqlText = "" & ID & ""
        Dim kq As Integer = CInt(_dataGateway.ExecuteScalar(_sqlText))
        If kq = 0 Then
            Return False
        ElseIf kq > 0 Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Follows the same scalar-count pattern as IsEditAllowed. It returns False for a zero result
    ''' and True for a positive one.
    ''' </summary>
    Public Function IsPrintAllowed(ByVal ID As Integer) As Boolean
        _sqlText = "" & ID & ""
        Dim kq As Integer = CInt(_dataGateway.ExecuteScalar(_sqlText))
        If kq = 0 Then
            Return False
        ElseIf kq > 0 Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Follows the same scalar-count pattern as IsEditAllowed. BuildDetailText checks it only after
    ''' IsViewAllowed has passed, to decide whether a second block of lines is appended.
    ''' </summary>
    Public Function IsSubmitAllowed(ByVal ID As Integer) As Boolean
        _sqlText = "" & ID & ""
        Dim kq As Integer = CInt(_dataGateway.ExecuteScalar(_sqlText))
        If kq = 0 Then
            Return False
        ElseIf kq > 0 Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Concatenates CONTAINER into the statement text and returns the scalar converted with CInt.
    ''' The caller's string is embedded as it is, without quote doubling.
    ''' </summary>
    Public Function CountRecords(ByVal CONTAINER As String) As Integer
        _sqlText = "" & CONTAINER & ""
        Return CInt(_dataGateway.ExecuteScalar(_sqlText))
    End Function
    ''' <summary>
    ''' Clears _categorySet and refills it with the GOODS rows joined to the NUMBER_NOTE_ITEM row
    ''' with this ID, limited to the current AppSettings.CompanyId. It then folds every row into one
    ''' string, using a three-field form or a two-field form depending on two column tests. With no
    ''' matching rows, the loop never runs and an empty string is returned.
    ''' </summary>
    Public Function LoadDisplayText(ByVal ID As Integer) As String
        _categorySet.Clear()
        ' The company ID and ID are numbers concatenated straight into the WHERE clause, so the
        ' query returns only goods that belong to the current company.
        _sqlText = "SELECT GOODS.* FROM GOODS inner join NUMBER_NOTE_ITEM on GOODS.ID = NUMBER_NOTE_ITEM.GOODS_ID WHERE GOODS.COMPANY_ID = " & AppSettings.CompanyId & " AND NUMBER_NOTE_ITEM.ID =" & ID
        _dataGateway.GetData(_sqlText, _categorySet)
        Dim kq As String = ""
        For i As Integer = 0 To _categorySet.Tables(0).Rows.Count - 1
            ' Rows whose column differs from _lookupId and is non-zero take three fields. Rows
            ' that differ but hold 0 take two fields, and rows equal to _lookupId also take two
            ' fields.
            If _categorySet.Tables(0).Rows(i).Item("") <> _lookupId Then
                If _categorySet.Tables(0).Rows(i).Item("") <> 0 Then
                    ' Row 0 assigns kq and later rows append after a separator. For two rows, row
                    ' 0 sets kq to its fields and row 1 is added after them.
                    If (i = 0) Then
                        kq = _categorySet.Tables(0).Rows(i).Item("") & "" & _categorySet.Tables(0).Rows(i).Item("") & "" & _categorySet.Tables(0).Rows(i).Item("") & ""
                    Else
                        kq = kq & "" & _categorySet.Tables(0).Rows(i).Item("") & "" & _categorySet.Tables(0).Rows(i).Item("") & "" & _categorySet.Tables(0).Rows(i).Item("") & ""
                    End If
                Else
                    If (i = 0) Then
                        kq = _categorySet.Tables(0).Rows(i).Item("") & "" & _categorySet.Tables(0).Rows(i).Item("") & ""
                    Else
                        kq = kq & "" & _categorySet.Tables(0).Rows(i).Item("") & "" & _categorySet.Tables(0).Rows(i).Item("") & ""
                    End If
                End If
            Else
                If (i = 0) Then
                    kq = _categorySet.Tables(0).Rows(i).Item("") & "" & _categorySet.Tables(0).Rows(i).Item("") & ""
                Else
                    kq = kq & "" & _categorySet.Tables(0).Rows(i).Item("") & "" & _categorySet.Tables(0).Rows(i).Item("") & ""
                End If
            End If

        Next
        Return kq
    End Function
    ''' <summary>
    ''' Returns an empty string unless IsViewAllowed(TYPEausa) passes. It then loads _lineData for
    ''' the company and ID and formats each row. If IsSubmitAllowed(TYPEausa) also passes, it
    ''' reloads _lineData with a second query and appends those rows, so one string can hold both
    ''' result sets.
    ''' </summary>
    Public Function BuildDetailText(ByVal ID As Integer, ByVal TYPEausa As Integer) As String
        Dim kq As String = ""
        If IsViewAllowed(TYPEausa) Then
            _lineData.Clear()
            _sqlText = "" & AppSettings.CompanyId & "" & ID & ""
            _dataGateway.GetData(_sqlText, _lineData)
            For i As Integer = 0 To _lineData.Tables(0).Rows.Count - 1
                ' Rows with a non-zero value in this column contribute three fields, and the
                ' others contribute two. This mirrors the non-zero test in LoadDisplayText.
                If _lineData.Tables(0).Rows(i).Item("") <> 0 Then
                    If (i = 0) Then
                        kq = _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & ""
                    Else
                        kq = kq & "" & _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & ""
                    End If
                Else
                    If (i = 0) Then
                        kq = _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & ""
                    Else
                        kq = kq & "" & _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & ""
                    End If
                End If

            Next
            If IsSubmitAllowed(TYPEausa) Then
                ' _lineData is cleared before the second load so the rows of the first query are
                ' not counted again in this loop.
                _lineData.Clear()
                _sqlText = "" & AppSettings.CompanyId & "" & ID & ""
                _dataGateway.GetData(_sqlText, _lineData)
                For i As Integer = 0 To _lineData.Tables(0).Rows.Count - 1
                    If _lineData.Tables(0).Rows(i).Item("") <> 0 Then
                        ' The extra kq = "" test matters when the first pass already produced
                        ' text. Row 0 of the second pass is then appended instead of replacing it.
                        ' For example, if the first pass left kq non-empty, the result keeps that
                        ' text followed by the new rows.
                        If (i = 0) AndAlso kq = "" Then
                            kq = _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & ""
                        Else
                            kq = kq & "" & _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & ""
                        End If
                    Else
                        If (i = 0) AndAlso kq = "" Then
                            kq = _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & ""
                        Else
                            kq = kq & "" & _lineData.Tables(0).Rows(i).Item("") & "" & _lineData.Tables(0).Rows(i).Item("") & ""
                        End If
                    End If

                Next
            End If


        End If
        Return kq

    End Function
    ''' <summary>
    ''' Loads the query into a new local DataSet and binds the combo to the first table's
    ''' DefaultView. Column 0 becomes ValueMember and column 1 becomes DisplayMember, so the query
    ''' must return at least two columns.
    ''' </summary>
    Public Sub FillComboWithLookup(ByVal e As ComboBox, ByVal SQLFROM As String)
        Dim dataomb As DataSet = New DataSet()
        dataomb.Clear()
        _sqlText = SQLFROM
        _dataGateway.GetData(_sqlText, dataomb)
        e.DataSource = dataomb.Tables(0).DefaultView
        e.ValueMember = dataomb.Tables(0).Columns(0).ToString()
        e.DisplayMember = dataomb.Tables(0).Columns(1).ToString()
        dataomb.Dispose()
    End Sub
    ''' <summary>
    ''' Works like FillComboWithLookup but fills the form-level _auditSet, which is cleared first so
    ''' rows from an earlier call do not pile up. The same column 0 and column 1 rule applies.
    ''' </summary>
    Public Sub FillComboFromView(ByVal e As ComboBox, ByVal sqlfrom As String)

        _auditSet.Clear()
        _sqlText = sqlfrom
        _dataGateway.GetData(_sqlText, _auditSet)
        e.DataSource = _auditSet.Tables(0).DefaultView
        e.ValueMember = _auditSet.Tables(0).Columns(0).ToString()
        e.DisplayMember = _auditSet.Tables(0).Columns(1).ToString()

    End Sub
    ''' <summary>
    ''' Fills the combo's Items list directly instead of binding it. An empty-string entry goes
    ''' first, followed by column 1 of each row, so item index n+1 matches row n of the result.
    ''' </summary>
    Public Sub FillComboColumns(ByVal e As ComboBox, ByVal SQLFROM As String)
        Dim dataomb As DataSet = New DataSet()
        dataomb.Clear()
        _sqlText = SQLFROM
        _dataGateway.GetData(_sqlText, dataomb)
        e.Items.Clear()
        e.Items.Add("")
        For i As Integer = 0 To dataomb.Tables(0).Rows.Count - 1
            e.Items.Add(dataomb.Tables(0).Rows(i).Item(1))
        Next
        dataomb.Dispose()
    End Sub
    ''' <summary>
    ''' Reloads _masterData and rebinds RecordGrid. It builds a WHERE condition from the company,
    ''' the StartDate and EndDate range, _limitTextBox and FilterCombo, then chooses between that
    ''' filtered query and one-record queries driven by AppSettings.OpenMode. Column setup runs only
    ''' while _columnsConfigured is False, but the summary settings are reapplied on every call.
    ''' </summary>
    Public Sub RefreshGrid(ByVal SQL As String)
        Dim filterValue As String = ""
        Dim condition As String = ""
        ' The filter lookup query runs only when an item is selected. With no selection,
        ' filterValue keeps its initial value and the condition gets no FilterCombo term.
        If FilterCombo.SelectedIndex <> -1 Then
            _sqlText = "" & FilterCombo.SelectedValue
            filterValue = CStr(_dataGateway.ExecuteScalar(_sqlText))
        End If
        condition = "" & AppSettings.CompanyId & "" & Format(StartDate.EditValue, "") & "" & Format(EndDate.EditValue, "") & ""
        Select Case filterValue
            Case "", "", ""
                ' Single quotes are doubled and surrounding blanks trimmed before the text is
                ' embedded, so a typed quote cannot end the SQL literal. For example, " O'Neil "
                ' becomes O''Neil.
                condition = condition & "" & Replace(Trim(_limitTextBox.Text), "'", "''") & ""
            Case "", "", ""
                condition = condition & "" & Replace(Trim(_limitTextBox.Text), "'", "''") & ""
            Case Else
                ' Any other filter value embeds the same escaped text twice in the condition.
                condition = condition & "" & Replace(Trim(_limitTextBox.Text), "'", "''") & "" & Replace(Trim(_limitTextBox.Text), "'", "''") & ""
        End Select
        If FilterCombo.SelectedIndex <> -1 Then
            condition = condition & "" & FilterCombo.SelectedValue
        End If
        _masterData.Clear()
        If AppSettings.OpenMode = "" Then
            ' When this OpenMode branch matches, the query targets only the ID of the current row
            ' in ListingForm.SessionInfo. OpenMode is then reset so the next refresh uses the
            ' filtered query.
            _sqlText = "" & My.Forms.ListingForm.SessionInfo.CurrentRow.Cells("ID").Value
            AppSettings.OpenMode = ""
        Else
            _sqlText = "" & SQL & "" & condition & ""
        End If
        ' This check runs after the first choice of query, so when it matches,
        ' AppSettings.SelectedId overrides whatever _sqlText was built above. OpenMode is reset
        ' here as well.
        If AppSettings.OpenMode = "" Then
            _sqlText = "" & AppSettings.SelectedId
            AppSettings.OpenMode = ""
        End If
        _dataGateway.GetData(_sqlText, _masterData)
        RecordGrid.DataSource = _masterData.Tables(0).DefaultView
        ' ConfigureGridColumns addresses columns by name, so it must run after the DataSource is
        ' set, when those columns exist.
        If Not _columnsConfigured Then
            ConfigureGridColumns()
        End If
        ' These column names must exist in every query this method can run, or the indexer finds
        ' no column. Goods shows a row count, and SoTTTT carries the label text in its footer.
        MainGrid.Columns("Goods").SummaryItem.SummaryType = SummaryItemType.Count
        MainGrid.Columns("SoTTTT").SummaryItem.DisplayFormat = "Tổng"
        AppSettings.FormatNumberColumns(MainGrid, "")
    End Sub
    ''' <summary>
    ''' Hides the ID column and many others, sets alignment and captions, labels Goods, and makes
    ''' MainGrid read-only. BestFitColumns runs last so that widths are measured against the final
    ''' captions and visible set.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        MainGrid.Columns("ID").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        MainGrid.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        MainGrid.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        MainGrid.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        MainGrid.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        MainGrid.Columns("").Caption = ""
        MainGrid.Columns("").Caption = ""
        MainGrid.Columns("").Caption = ""
        MainGrid.Columns("").Caption = ""
        MainGrid.Columns("").Caption = ""
        MainGrid.Columns("").Caption = ""
        MainGrid.Columns("").Caption = ""
        MainGrid.Columns("").Caption = ""
        MainGrid.Columns("Goods").Caption = "Hàng hóa"
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.Columns("").Visible = False
        MainGrid.OptionsBehavior.Editable = False
        MainGrid.BestFitColumns()
    End Sub
    ''' <summary>
    ''' For each ListGridView row whose key cell reads above 0 through Val, it builds a
    ''' stored-procedure command from that row's values together with StatusLabel, _exportCount,
    ''' QuantityTextBox and ActionCombo. It runs the procedure and then a follow-up non-query built
    ''' from three row values. Val returns 0 for empty or non-numeric text, so such rows are
    ''' skipped, while Val("12a") gives 12 and is kept.
    ''' </summary>
    Public Sub ExecuteInsertRows()
        For i As Integer = 0 To ListGridView.RowCount - 1
            If Val(ListGridView.GetRowCellValue(i, "")) > 0 Then
                ' CreateCommand comes before the AddParameter calls on every iteration, so each
                ' row's procedure call carries only its own parameters.
                _dataGateway.CreateCommand("", CommandKind.StoredProcedure)
                _dataGateway.AddParameter("", SqlDataType.int, Val(ListGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
                ' StatusLabel.Text holds the value SubmitSearch stores from its scalar query. This
                ' method therefore depends on SubmitSearch having set that label first.
                _dataGateway.AddParameter("", SqlDataType.int, Val(StatusLabel.Text), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, _exportCount, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, Val(QuantityTextBox.Text), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.float, Val(ListGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.varchar, ActionCombo.Text, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                _dataGateway.ExecuteStoredProcedure()
                _sqlText = "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & Val(ListGridView.GetRowCellValue(i, ""))
                _dataGateway.ExecuteNonQuery(_sqlText)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Matches ExecuteInsertRows in its filter and parameters, but the first parameter and the last
    ''' piece of the follow-up statement take the raw cell value instead of Val of it.
    ''' </summary>
    Public Sub ExecuteUpdateRows()
        For i As Integer = 0 To ListGridView.RowCount - 1
            If Val(ListGridView.GetRowCellValue(i, "")) > 0 Then
                _dataGateway.CreateCommand("", CommandKind.StoredProcedure)
                _dataGateway.AddParameter("", SqlDataType.int, ListGridView.GetRowCellValue(i, ""), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, Val(StatusLabel.Text), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, _exportCount, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, Val(QuantityTextBox.Text), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.float, Val(ListGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.varchar, ActionCombo.Text, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                _dataGateway.ExecuteStoredProcedure()
                _sqlText = "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & ListGridView.GetRowCellValue(i, "")
                _dataGateway.ExecuteNonQuery(_sqlText)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds a per-row IsEditAllowed check. AndAlso short-circuits, so that extra query runs only
    ''' for rows whose value already passed the greater-than-0 test. The command starts with a
    ''' constant 0 and has nine parameters, two more than the insert and update paths.
    ''' </summary>
    Public Sub ExecuteDeleteRows()
        For i As Integer = 0 To ListGridView.RowCount - 1
            If Val(ListGridView.GetRowCellValue(i, "")) > 0 AndAlso IsEditAllowed(CInt(Val(ListGridView.GetRowCellValue(i, "")))) Then
                _dataGateway.CreateCommand("", CommandKind.StoredProcedure)
                _dataGateway.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, Val(ListGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, Val(StatusLabel.Text), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, _exportCount, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, Val(QuantityTextBox.Text), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.float, Val(ListGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, "", ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.varchar, ActionCombo.Text, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                _dataGateway.ExecuteStoredProcedure()
                ' The follow-up statement mixes row values with AppSettings.CompanyId, so the
                ' statement it builds includes the current company.
                _sqlText = "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & AppSettings.CompanyId & "" & Val(ListGridView.GetRowCellValue(i, ""))
                _dataGateway.ExecuteNonQuery(_sqlText)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the same nine-parameter shape as ExecuteDeleteRows, with a leading 0. It has no
    ''' IsEditAllowed check, and its second parameter takes the raw cell value.
    ''' </summary>
    Public Sub ExecuteApproveRows()
        For i As Integer = 0 To ListGridView.RowCount - 1
            If Val(ListGridView.GetRowCellValue(i, "")) > 0 Then
                _dataGateway.CreateCommand("", CommandKind.StoredProcedure)
                _dataGateway.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, ListGridView.GetRowCellValue(i, ""), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, Val(StatusLabel.Text), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, _exportCount, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, Val(QuantityTextBox.Text), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.float, Val(ListGridView.GetRowCellValue(i, "")), ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.int, "", ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.varchar, ActionCombo.Text, ParamDirection.Input, True)
                _dataGateway.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
                _dataGateway.ExecuteStoredProcedure()
                _sqlText = "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & AppSettings.CompanyId & "" & Val(ListGridView.GetRowCellValue(i, "")) & "" & Val(ListGridView.GetRowCellValue(i, ""))
                _dataGateway.ExecuteNonQuery(_sqlText)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resolves _exportCount and two IDs from ActionCombo2 and aborts with a message when the count
    ''' is 0. It then picks a record number, calls SaveRecord, and stores a scalar result in
    ''' StatusLabel. Finally it dispatches on ActionCombo2 and ActionCombo to one of the
    ''' Execute*Rows methods, which read _exportCount and StatusLabel, so the order of steps must
    ''' stay as it is.
    ''' </summary>
    Public Sub SubmitSearch()
        ' The reset makes sure a previous submit's value cannot slip through when no Case below
        ' matches.
        _exportCount = 0
        Dim period As String = ""
        period = "" & Format(AppSettings.FromDate, "") & "" & Format(AppSettings.ToDate, "") & ""
        Dim firstId As Integer = 0
        Dim secondId As Integer = 0
        Dim recordNo As Integer
        Select Case ActionCombo2.Text
            Case "", ""
                _sqlText = "" & CategoryCombo.SelectedValue
                _exportCount = CInt(_dataGateway.ExecuteScalar(_sqlText))
                ' The branches differ in which of UnitLabel and CategoryCombo supplies firstId and
                ' which supplies secondId. CInt throws if UnitLabel.Text is not numeric.
                firstId = CInt(UnitLabel.Text)
                secondId = CInt(CategoryCombo.SelectedValue)
            Case "", ""
                _sqlText = "" & CategoryCombo.SelectedValue
                _exportCount = CInt(_dataGateway.ExecuteScalar(_sqlText))
                firstId = CInt(CategoryCombo.SelectedValue)
                secondId = CInt(UnitLabel.Text)
            Case ""
                _sqlText = ""
                _exportCount = CInt(_dataGateway.ExecuteScalar(_sqlText))
                secondId = CInt(CategoryCombo.SelectedValue)
                firstId = CInt(UnitLabel.Text)
            Case ""
                _sqlText = ""
                _exportCount = CInt(_dataGateway.ExecuteScalar(_sqlText))
                firstId = CInt(CategoryCombo.SelectedValue)
                secondId = CInt(UnitLabel.Text)
        End Select
        ' Returning here happens before SaveRecord and before any row method, so nothing is
        ' written when the count is 0.
        If _exportCount = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        recordNo = 0
        ' In mode 0 the number typed in CodeTextBox is used, with Val turning non-numeric text
        ' into 0. In mode 1 the scalar for this period and company is incremented, so 41 becomes
        ' 42. Any other mode leaves recordNo at 0.
        Select Case _editMode
            Case 0
                recordNo = CInt(Val(CodeTextBox.Text))
            Case 1
                _sqlText = "" & _exportCount & "" & period & "" & AppSettings.CompanyId
                recordNo = CInt(_dataGateway.ExecuteScalar(_sqlText))
                recordNo = recordNo + 1
        End Select
        SaveRecord(_exportCount, firstId, secondId, recordNo)
        _sqlText = "" & _exportCount & "" & AppSettings.CompanyId & "" & My.Computer.Name & "" & AppSettings.UserName & ""
        ' The row methods read this label back through Val, so it must be set before the dispatch
        ' below.
        StatusLabel.Text = CStr(_dataGateway.ExecuteScalar(_sqlText))
        Select Case ActionCombo2.Text
            Case "", "", ""
                Select Case ActionCombo.Text
                    Case ""
                        ExecuteInsertRows()
                    Case ""
                        ExecuteUpdateRows()
                    Case ""
                        ' This branch runs a non-query for every grid row with no greater-than-0
                        ' filter. Each statement pairs the StatusLabel value with the row's value.
                        For i As Integer = 0 To ListGridView.RowCount - 1
                            _sqlText = "" & Val(StatusLabel.Text) & "" & Val(ListGridView.GetRowCellValue(i, ""))
                            _dataGateway.ExecuteNonQuery(_sqlText)
                        Next
                End Select
            Case "", "", ""
                Select Case ActionCombo.Text
                    Case ""
                        ExecuteDeleteRows()
                    Case "", ""
                        ExecuteApproveRows()
                End Select
        End Select
    End Sub
End Class
