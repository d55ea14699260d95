Partial Public Class ReportForm11
    Inherits Form

    ''' <summary>
    ''' Returns True only when the count read back for this id is above zero. The id is placed
    ''' between two fixed text pieces, the joined text is stored in the shared _commandText, and
    ''' _queryRunner.ExecuteScalar runs it. The scalar result goes through ToInt.
    ''' ProcessApprovedRows calls this once per qualifying grid row before it sets up its procedure
    ''' call.
    ''' </summary>
    Public Function HasPendingItems(ByVal id As Integer) As Boolean
        ' Every method in this file writes _commandText, so a call here replaces whatever command
        ' text the caller built earlier. Any caller that needs its own text must rebuild it after
        ' this call.
        _commandText = ConcatThree([Module].uq(Of String)(3227922990UI), IntToString(id), [Module].ut(Of String)(173231814UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        ' The nested test maps the count to a Boolean. 0 gives False, 3 gives True, and a negative
        ' value such as -1 reaches the inner Else and also gives False.
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs the same count check as HasPendingItems with a different pair of fixed pieces.
    ''' BuildDetailText uses this as its gate: when it returns False, no detail text is built at
    ''' all.
    ''' </summary>
    Public Function HasPayments(ByVal id As Integer) As Boolean
        ' The leading piece here is the same lookup that HasDeliveries, HasInvoices and HasRefunds
        ' use. Only the trailing piece differs, so these four checks differ only in what follows
        ' the id.
        _commandText = ConcatThree([Module].ur(Of String)(1951213606UI), IntToString(id), [Module].ut(Of String)(735380904UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Shares the leading piece with HasPayments and adds a different trailing piece. A zero or
    ''' negative count gives False, and only a positive count gives True.
    ''' </summary>
    Public Function HasDeliveries(ByVal id As Integer) As Boolean
        _commandText = ConcatThree([Module].ur(Of String)(1951213606UI), IntToString(id), [Module].up(Of String)(2033269395UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Same count-to-Boolean pattern, with its own trailing piece after the shared leading one.
    ''' Calling it overwrites _commandText like every other check here.
    ''' </summary>
    Public Function HasInvoices(ByVal id As Integer) As Boolean
        _commandText = ConcatThree([Module].ur(Of String)(1951213606UI), IntToString(id), [Module].ur(Of String)(2443058084UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Uses the same leading piece as HasPendingItems and a different trailing piece. The result is
    ''' True only for a positive count.
    ''' </summary>
    Public Function HasShipments(ByVal id As Integer) As Boolean
        _commandText = ConcatThree([Module].uq(Of String)(3227922990UI), IntToString(id), [Module].up(Of String)(2907494434UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Begins the group of checks (HasCredits, HasAdjustments, HasDiscounts, HasClaims) that share
    ''' another leading piece. Each one varies only the text after the id.
    ''' </summary>
    Public Function HasCredits(ByVal id As Integer) As Boolean
        _commandText = ConcatThree([Module].ut(Of String)(4078590656UI), IntToString(id), [Module].ut(Of String)(2017377326UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Same pattern as HasCredits with a different trailing piece. For example, a scalar of 2 gives
    ''' True and a scalar of 0 gives False.
    ''' </summary>
    Public Function HasAdjustments(ByVal id As Integer) As Boolean
        _commandText = ConcatThree([Module].ut(Of String)(4078590656UI), IntToString(id), [Module].ut(Of String)(2362458598UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' BuildDetailText calls this check to decide whether to run its second query and loop. That
    ''' second part runs only when HasPayments was also True for the same account id.
    ''' </summary>
    Public Function HasDiscounts(ByVal id As Integer) As Boolean
        _commandText = ConcatThree([Module].ut(Of String)(4078590656UI), IntToString(id), [Module].uq(Of String)(284848538UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Shares the leading piece with HasPayments. It returns False for zero or negative counts, the
    ''' same as every Has check in this file.
    ''' </summary>
    Public Function HasRefunds(ByVal id As Integer) As Boolean
        _commandText = ConcatThree([Module].ur(Of String)(1951213606UI), IntToString(id), [Module].ut(Of String)(316087662UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Last of the four checks that share the HasCredits leading piece. It returns True only when
    ''' the scalar converts to a value above zero.
    ''' </summary>
    Public Function HasClaims(ByVal id As Integer) As Boolean
        _commandText = ConcatThree([Module].ut(Of String)(4078590656UI), IntToString(id), [Module].us(Of String)(1270679097UI))
        Dim count As Integer = ToInt(_queryRunner.ExecuteScalar(_commandText))
        If count = 0 Then
            Return False
        Else
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Unlike the Has checks, this returns the converted scalar itself rather than a Boolean, so
    ''' callers see the actual number. The key string is joined in as given, with no IntToString
    ''' step, between the two fixed pieces.
    ''' </summary>
    Public Function CountRecords(ByVal key As String) As Integer
        _commandText = ConcatThree([Module].ur(Of String)(60972867UI), key, [Module].up(Of String)(644330261UI))
        Return ToInt(_queryRunner.ExecuteScalar(_commandText))
    End Function

    ''' <summary>
    ''' Builds one text from every row of table 0 after filling _gridData for the company and the
    ''' given id. Each row goes down one of three branches, chosen by comparing two of its columns.
    ''' Row 0 starts the text, and every later row is appended after a fixed separator piece. A
    ''' result with no rows is the empty string.
    ''' </summary>
    Public Function BuildSummaryText(ByVal id As Integer) As String
        ' Clearing first keeps rows from an earlier call out of table 0. Without it, the loop
        ' below could repeat old rows in the text.
        ClearDataSet(_gridData)
        ' Four pieces are joined: a fixed prefix, AppSettings.CompanyId, a fixed middle piece, and
        ' the id. The company id comes before the id in the text.
        _commandText = ConcatFour([Module].us(Of String)(3619411185UI), IntToString(AppSettings.CompanyId), [Module].up(Of String)(1060534434UI), IntToString(id))
        _queryRunner.FillDataSet(_commandText, _gridData)
        Dim result As String = ""
        ' The upper bound is the row count minus one. With zero rows the loop body never runs and
        ' the method returns "". With three rows, i takes 0, 1 and 2.
        For i As Integer = 0 To GetCollectionCount(GetRows(GetTableAt(GetTables(_gridData), 0))) - 1
            ' The first split compares a row column with the form's _currentStatus. Rows whose
            ' value differs take the two inner branches below, and rows whose value matches go to
            ' the final Else.
            If Not CompareObjectsEqual(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].us(Of String)(1513108094UI)), _currentStatus, False) Then
                ' Within the non-matching rows, this test picks a layout by whether another column
                ' is zero. Non-zero rows get a three-value layout, and zero rows get a two-value
                ' layout.
                If Not CompareObjectsEqual(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].ur(Of String)(98078920UI)), 0, False) Then
                    ' For a later row, result is kept and extended: separator, value, piece,
                    ' value, piece, value, closing piece. For example, with two non-zero rows, row
                    ' 0 sets the text and row 1 appends to it.
                    If i <> 0 Then
                        result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings(result, [Module].uq(Of String)(690196315UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].up(Of String)(1392041492UI))), [Module].uq(Of String)(4178877838UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].ut(Of String)(1093196932UI))), [Module].up(Of String)(1571905270UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].uq(Of String)(1369025288UI))), [Module].uq(Of String)(3253722709UI)))
                    Else
                        ' At i = 0 result is still "", so assigning the row's text directly loses
                        ' nothing. The columns read here differ from the append case above.
                        result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].ur(Of String)(3565589399UI)), [Module].us(Of String)(2772386464UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].uq(Of String)(1539494082UI))), [Module].ur(Of String)(46024517UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].us(Of String)(3291219458UI))), [Module].us(Of String)(1841299821UI)))
                    End If
                Else
                    ' The zero-valued rows use a different separator piece from the non-zero
                    ' branch. The joined text therefore shows which branch each row took.
                    If i <> 0 Then
                        result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings(result, [Module].up(Of String)(4097748564UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].ut(Of String)(1850150249UI))), [Module].uq(Of String)(4178877838UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].up(Of String)(3043659747UI))), [Module].ut(Of String)(293824071UI)))
                    Else
                        ' The first-row form of the zero-valued layout. It reads the same two
                        ' columns as the first and second values of the non-zero append case, with
                        ' different pieces around them.
                        result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].up(Of String)(1392041492UI)), [Module].ut(Of String)(1972850144UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].ut(Of String)(1093196932UI))), [Module].uq(Of String)(3253722709UI)))
                    End If
                End If
            Else
                ' Rows whose status column equals _currentStatus use their own pair of columns and
                ' their own separator. This branch is the same whatever the zero test would have
                ' given.
                If i <> 0 Then
                    result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings(result, [Module].ut(Of String)(855973161UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].uq(Of String)(1513694363UI))), [Module].up(Of String)(943028687UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].ur(Of String)(3901201738UI))), [Module].ut(Of String)(293824071UI)))
                Else
                    result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].ut(Of String)(1850150249UI)), [Module].ut(Of String)(1972850144UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_gridData), 0)), i), [Module].uq(Of String)(1539494082UI))), [Module].ut(Of String)(293824071UI)))
                End If
            End If
        Next
        ' The returned text holds one segment per row in table 0, in row order, or is empty when
        ' there were no rows.
        Return result
    End Function

    ''' <summary>
    ''' Builds detail text for a record, but only when HasPayments(accountId) is True; otherwise it
    ''' returns "". It first walks one query's rows into result, and then, if
    ''' HasDiscounts(accountId) is True, refills _accountData with a second query and appends those
    ''' rows. Both queries use recordId, while both checks use accountId.
    ''' </summary>
    Public Function BuildDetailText(ByVal recordId As Integer, ByVal accountId As Integer) As String
        Dim result As String = ""
        ' HasPayments overwrites _commandText, so the query text below is built after it and is
        ' not affected.
        If HasPayments(accountId) Then
            ClearDataSet(_accountData)
            ' Five pieces are joined: prefix, CompanyId, middle piece, recordId, closing piece.
            ' This is the first of the two queries that share _accountData.
            _commandText = ConcatArray(New String() {[Module].up(Of String)(2328624562UI), IntToString(AppSettings.CompanyId), [Module].uq(Of String)(1201602697UI), IntToString(recordId), [Module].ut(Of String)(451522313UI)})
            _queryRunner.FillDataSet(_commandText, _accountData)
            ' With no rows, result stays "". The discount part below can still add text, because
            ' its first-row form checks result before joining.
            For i As Integer = 0 To GetCollectionCount(GetRows(GetTableAt(GetTables(_accountData), 0))) - 1
                ' Rows are split by whether one column is non-zero. Each side has its own layout,
                ' and only the append forms (i > 0) add a separator first.
                If Not CompareObjectsEqual(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].us(Of String)(3291219458UI)), 0, False) Then
                    If i <> 0 Then
                        result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings(result, [Module].us(Of String)(3300976227UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].us(Of String)(2125759779UI))), [Module].up(Of String)(943028687UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].up(Of String)(3043659747UI))), [Module].ut(Of String)(668590131UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].uq(Of String)(1369025288UI))), [Module].uq(Of String)(3253722709UI)))
                    Else
                        ' At i = 0 the row text replaces result, which is still "" here. Any
                        ' earlier text cannot exist at this point, because this is the first loop.
                        result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].uq(Of String)(1513694363UI)), [Module].ut(Of String)(1972850144UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].ur(Of String)(3901201738UI))), [Module].uq(Of String)(2897114641UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].up(Of String)(3012648861UI))), [Module].uq(Of String)(3253722709UI)))
                    End If
                Else
                    If i <> 0 Then
                        result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings(result, [Module].up(Of String)(4097748564UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].ur(Of String)(3565589399UI))), [Module].us(Of String)(2772386464UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].us(Of String)(1026549292UI))), [Module].us(Of String)(1841299821UI)))
                    Else
                        result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].uq(Of String)(1513694363UI)), [Module].ur(Of String)(2186033990UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), i), [Module].up(Of String)(3043659747UI))), [Module].ur(Of String)(3714612185UI)))
                    End If
                End If
            Next
            ' Reached only after the payment rows are in result. Both checks must be True for the
            ' discount rows to appear.
            If HasDiscounts(accountId) Then
                ' Clearing drops the payment rows from _accountData, but their text is already in
                ' result, so nothing from the first loop is lost. The first loop must finish
                ' before this line.
                ClearDataSet(_accountData)
                _commandText = ConcatArray(New String() {[Module].us(Of String)(3787535029UI), IntToString(AppSettings.CompanyId), [Module].uq(Of String)(4214806796UI), IntToString(recordId), [Module].uq(Of String)(3051912955UI)})
                _queryRunner.FillDataSet(_commandText, _accountData)
                ' j restarts at 0 for the discount table, so the j <> 0 tests below refer to this
                ' table's rows, not to the overall position in result.
                For j As Integer = 0 To GetCollectionCount(GetRows(GetTableAt(GetTables(_accountData), 0))) - 1
                    ' The non-zero test here reads a column that is also placed into the appended
                    ' text below.
                    If Not CompareObjectsEqual(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].ut(Of String)(2952184838UI)), 0, False) Then
                        If j <> 0 Then
                            ' For j > 0, the separator is added even though result already holds
                            ' payment text. This keeps one separator between consecutive segments.
                            result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings(result, [Module].us(Of String)(3300976227UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].us(Of String)(2125759779UI))), [Module].us(Of String)(2772386464UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].ut(Of String)(1093196932UI))), [Module].uq(Of String)(2897114641UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].ut(Of String)(2952184838UI))), [Module].us(Of String)(1841299821UI)))
                        Else
                            ' The first discount row must not overwrite the payment text. If
                            ' result is non-empty, the separator is added before the row text; if
                            ' it is empty, the row text starts the result with no leading
                            ' separator. For example, with payment text "A", the result becomes
                            ' "A" + separator + row text.
                            result = ObjectToString(ConcatObjects(If(result <> "", ConcatStrings(result, [Module].us(Of String)(3300976227UI)), ""), ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].up(Of String)(1392041492UI)), [Module].ur(Of String)(2186033990UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].us(Of String)(1026549292UI))), [Module].ur(Of String)(46024517UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].ur(Of String)(98078920UI))), [Module].us(Of String)(1841299821UI))))
                        End If
                    Else
                        If j <> 0 Then
                            result = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings(result, [Module].up(Of String)(4097748564UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].ut(Of String)(1850150249UI))), [Module].us(Of String)(2772386464UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].uq(Of String)(1539494082UI))), [Module].uq(Of String)(3253722709UI)))
                        Else
                            ' Same keep-or-start rule as the non-zero first row, but this form
                            ' uses the zero-valued branch's separator piece.
                            result = ObjectToString(ConcatObjects(If(result <> "", ConcatStrings(result, [Module].up(Of String)(4097748564UI)), ""), ConcatObjects(ConcatObjects(ConcatObjects(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].uq(Of String)(1513694363UI)), [Module].ut(Of String)(1972850144UI)), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_accountData), 0)), j), [Module].uq(Of String)(1539494082UI))), [Module].ut(Of String)(293824071UI))))
                        End If
                    End If
                Next
            End If
            ' Whether or not discounts were added, the text built so far is returned.
            Return result
        Else
            ' When HasPayments is False, no query runs and this returns the initial "".
            Return result
        End If
    End Function

    ''' <summary>
    ''' Fills the shared _cacheData from the caller's query and binds the combo to table 0's default
    ''' view. Column 0 becomes the value member and column 1 the display member, so the query must
    ''' return at least two columns. _cacheData stays alive after the call.
    ''' </summary>
    Public Sub BindComboBoxMembers(ByVal combo As ComboBox, ByVal query As String)
        ' Clearing before the fill keeps the combo from showing rows left in _cacheData by an
        ' earlier call.
        ClearDataSet(_cacheData)
        _commandText = query
        _queryRunner.FillDataSet(_commandText, _cacheData)
        ' The data source is set before the member names are assigned. This means the names are
        ' applied to the view that is already bound.
        SetComboDataSource(combo, GetDefaultView(GetTableAt(GetTables(_cacheData), 0)))
        SetValueMember(combo, ToStringValue(GetColumnAt(GetColumns(GetTableAt(GetTables(_cacheData), 0)), 0)))
        SetDisplayMember(combo, ToStringValue(GetColumnAt(GetColumns(GetTableAt(GetTables(_cacheData), 0)), 1)))
    End Sub

    ''' <summary>
    ''' Binds the combo the same way as BindComboBoxMembers, but uses a DataSet created for this
    ''' call instead of the shared _cacheData. Repeated calls therefore don't share a cache.
    ''' </summary>
    Public Sub BindComboBoxPairs(ByVal combo As ComboBox, ByVal query As String)
        Dim data As DataSet = CreateDataSet()
        ClearDataSet(data)
        _commandText = query
        _queryRunner.FillDataSet(_commandText, data)
        SetComboDataSource(combo, GetDefaultView(GetTableAt(GetTables(data), 0)))
        SetValueMember(combo, ToStringValue(GetColumnAt(GetColumns(GetTableAt(GetTables(data), 0)), 0)))
        SetDisplayMember(combo, ToStringValue(GetColumnAt(GetColumns(GetTableAt(GetTables(data), 0)), 1)))
        ' The local DataSet goes to DisposeComponentBase after the data source and member names
        ' have been set.
        DisposeComponentBase(data)
    End Sub

    ''' <summary>
    ''' Fills combo items as plain values instead of binding. The item list is cleared, a fixed
    ''' leading item is added, and then column 1 of each row in table 0 is appended in row order. A
    ''' query with n rows leaves n + 1 items.
    ''' </summary>
    Public Sub PopulateComboBox(ByVal combo As ComboBox, ByVal query As String)
        Dim data As DataSet = CreateDataSet()
        ClearDataSet(data)
        _commandText = query
        _queryRunner.FillDataSet(_commandText, data)
        ' Clearing the items first stops repeated calls from stacking duplicates. Without it, two
        ' calls returning 3 rows would leave 8 items instead of 4.
        ClearComboItems(GetComboItems(combo))
        ' This fixed item is added before the loop, so it always sits at index 0. Data rows start
        ' at index 1.
        AddComboItem(GetComboItems(combo), [Module].ut(Of String)(3707355266UI))
        For i As Integer = 0 To GetCollectionCount(GetRows(GetTableAt(GetTables(data), 0))) - 1
            ' Only column 1 is read, by position, through CopyObjectValue. Column 0 is never used
            ' here.
            AddComboItem(GetComboItems(combo), CopyObjectValue(GetDataRowValueAt(GetRowAt(GetRows(GetTableAt(GetTables(data), 0)), i), 1)))
        Next
        ' The items hold values copied out of the rows, so the DataSet is disposed once the loop
        ' has read them.
        DisposeComponentBase(data)
    End Sub

    ''' <summary>
    ''' Picks the command text for RecordGrid from AppSettings.ReportMode, fills _resultData with
    ''' it, and binds the grid to table 0. One mode reads a key from ListingForm's current row,
    ''' another uses AppSettings.SelectedId, and otherwise the caller's criteria plus a date filter
    ''' are used. Both special modes clear ReportMode, so the next call falls back to the criteria
    ''' path. After binding, a Count summary is set on one column.
    ''' </summary>
    Public Sub RefreshMainGrid(ByVal criteria As String)
        Dim dateFilter As String = ""
        ' The filter joins CompanyId, then EndDate, then StartDate. Both dates are formatted with
        ' the same format piece. The filter is built on every call but is used only by the
        ' criteria branch.
        dateFilter = ConcatArray(New String() {[Module].us(Of String)(2478169737UI), IntToString(AppSettings.CompanyId), [Module].us(Of String)(1547083094UI), FormatValue(CopyObjectValue(GetEditValue(EndDate)), [Module].us(Of String)(635389999UI)), [Module].ur(Of String)(4108659027UI), FormatValue(CopyObjectValue(GetEditValue(StartDate)), [Module].us(Of String)(635389999UI)), [Module].ut(Of String)(477316574UI)})
        ' _resultData is cleared before any branch, so the grid never shows rows from a previous
        ' refresh.
        ClearDataSet(_resultData)
        ' The comparison result 0 means equal. In this mode the criteria argument and the date
        ' filter are ignored.
        If CompareStrings(AppSettings.ReportMode, [Module].ut(Of String)(3434808399UI), False) = 0 Then
            ' The key comes from a named cell in the current row of ListingForm's SessionInfo
            ' grid. That grid therefore needs a current row when this mode is set.
            _commandText = ObjectToString(ConcatObjects([Module].uq(Of String)(4035704914UI), GetCellValue(GetCellByName(GetRowCells(GetCurrentRow(My.Forms.ListingForm.SessionInfo)), [Module].ur(Of String)(3046750365UI)))))
            ' Resetting ReportMode makes this a one-time mode. It also means the second mode check
            ' below sees "" after this branch.
            AppSettings.ReportMode = ""
        Else
            ' Five parts are joined: prefix, the caller's criteria as given, a middle piece,
            ' dateFilter, and a closing piece.
            _commandText = ConcatArray(New String() {[Module].ur(Of String)(3552667933UI), criteria, [Module].ur(Of String)(4279816432UI), dateFilter, [Module].up(Of String)(2636786955UI)})
        End If
        ' This check runs after the first If, so when it matches it replaces whatever command text
        ' the first If chose.
        If CompareStrings(AppSettings.ReportMode, [Module].us(Of String)(3194276892UI), False) = 0 Then
            ' The command is a fixed prefix followed by AppSettings.SelectedId, with no date
            ' filter and no criteria.
            _commandText = ConcatStrings([Module].ut(Of String)(2425569492UI), IntToString(AppSettings.SelectedId))
            AppSettings.ReportMode = ""
        End If
        ' The command from whichever branch won is run only once, here.
        _queryRunner.FillDataSet(_commandText, _resultData)
        ' The grid is rebound to table 0's default view on every refresh.
        SetGridDataSource(RecordGrid, GetDefaultView(GetTableAt(GetTables(_resultData), 0)))
        ' Column set-up is skipped whenever _columnsConfigured is True. The summary settings below
        ' still run on every refresh.
        If Not _columnsConfigured Then
            ConfigureSummaryColumns()
        End If
        ' Sets the named column's summary to DevExpress's Count type, so the footer shows the
        ' number of rows rather than a total of the values.
        SetSummaryType(GetSummaryItem(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(861895842UI))), DevExpress.Data.SummaryItemType.Count)
        SetSummaryDisplayFormat(GetSummaryItem(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(861895842UI))), [Module].uq(Of String)(4018119691UI))
    End Sub

    ''' <summary>
    ''' Sets up the columns of _summaryGridView by name. It hides a fixed set of columns, centres
    ''' four, right-aligns one, sets nine captions, and hides three more. It then turns off
    ''' automatic column width and best-fits the columns. Every lookup is by column name, so it
    ''' relies on the bound table having those columns.
    ''' </summary>
    Public Sub ConfigureSummaryColumns()
        ' These hide calls keep the columns in the view, so their values stay in the data and only
        ' stop being shown.
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].us(Of String)(4267935017UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(2022062854UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ut(Of String)(1288001159UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(1535859327UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(3289770460UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(1513694363UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ut(Of String)(3716559352UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(254096130UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(2390474037UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(4134960988UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].us(Of String)(1681231938UI)), False)

        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ut(Of String)(2974448429UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(2020918075UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(1844502712UI)), False)

        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].us(Of String)(4293557021UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(2186494704UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(2394109240UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(4170290394UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(157872320UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(681608871UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(2266266531UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(1369025288UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].us(Of String)(2360132815UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(1932372754UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(3338204902UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ut(Of String)(3889099988UI)), False)
        ' Four columns get HorzAlignment.Center for their cell text through the cell appearance's
        ' text options.
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(1539494082UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(113614402UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(491834842UI)))), DevExpress.Utils.HorzAlignment.Center)
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(541231853UI)))), DevExpress.Utils.HorzAlignment.Center)
        ' This column was hidden above, and here its cell text is set to right-aligned. The
        ' setting takes effect only if the column is shown again.
        SetHorizontalAlignment(GetTextOptions(GetCellAppearance(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(4134960988UI)))), DevExpress.Utils.HorzAlignment.Far)

        ' Each caption call pairs a column name with its display text. The column at 320 takes a
        ' caption from the same lookup used at 295 to hide a column.
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(3364004621UI)), [Module].ur(Of String)(81679498UI))
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].us(Of String)(1026549292UI)), [Module].us(Of String)(1681231938UI))
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(3963897282UI)), [Module].ur(Of String)(1059610173UI))
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(541231853UI)), [Module].up(Of String)(3817590057UI))
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(2248331239UI)), [Module].up(Of String)(3689747348UI))
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(1097746858UI)), [Module].ut(Of String)(2475629658UI))
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].uq(Of String)(466035123UI)), [Module].up(Of String)(141162382UI))
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(2493679695UI)), [Module].up(Of String)(1887598102UI))
        SetColumnCaption(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].up(Of String)(3250398987UI)), [Module].us(Of String)(859215857UI))
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(1058619815UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ur(Of String)(2346573338UI)), False)
        SetColumnVisible(GetGridColumnByName(GetGridColumns(_summaryGridView), [Module].ut(Of String)(3327187877UI)), False)
        ' AutoWidth is turned off before BestFitColumns. With AutoWidth on, DevExpress stretches
        ' the columns to fill the view, which would replace the best-fit widths.
        SetColumnAutoWidth(GetOptionsView(_summaryGridView), False)
        BestFitColumns(_summaryGridView)
    End Sub

    ''' <summary>
    ''' For each row of ItemsGridView whose first checked cell is above zero, this runs one
    ''' stored-procedure call and then one statement built from that row's values. Rows at or below
    ''' zero are skipped. For example, values 3, 0 and 2.5 run rows 0 and 2. If a call throws, the
    ''' loop stops, and the rows before it have already had their calls run.
    ''' </summary>
    Public Sub InsertPendingRows()
        For i As Integer = 0 To GetGridRowCount(ItemsGridView) - 1
            If ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ut(Of String)(703825457UI)))) > 0 Then
                ' Each qualifying row gets its own SetCommand, AddParameter sequence and
                ' ExecuteProcedure. Every call carries only that row's values. This procedure
                ' lookup is the same one UpdateGridRows uses.
                _queryRunner.SetCommand([Module].uq(Of String)(2043817428UI), CommandKind.StoredProcedure)
                _queryRunner.AddParameter([Module].ut(Of String)(2221455855UI), SqlDataType.int, ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].up(Of String)(488819925UI)))), ParamDirection.Input, True)
                ' The text of _totalLabel and of QuantityBox goes through ParseInt on every row.
                ' Both are form-level values, so every row passes the same two numbers.
                _queryRunner.AddParameter([Module].uq(Of String)(2612364489UI), SqlDataType.int, ParseInt(GetControlText(_totalLabel)), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].uq(Of String)(1568340004UI), SqlDataType.int, _recordId, ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ur(Of String)(1032638701UI), SqlDataType.int, ParseInt(GetControlText(QuantityBox)), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ut(Of String)(535008585UI), SqlDataType.float, ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ur(Of String)(3564691055UI)))), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].up(Of String)(3465072816UI), SqlDataType.varchar, GetControlText(FilterBox), ParamDirection.Input, True)
                ' The last parameter is always an empty string in this method.
                _queryRunner.AddParameter([Module].ut(Of String)(4282669185UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                _queryRunner.ExecuteProcedure()
                ' The statement joins the row's qualifying value and a second cell value, both
                ' through DoubleToString, and ends with a key cell appended as an object. It runs
                ' only after ExecuteProcedure for the same row.
                _commandText = ObjectToString(ConcatObjects(ConcatArray(New String() {[Module].ut(Of String)(175084919UI), DoubleToString(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ut(Of String)(703825457UI))))), [Module].ur(Of String)(2662930118UI), DoubleToString(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].up(Of String)(1663434428UI))))), [Module].up(Of String)(928892560UI)}), GetRowCellValue(ItemsGridView, i, [Module].up(Of String)(488819925UI))))
                _queryRunner.ExecuteSql(_commandText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works like InsertPendingRows over ItemsGridView, with a different qualifying cell and
    ''' different parameter-name lookups. After the procedure call, each qualifying row runs two
    ''' statements, each keyed by a different row cell. A row at or below zero triggers nothing.
    ''' </summary>
    Public Sub UpdateGridRows()
        For i As Integer = 0 To GetGridRowCount(ItemsGridView) - 1
            ' Only rows whose cell converts to a positive double are processed. For example, a
            ' value of 0.5 qualifies and a value of 0 does not.
            If ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].uq(Of String)(2808811219UI)))) > 0 Then
                _queryRunner.SetCommand([Module].uq(Of String)(2043817428UI), CommandKind.StoredProcedure)
                _queryRunner.AddParameter([Module].uq(Of String)(2968972557UI), SqlDataType.int, CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ur(Of String)(1160402128UI))), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ut(Of String)(3893060731UI), SqlDataType.int, ParseInt(GetControlText(_totalLabel)), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ur(Of String)(2081395540UI), SqlDataType.int, _recordId, ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ut(Of String)(2725886603UI), SqlDataType.int, ParseInt(GetControlText(QuantityBox)), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ut(Of String)(535008585UI), SqlDataType.float, ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].us(Of String)(1674756795UI)))), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].uq(Of String)(286576807UI), SqlDataType.varchar, GetControlText(FilterBox), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].uq(Of String)(4224936035UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                _queryRunner.ExecuteProcedure()
                ' The first statement places one value cell, through DoubleToString, before the
                ' shared middle piece and appends the key from one cell.
                _commandText = ObjectToString(ConcatObjects(ConcatThree([Module].ur(Of String)(1419821645UI), DoubleToString(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ur(Of String)(3564691055UI))))), [Module].up(Of String)(3496083702UI)), GetRowCellValue(ItemsGridView, i, [Module].ur(Of String)(1160402128UI))))
                _queryRunner.ExecuteSql(_commandText)
                ' The second statement uses the same middle piece but a different value cell and a
                ' different key cell. The two statements run in this order, one after the other.
                _commandText = ObjectToString(ConcatObjects(ConcatThree([Module].us(Of String)(3883712360UI), DoubleToString(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].us(Of String)(1674756795UI))))), [Module].up(Of String)(3496083702UI)), GetRowCellValue(ItemsGridView, i, [Module].us(Of String)(1057716746UI))))
                _queryRunner.ExecuteSql(_commandText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' For each grid row whose checked cell is above zero and whose id passes HasPendingItems, this
    ''' runs a stored-procedure call and then one statement that includes CompanyId. Both conditions
    ''' must hold, so a positive row with no pending items is skipped. HasPendingItems also runs its
    ''' own scalar query, one per positive row, before any procedure is set up.
    ''' </summary>
    Public Sub ProcessApprovedRows()
        For i As Integer = 0 To GetGridRowCount(ItemsGridView) - 1
            If ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].up(Of String)(1663434428UI)))) > 0 Then
                If HasPendingItems(CInt(Fix(RoundValue(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].up(Of String)(2375449674UI)))))))) Then
                    ' SetCommand comes after HasPendingItems, because that check rebuilds
                    ' _commandText and runs its own query first.
                    _queryRunner.SetCommand([Module].uq(Of String)(3123770871UI), CommandKind.StoredProcedure)
                    ' The first parameter is the fixed value 0 on every row.
                    _queryRunner.AddParameter([Module].up(Of String)(2525026840UI), SqlDataType.int, 0, ParamDirection.Input, True)
                    _queryRunner.AddParameter([Module].uq(Of String)(3573448576UI), SqlDataType.int, ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].uq(Of String)(798936432UI)))), ParamDirection.Input, True)
                    _queryRunner.AddParameter([Module].up(Of String)(2964038942UI), SqlDataType.int, ParseInt(GetControlText(_totalLabel)), ParamDirection.Input, True)
                    _queryRunner.AddParameter([Module].ut(Of String)(2214034658UI), SqlDataType.int, _recordId, ParamDirection.Input, True)
                    _queryRunner.AddParameter([Module].us(Of String)(3315532505UI), SqlDataType.int, ParseInt(GetControlText(QuantityBox)), ParamDirection.Input, True)
                    _queryRunner.AddParameter([Module].uq(Of String)(167707451UI), SqlDataType.float, ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ur(Of String)(3564691055UI)))), ParamDirection.Input, True)
                    ' This parameter takes a fixed lookup value rather than anything from the row
                    ' or the form, so every approved row sends the same value.
                    _queryRunner.AddParameter([Module].up(Of String)(2397184131UI), SqlDataType.int, [Module].ur(Of String)(3843872852UI), ParamDirection.Input, True)
                    _queryRunner.AddParameter([Module].uq(Of String)(286576807UI), SqlDataType.varchar, GetControlText(FilterBox), ParamDirection.Input, True)
                    _queryRunner.AddParameter([Module].ur(Of String)(4073372585UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _queryRunner.ExecuteProcedure()
                    ' The same row cell appears twice in the statement, both times through
                    ' DoubleToString, around a middle piece. The text then adds CompanyId and ends
                    ' with the key from one cell.
                    _commandText = ObjectToString(ConcatObjects(ConcatArray(New String() {[Module].us(Of String)(3186290573UI), DoubleToString(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ut(Of String)(703825457UI))))), [Module].uq(Of String)(477304079UI), DoubleToString(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ut(Of String)(703825457UI))))), [Module].ur(Of String)(4186210746UI), IntToString(AppSettings.CompanyId), [Module].up(Of String)(2704554359UI)}), GetRowCellValue(ItemsGridView, i, [Module].ur(Of String)(1160402128UI))))
                    _queryRunner.ExecuteSql(_commandText)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' For each grid row whose checked cell is above zero, this runs a different stored procedure
    ''' from ProcessApprovedRows, then two statements that include CompanyId. No HasPendingItems
    ''' check is made here. Each statement ends with a composite of two row cells joined by a fixed
    ''' piece.
    ''' </summary>
    Public Sub ProcessRejectedRows()
        For i As Integer = 0 To GetGridRowCount(ItemsGridView) - 1
            ' The qualifying cell here is the one ProcessApprovedRows passes as its float
            ' parameter. Rows where it converts to zero or less are skipped.
            If ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ur(Of String)(3564691055UI)))) > 0 Then
                ' The parameter-name lookups for total, record, quantity, filter and the last
                ' value match those in ProcessApprovedRows. The procedure and the fixed-value
                ' parameter differ.
                _queryRunner.SetCommand([Module].up(Of String)(2770375296UI), CommandKind.StoredProcedure)
                _queryRunner.AddParameter([Module].us(Of String)(1257868095UI), SqlDataType.int, 0, ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ur(Of String)(1039364256UI), SqlDataType.int, CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ut(Of String)(30375966UI))), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].up(Of String)(2964038942UI), SqlDataType.int, ParseInt(GetControlText(_totalLabel)), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].uq(Of String)(1568340004UI), SqlDataType.int, _recordId, ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].us(Of String)(3315532505UI), SqlDataType.int, ParseInt(GetControlText(QuantityBox)), ParamDirection.Input, True)
                ' The float parameter here is the cell that InsertPendingRows uses to select its
                ' rows.
                _queryRunner.AddParameter([Module].uq(Of String)(167707451UI), SqlDataType.float, ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ut(Of String)(703825457UI)))), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ur(Of String)(2873658090UI), SqlDataType.int, [Module].uq(Of String)(4285114660UI), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].uq(Of String)(286576807UI), SqlDataType.varchar, GetControlText(FilterBox), ParamDirection.Input, True)
                _queryRunner.AddParameter([Module].ur(Of String)(4073372585UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                _queryRunner.ExecuteProcedure()
                ' The first statement holds one value cell, CompanyId, and then two key cells
                ' separated by a fixed piece. Both statements end with the same last cell.
                _commandText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatArray(New String() {[Module].uq(Of String)(3089338064UI), DoubleToString(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].up(Of String)(1663434428UI))))), [Module].ut(Of String)(3466346292UI), IntToString(AppSettings.CompanyId), [Module].ut(Of String)(2753920157UI)}), GetRowCellValue(ItemsGridView, i, [Module].up(Of String)(2375449674UI))), [Module].uq(Of String)(4214806796UI)), GetRowCellValue(ItemsGridView, i, [Module].us(Of String)(1057716746UI))))
                _queryRunner.ExecuteSql(_commandText)
                ' The second statement uses a different value cell and a different first key cell.
                ' It runs after the first statement for the same row, before the loop moves to the
                ' next row.
                _commandText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatArray(New String() {[Module].uq(Of String)(1569836155UI), DoubleToString(ToDouble(CopyObjectValue(GetRowCellValue(ItemsGridView, i, [Module].ut(Of String)(703825457UI))))), [Module].ur(Of String)(4186210746UI), IntToString(AppSettings.CompanyId), [Module].ut(Of String)(2753920157UI)}), GetRowCellValue(ItemsGridView, i, [Module].uq(Of String)(1367483493UI))), [Module].ur(Of String)(590913756UI)), GetRowCellValue(ItemsGridView, i, [Module].us(Of String)(1057716746UI))))
                _queryRunner.ExecuteSql(_commandText)
            End If
        Next
    End Sub
End Class
