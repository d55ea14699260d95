Partial Public Class ReportForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the query built from two fixed pieces around the id and converts the scalar with CInt.
    ''' Only a positive count yields True; zero and any negative count both give False. The shared
    ''' _query field is overwritten on every call.
    ''' </summary>
    Public Function HasPendingItem(id As Integer) As Boolean
        _query = uq(3227922990) & id & ur(3129231112)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same count test as HasPendingItem. HasLockedItem and HasOpenItem use the same leading piece
    ''' and differ only in the trailing one.
    ''' </summary>
    Public Function HasApprovedItem(id As Integer) As Boolean
        _query = ur(1951213606) & id & us(3791132984)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same count test as HasPendingItem. HasClosedItem, HasDeliveredItem and HasReturnedItem start
    ''' their queries with the same piece as this method.
    ''' </summary>
    Public Function HasRejectedItem(id As Integer) As Boolean
        _query = us(3052388416) & id & uq(2158098786)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same count test as HasPendingItem. True only when the scalar converts to a positive Integer.
    ''' </summary>
    Public Function HasArchivedItem(id As Integer) As Boolean
        _query = ut(4078590656) & id & uq(1682621362)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same count test as HasPendingItem. HasCancelledItem starts its query with the same leading
    ''' piece.
    ''' </summary>
    Public Function HasExpiredItem(id As Integer) As Boolean
        _query = up(1808594863) & id & us(619594406)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Shares its leading query piece with HasApprovedItem, so only the trailing piece separates
    ''' the two checks.
    ''' </summary>
    Public Function HasLockedItem(id As Integer) As Boolean
        _query = ur(1951213606) & id & ut(1650032463)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same pattern again. A positive count gives True; anything else gives False.
    ''' </summary>
    Public Function HasOpenItem(id As Integer) As Boolean
        _query = ur(1951213606) & id & ut(2017377326)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same count test. If the scalar cannot be converted to Integer, CInt throws instead of
    ''' returning False.
    ''' </summary>
    Public Function HasClosedItem(id As Integer) As Boolean
        _query = us(3052388416) & id & ur(2887155368)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same count test. BuildDetailText calls this to decide whether a second block of detail text
    ''' is appended.
    ''' </summary>
    Public Function HasDeliveredItem(id As Integer) As Boolean
        _query = us(3052388416) & id & ut(870815555)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same count test, with its own trailing query piece.
    ''' </summary>
    Public Function HasReturnedItem(id As Integer) As Boolean
        _query = us(3052388416) & id & up(1464736485)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same count test. OnGridEscapeRecalculate calls every status check for each copied row, so
    ''' each one costs a query.
    ''' </summary>
    Public Function HasCancelledItem(id As Integer) As Boolean
        _query = up(1808594863) & id & ut(2714961067)
        Dim count As Integer = CInt(_dataAccess.ExecuteScalar(_query))
        If count = 0 Then
            Return False
        ElseIf count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The name is escaped before it is embedded in the query. The scalar is returned through CInt,
    ''' so a value that is not numeric throws here.
    ''' </summary>
    Public Function CountByName(name As String) As Integer
        _query = us(381623415) & EscapeSql(name) & uq(4205212208)
        Return CInt(_dataAccess.ExecuteScalar(_query))
    End Function
    ''' <summary>
    ''' Refills _detailData from a query keyed by the user and the id, then builds one string from
    ''' the rows of the first table. Each row takes one of three text shapes. The shape depends on
    ''' whether the row's level column differs from _accessLevel and, if it does, whether a second
    ''' column is zero. With no rows the result is "".
    ''' </summary>
    Public Function BuildSummaryText(id As Integer) As String
        _detailData.Clear()
        _query = uq(3848069489) & AppSettings.UserId & ur(1865370001) & id
        _dataAccess.FillDataSet(_query, _detailData)
        Dim summary As String = ""
        For i = 0 To _detailData.Tables(0).Rows.Count - 1
            If _detailData.Tables(0).Rows(i).Item(ur(3289770460)) <> _accessLevel Then
                If _detailData.Tables(0).Rows(i).Item(us(3291219458)) <> 0 Then
                    ' Row 0 assigns the summary and every later row appends to it. The first row
                    ' reads different columns and joining pieces than later rows in the same
                    ' branch.
                    If i <> 0 Then
                        summary = summary & uq(690196315) & _detailData.Tables(0).Rows(i).Item(up(1392041492)) & uq(4178877838) & _detailData.Tables(0).Rows(i).Item(uq(1539494082)) & up(1571905270) & _detailData.Tables(0).Rows(i).Item(us(3291219458)) & ur(3714612185)
                    Else
                        ' Because row 0 replaces the summary rather than appending, calling the
                        ' method again never carries text over from a previous call.
                        summary = _detailData.Tables(0).Rows(i).Item(us(2125759779)) & ut(1972850144) & _detailData.Tables(0).Rows(i).Item(ut(1093196932)) & uq(2897114641) & _detailData.Tables(0).Rows(i).Item(ut(2952184838)) & us(1841299821)
                    End If
                Else
                    If i <> 0 Then
                        summary = summary & us(3300976227) & _detailData.Tables(0).Rows(i).Item(up(1392041492)) & ut(1972850144) & _detailData.Tables(0).Rows(i).Item(us(1026549292)) & us(1841299821)
                    Else
                        summary = _detailData.Tables(0).Rows(i).Item(uq(1513694363)) & us(2772386464) & _detailData.Tables(0).Rows(i).Item(us(1026549292)) & ut(293824071)
                    End If
                End If
            Else
                ' Rows whose level equals _accessLevel are described by yet another column pair.
                If i <> 0 Then
                    summary = summary & uq(690196315) & _detailData.Tables(0).Rows(i).Item(ut(1850150249)) & up(943028687) & _detailData.Tables(0).Rows(i).Item(up(3043659747)) & ut(293824071)
                Else
                    summary = _detailData.Tables(0).Rows(i).Item(up(1392041492)) & us(2772386464) & _detailData.Tables(0).Rows(i).Item(us(1026549292)) & up(815185978)
                End If
            End If
        Next
        Return summary
    End Function
    ''' <summary>
    ''' Text is produced only when HasApprovedItem(itemId) is True; otherwise "" is returned. The
    ''' status checks use itemId, while the detail queries use id.
    ''' </summary>
    Public Function BuildDetailText(id As Integer, itemId As Integer) As String
        Dim detail As String = ""
        If HasApprovedItem(itemId) = True Then
            _detailsData.Clear()
            _query = us(3787535029) & AppSettings.UserId & ur(2730923229) & id & ut(451522313)
            _dataAccess.FillDataSet(_query, _detailsData)
            ' The first block follows the same rule as BuildSummaryText: row 0 assigns the text
            ' and later rows append to it.
            For i = 0 To _detailsData.Tables(0).Rows.Count - 1
                If _detailsData.Tables(0).Rows(i).Item(ut(2952184838)) <> 0 Then
                    If i <> 0 Then
                        detail = detail & us(3300976227) & _detailsData.Tables(0).Rows(i).Item(uq(1513694363)) & ut(1972850144) & _detailsData.Tables(0).Rows(i).Item(ur(3901201738)) & uq(2897114641) & _detailsData.Tables(0).Rows(i).Item(up(3012648861)) & ur(3714612185)
                    Else
                        detail = _detailsData.Tables(0).Rows(i).Item(ut(1850150249)) & uq(4178877838) & _detailsData.Tables(0).Rows(i).Item(ur(3901201738)) & up(1571905270) & _detailsData.Tables(0).Rows(i).Item(ur(98078920)) & ur(3714612185)
                    End If
                Else
                    If i <> 0 Then
                        detail = detail & us(3300976227) & _detailsData.Tables(0).Rows(i).Item(us(2125759779)) & ut(1972850144) & _detailsData.Tables(0).Rows(i).Item(uq(1539494082)) & up(815185978)
                    Else
                        detail = _detailsData.Tables(0).Rows(i).Item(uq(1513694363)) & up(943028687) & _detailsData.Tables(0).Rows(i).Item(ur(3901201738)) & up(815185978)
                    End If
                End If
            Next
            ' The second block refills the same _detailsData. Its row 0 appends instead of
            ' assigning, so the first block's text is kept in front of it.
            If HasDeliveredItem(itemId) = True Then
                _detailsData.Clear()
                _query = us(3787535029) & AppSettings.UserId & uq(4214806796) & id & us(1420990211)
                _dataAccess.FillDataSet(_query, _detailsData)
                For i = 0 To _detailsData.Tables(0).Rows.Count - 1
                    If _detailsData.Tables(0).Rows(i).Item(up(3012648861)) <> 0 Then
                        If i <> 0 Then
                            detail = detail & uq(690196315) & _detailsData.Tables(0).Rows(i).Item(up(1392041492)) & us(2772386464) & _detailsData.Tables(0).Rows(i).Item(ut(1093196932)) & uq(2897114641) & _detailsData.Tables(0).Rows(i).Item(us(3291219458)) & uq(3253722709)
                        Else
                            detail = detail & _detailsData.Tables(0).Rows(i).Item(us(2125759779)) & uq(4178877838) & _detailsData.Tables(0).Rows(i).Item(ur(3901201738)) & us(2814417425) & _detailsData.Tables(0).Rows(i).Item(uq(1369025288)) & uq(3253722709)
                        End If
                    Else
                        If i <> 0 Then
                            detail = detail & uq(690196315) & _detailsData.Tables(0).Rows(i).Item(uq(1513694363)) & us(2772386464) & _detailsData.Tables(0).Rows(i).Item(us(1026549292)) & us(1841299821)
                        Else
                            detail = detail & _detailsData.Tables(0).Rows(i).Item(us(2125759779)) & up(943028687) & _detailsData.Tables(0).Rows(i).Item(uq(1539494082)) & us(1841299821)
                        End If
                    End If
                Next
            End If
        End If
        Return detail
    End Function
    ''' <summary>
    ''' Binds the combo to the default view of the first returned table. Column 0 becomes the value
    ''' and column 1 the display text, so the query must return at least two columns.
    ''' </summary>
    Public Sub FillFilterComboBox(combo As ComboBox, query As String)
        Dim data As DataSet = New DataSet
        data.Clear()
        _query = query
        _dataAccess.FillDataSet(_query, data)
        combo.DataSource = data.Tables(0).DefaultView
        combo.ValueMember = data.Tables(0).Columns(0).ColumnName
        combo.DisplayMember = data.Tables(0).Columns(1).ColumnName
        data.Dispose()
    End Sub
    ''' <summary>
    ''' Fills the combo by hand. Index 0 is always the fixed first entry, and the text from column 1
    ''' of row i lands at index i + 1. For example, three rows give four items.
    ''' </summary>
    Public Sub FillComboItems(combo As ComboBox, query As String)
        Dim data As DataSet = New DataSet
        data.Clear()
        _query = query
        _dataAccess.FillDataSet(_query, data)
        combo.Items.Clear()
        combo.Items.Add(ur(3145215988))
        For i = 0 To data.Tables(0).Rows.Count - 1
            combo.Items.Add(data.Tables(0).Rows(i).Item(1))
        Next
        data.Dispose()
    End Sub
    ''' <summary>
    ''' Rebuilds the result list from the filter controls. The user id and the date range go in
    ''' first; the end date comes before the start date, and both use AppSettings.DateFormat. Then
    ''' come the reference condition, the optional filter and the optional number. One of three
    ''' query shapes is chosen, and the result is bound to ListGrid.
    ''' </summary>
    Public Sub RefreshResults()
        Dim filterType As String = ""
        Dim conditions As String = ""
        ' The filter's type is looked up only when an item is selected. Otherwise filterType stays
        ' "" for the tests below.
        If FilterComboBox.SelectedIndex <> -1 Then
            _query = us(3535349263) & EscapeSql(FilterComboBox.SelectedItem)
            filterType = CStr(_dataAccess.ExecuteScalar(_query))
        End If
        conditions = uq(250647849) & AppSettings.UserId & up(2262803625) & Format(_endDatePicker.Value, AppSettings.DateFormat) & up(1949969072) & Format(_startDatePicker.Value, AppSettings.DateFormat) & uq(4205212208)
        If filterType <> ur(3313056703) AndAlso filterType <> ut(1021092600) Then
            If filterType = uq(881636455) OrElse filterType = ur(2395310890) Then
                conditions = conditions & ur(3879044035) & EscapeSql(Trim(_historyRefTextBox.Text)) & uq(3832399009)
            Else
                conditions = conditions & ut(4162076928) & EscapeSql(Trim(_historyRefTextBox.Text)) & uq(105978774) & EscapeSql(Trim(_historyRefTextBox.Text)) & ur(2305620790)
            End If
        Else
            conditions = conditions & ut(1366173872) & EscapeSql(Trim(_historyRefTextBox.Text)) & us(2141922049)
        End If
        If FilterComboBox.SelectedIndex <> -1 Then
            conditions = conditions & uq(2075158388) & EscapeSql(FilterComboBox.SelectedItem)
        End If
        ' Val reads the leading number, so "12x" adds the condition with 12. Text such as "abc"
        ' gives 0 and adds nothing.
        If Val(_detailsRemarksTextBox.Text) > 0 Then
            conditions = conditions & uq(1718550320) & Val(_detailsRemarksTextBox.Text)
        End If
        _ordersData.Clear()
        ' A pending action takes priority. It queries by a cell of the current row in the listing
        ' form and ignores the filter conditions. Resetting PendingAction makes this a one-time
        ' path, so the next refresh uses the filters again.
        If AppSettings.PendingAction = ut(3434808399) Then
            _query = uq(436787123) & My.Forms.ListingForm.SessionInfo.CurrentRow.Cells(uq(3623908297)).Value
            AppSettings.PendingAction = ""
        ElseIf Len(Trim(_codeTextBox.Text)) > 0 Then
            _query = us(808338526) & conditions & uq(4080266960) & EscapeSql(Trim(_codeTextBox.Text)) & ut(594378161) & EscapeSql(Trim(_detailsTextBox.Text)) & ur(1089506873)
        Else
            _query = up(908218636) & conditions & ut(1920901765) & EscapeSql(Trim(_detailsTextBox.Text)) & uq(829324149)
        End If
        _dataAccess.FillDataSet(_query, _ordersData)
        ListGrid.DataSource = _ordersData.Tables(0).DefaultView
        _countLabel.Text = ur(552402799) & ListGrid.Rows.Count
        ' Column setup runs only while _columnsConfigured is False. Every column it names must be
        ' present in the bound result.
        If _columnsConfigured = False Then
            ConfigureGridColumns()
        End If
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted text literal. For example,
    ''' O'Neil becomes O''Neil. Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Function EscapeSql(value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Hides a fixed set of columns by name, then sets alignment and header texts, and finally
    ''' turns on sizing. The names must match columns of the query bound in RefreshResults.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        ListGrid.Columns(ut(174839163)).Visible = False
        ListGrid.Columns(ut(2967027232)).Visible = False
        ListGrid.Columns(up(2404446202)).Visible = False
        ListGrid.Columns(uq(1535859327)).Visible = False
        ListGrid.Columns(ur(3289770460)).Visible = False
        ListGrid.Columns(ut(1850150249)).Visible = False
        ListGrid.Columns(ut(3716559352)).Visible = False
        ListGrid.Columns(uq(254096130)).Visible = False
        ListGrid.Columns(uq(2910692161)).Visible = False
        ListGrid.Columns(ut(3360350673)).Visible = False
        ListGrid.Columns(us(1681231938)).Visible = False
        ListGrid.Columns(ur(3535692699)).Visible = False
        ListGrid.Columns(ur(3841408338)).Visible = False
        ListGrid.Columns(up(2521951949)).Visible = False
        ListGrid.Columns(up(3303144330)).Visible = False
        ListGrid.Columns(uq(1162627536)).Visible = False
        ListGrid.Columns(ur(4132175627)).Visible = False
        ListGrid.Columns(ut(2937342444)).Visible = False
        ListGrid.Columns(uq(1606764000)).Visible = False
        ListGrid.Columns(ut(1820465461)).Visible = False
        ListGrid.Columns(us(2636536812)).Visible = False
        ListGrid.Columns(ur(98078920)).Visible = False
        ListGrid.Columns(us(2360132815)).Visible = False
        ListGrid.Columns(ur(1932372754)).Visible = False
        ListGrid.Columns(uq(3338204902)).Visible = False
        ListGrid.Columns(us(1429046172)).Visible = False
        ListGrid.Columns(up(3043659747)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ListGrid.Columns(uq(3364004621)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ListGrid.Columns(ur(3963897282)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ListGrid.Columns(ut(377064587)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ListGrid.Columns(ur(3628284943)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ListGrid.Columns(uq(3364004621)).HeaderText = ur(81679498)
        ListGrid.Columns(uq(1539494082)).HeaderText = ut(358507206)
        ListGrid.Columns(ut(2603397356)).HeaderText = uq(4054467241)
        ListGrid.Columns(up(341027566)).HeaderText = ut(1726097538)
        ListGrid.Columns(us(3823407176)).HeaderText = up(3689747348)
        ListGrid.Columns(up(1097746858)).HeaderText = uq(2772704044)
        ListGrid.Columns(ut(3360350673)).HeaderText = uq(3578989817)
        ListGrid.Columns(up(2493679695)).HeaderText = ut(1148869075)
        ListGrid.Columns(uq(3835847290)).HeaderText = uq(1296214129)
        ' This column is hidden only after the header changes.
        ListGrid.Columns(ut(184113465)).Visible = False
        ' Columns are sized once to their current contents. The AllCells mode then keeps them
        ' fitted as the rows change.
        ListGrid.AutoResizeColumns()
        ListGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub
End Class
