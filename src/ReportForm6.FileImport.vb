Partial Public Class ReportForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills importData from the file named by _dialogOpen.FileName, then checks it in three
    ''' phases. First, ten passes compare every row's key values with lookup tables loaded for
    ''' AppSettings.CompanyId, and the first miss shows a message and aborts before any row is
    ''' entered. Next, three passes look values up again and only log misses through LogQueryError.
    ''' Finally, each row is typed into the form's controls and grid and passed through
    ''' ValidateBeforeSave. _isDirty stays True from the start until the loop finishes.
    ''' </summary>
    Private Sub ValidateAndImport(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        _isDirty = True
        Dim importData As DataSet = New DataSet()
        importData.Clear()
        ' Every later step reads importData.Tables(0), so this fill has to produce at least one
        ' table.
        _command.FillFromConnection([Module].up(Of String)(1140236069UI), importData, [Module].up(Of String)(2342505260UI) & _dialogOpen.FileName & [Module].ut(Of String)(4121027754UI))
        ' found1 is reset for each import row. The inner loop is a linear search, so 200 import
        ' rows against 500 lookup rows can take up to 100,000 comparisons in this pass alone.
        Dim found1 As Boolean = False
        Dim lookupData1 As DataSet = New DataSet()
        _sqlText = [Module].up(Of String)(2216233942UI) & AppSettings.CompanyId & [Module].uq(Of String)(2178062988UI)
        _command.FillDataSet(_sqlText, lookupData1)
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found1 = False
            For lookupIndex As Integer = 0 To lookupData1.Tables(0).Rows.Count - 1
                ' Exit For ends the search at the first lookup row whose value equals the import
                ' row's value.
                If lookupData1.Tables(0).Rows(lookupIndex)([Module].us(Of String)(2456487191UI)) = importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(3188103245UI)) Then
                    found1 = True
                    Exit For
                End If
            Next
            If found1 = False Then
                ' A single unmatched row aborts the whole import before anything is entered, and
                ' the message names that row's value.
                MsgBox([Module].us(Of String)(1966260792UI) & importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(2314206777UI)) & [Module].ur(Of String)(4032650394UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' The second pass checks the rows in the same way against lookupData2, which is loaded
        ' once for the company.
        Dim found2 As Boolean = False
        Dim lookupData2 As DataSet = New DataSet()
        _sqlText = [Module].us(Of String)(4117990580UI) & AppSettings.CompanyId & [Module].ut(Of String)(2382781314UI)
        _command.FillDataSet(_sqlText, lookupData2)
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found2 = False
            For lookupIndex As Integer = 0 To lookupData2.Tables(0).Rows.Count - 1
                If lookupData2.Tables(0).Rows(lookupIndex)([Module].uq(Of String)(3048866752UI)) = importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(721817061UI)) Then
                    found2 = True
                    Exit For
                End If
            Next
            If found2 = False Then
                MsgBox([Module].up(Of String)(2037511527UI) & importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(3048866752UI)) & [Module].ur(Of String)(3538940298UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' lookupData3 is loaded once and then reused by this pass and the next seven, each with a
        ' different pair of columns, so those passes send no further queries.
        Dim found3 As Boolean = False
        Dim lookupData3 As DataSet = New DataSet()
        _sqlText = [Module].uq(Of String)(2776579174UI) & AppSettings.CompanyId & [Module].us(Of String)(3639405510UI)
        _command.FillDataSet(_sqlText, lookupData3)
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found3 = False
            For lookupIndex As Integer = 0 To lookupData3.Tables(0).Rows.Count - 1
                If lookupData3.Tables(0).Rows(lookupIndex)([Module].uq(Of String)(1282450135UI)) = importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(4156164312UI)) Then
                    found3 = True
                    Exit For
                End If
            Next
            If found3 = False Then
                MsgBox([Module].us(Of String)(4244083463UI) & importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(3873512774UI)) & [Module].uq(Of String)(2419971106UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' Each pass walks every import row before the next pass starts, so errors are reported
        ' pass by pass and not row by row.
        Dim found4 As Boolean = False
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found4 = False
            For lookupIndex As Integer = 0 To lookupData3.Tables(0).Rows.Count - 1
                If lookupData3.Tables(0).Rows(lookupIndex)([Module].ur(Of String)(3239627843UI)) = importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(3507779764UI)) Then
                    found4 = True
                    Exit For
                End If
            Next
            If found4 = False Then
                MsgBox([Module].up(Of String)(3101601047UI) & importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(3507779764UI)) & [Module].ut(Of String)(3674034484UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' This pass and the next compare against the same lookupData3 column, but each reads a
        ' different column of the import row.
        Dim found5 As Boolean = False
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found5 = False
            For lookupIndex As Integer = 0 To lookupData3.Tables(0).Rows.Count - 1
                If lookupData3.Tables(0).Rows(lookupIndex)([Module].ut(Of String)(3877972581UI)) = importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(1382623615UI)) Then
                    found5 = True
                    Exit For
                End If
            Next
            If found5 = False Then
                MsgBox([Module].us(Of String)(2364097447UI) & importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(3933504925UI)) & [Module].up(Of String)(3858320339UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        Dim found6 As Boolean = False
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found6 = False
            For lookupIndex As Integer = 0 To lookupData3.Tables(0).Rows.Count - 1
                If lookupData3.Tables(0).Rows(lookupIndex)([Module].ut(Of String)(3877972581UI)) = importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(1102606556UI)) Then
                    found6 = True
                    Exit For
                End If
            Next
            If found6 = False Then
                MsgBox([Module].us(Of String)(2532221291UI) & importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(714519835UI)) & [Module].us(Of String)(3505338895UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' Checks another import column against the lookupData3 column already used by the third
        ' pass.
        Dim found7 As Boolean = False
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found7 = False
            For lookupIndex As Integer = 0 To lookupData3.Tables(0).Rows.Count - 1
                If lookupData3.Tables(0).Rows(lookupIndex)([Module].uq(Of String)(1282450135UI)) = importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(4073999749UI)) Then
                    found7 = True
                    Exit For
                End If
            Next
            If found7 = False Then
                MsgBox([Module].ut(Of String)(1828027090UI) & importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(3020700160UI)) & [Module].us(Of String)(3716897473UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' Compares with the lookupData3 column used by the fourth pass, this time for another
        ' import column.
        Dim found8 As Boolean = False
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found8 = False
            For lookupIndex As Integer = 0 To lookupData3.Tables(0).Rows.Count - 1
                If lookupData3.Tables(0).Rows(lookupIndex)([Module].ur(Of String)(3239627843UI)) = importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(736907013UI)) Then
                    found8 = True
                    Exit For
                End If
            Next
            If found8 = False Then
                MsgBox([Module].ut(Of String)(4236183574UI) & importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(1890925600UI)) & [Module].up(Of String)(3602634921UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        Dim found9 As Boolean = False
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found9 = False
            For lookupIndex As Integer = 0 To lookupData3.Tables(0).Rows.Count - 1
                If lookupData3.Tables(0).Rows(lookupIndex)([Module].ur(Of String)(3239627843UI)) = importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(1601873632UI)) Then
                    found9 = True
                    Exit For
                End If
            Next
            If found9 = False Then
                MsgBox([Module].up(Of String)(3847178273UI) & importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(1115837934UI)) & [Module].uq(Of String)(2419971106UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' The last aborting pass. Any row that gets past it has matched every lookup checked so
        ' far.
        Dim found10 As Boolean = False
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found10 = False
            For lookupIndex As Integer = 0 To lookupData3.Tables(0).Rows.Count - 1
                If lookupData3.Tables(0).Rows(lookupIndex)([Module].up(Of String)(638060832UI)) = importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(3514711339UI)) Then
                    found10 = True
                    Exit For
                End If
            Next
            If found10 = False Then
                MsgBox([Module].ut(Of String)(1835685266UI) & importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(530802617UI)) & [Module].ut(Of String)(2579421092UI), MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' From here on, a miss no longer stops the import. The row's trimmed value is passed to
        ' LogQueryError and the loop moves on. The lookup query is re-run for each import row into
        ' the same lookupData4.
        Dim found11 As Boolean = False
        Dim lookupData4 As DataSet = New DataSet()
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found11 = False
            _sqlText = [Module].up(Of String)(3243579883UI) & AppSettings.CompanyId & [Module].ur(Of String)(897435564UI)
            _command.FillDataSet(_sqlText, lookupData4)
            For lookupIndex As Integer = 0 To lookupData4.Tables(0).Rows.Count - 1
                If lookupData4.Tables(0).Rows(lookupIndex)([Module].us(Of String)(3082563242UI)) = importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(4216568160UI)) Then
                    found11 = True
                    Exit For
                End If
            Next
            If found11 = False Then
                LogQueryError([Module].ur(Of String)(2464547800UI), Trim(CStr(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(167417966UI)))))
            End If
        Next
        Dim found12 As Boolean = False
        ' lookupData5 is shared by this pass and the next, and each refills it for every import
        ' row.
        Dim lookupData5 As DataSet = New DataSet()
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found12 = False
            _sqlText = [Module].ut(Of String)(2764942240UI) & AppSettings.CompanyId & [Module].us(Of String)(1980817070UI)
            _command.FillDataSet(_sqlText, lookupData5)
            For lookupIndex As Integer = 0 To lookupData5.Tables(0).Rows.Count - 1
                If lookupData5.Tables(0).Rows(lookupIndex)([Module].uq(Of String)(2314028560UI)) = importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(2491402173UI)) Then
                    found12 = True
                    Exit For
                End If
            Next
            If found12 = False Then
                LogQueryError([Module].ut(Of String)(651798085UI), Trim(CStr(importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2058708193UI)))))
            End If
        Next
        ' Refills lookupData5 with a different query and checks another import column, still only
        ' logging misses.
        Dim found13 As Boolean = False
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            found13 = False
            _sqlText = [Module].up(Of String)(4245647631UI) & AppSettings.CompanyId & [Module].us(Of String)(1980817070UI)
            _command.FillDataSet(_sqlText, lookupData5)
            For lookupIndex As Integer = 0 To lookupData5.Tables(0).Rows.Count - 1
                If lookupData5.Tables(0).Rows(lookupIndex)([Module].up(Of String)(4271986357UI)) = importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(4153872616UI)) Then
                    found13 = True
                    Exit For
                End If
            Next
            If found13 = False Then
                LogQueryError([Module].us(Of String)(566592535UI), Trim(CStr(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(3189663142UI)))))
            End If
        Next
        ' importedCount counts the rows handed to ValidateBeforeSave. That Sub returns no result,
        ' so a row stopped by one of its checks still adds to the count.
        Dim importedCount As Integer = 0
        For rowIndex As Integer = 0 To importData.Tables(0).Rows.Count - 1
            ' The total is reset to 0 for each row. The entry checks read TotalLabel, and
            ' HasMatchingEntry runs only when it parses to 0.
            TotalLabel.Text = CStr(0)
            ' ExecuteFirstAction gives no result back. A refusal only shows its message, and this
            ' loop goes on filling the controls either way.
            ExecuteFirstAction(sender, e)
            ' IIf evaluates both arms and maps a DB null to "" before CStr. Each lookup gets its
            ' text first and then its EditValue, found by a scalar query on the trimmed text, so
            ' the control holds an id that matches the imported name.
            BranchLookup.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(2764828139UI))), "", importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(2540549113UI))))
            BranchLookup.EditValue = _command.ExecuteScalar([Module].uq(Of String)(3454284944UI) & Trim(BranchLookup.Text) & [Module].ut(Of String)(570059594UI))
            PriceTextBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(1214226974UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(2276864688UI))))
            ResultCodeBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(2765179219UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(1438840726UI))))
            ' Date editors get "" for a null cell instead of DBNull. The Min and Max bounds set in
            ' CheckRequiredFields apply to what is written here.
            OrderDateEdit.EditValue = IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(670132251UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(670132251UI)))
            CompanyLookUp.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(2428601363UI))), "", importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(2428601363UI))))
            QuantityTextBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(1464671632UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(2276864688UI))))
            DueDateEdit.EditValue = IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(4080581938UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(670132251UI)))
            CategoryLookUp.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(3011554414UI))), "", importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(3048866752UI))))
            CategoryLookUp.EditValue = _command.ExecuteScalar([Module].ut(Of String)(3464387863UI) & Trim(CategoryLookUp.Text) & [Module].up(Of String)(2939135825UI))
            ' RegionEdit is resolved from the category text just entered, so both ids come from
            ' one import value.
            RegionEdit.EditValue = _command.ExecuteScalar([Module].ut(Of String)(286297550UI) & Trim(CategoryLookUp.Text) & [Module].ur(Of String)(837941612UI))
            CategoryEdit.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2170095282UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(1486134683UI))))
            CategoryEdit.EditValue = _command.ExecuteScalar([Module].ur(Of String)(3048109262UI) & Trim(CategoryEdit.Text) & [Module].uq(Of String)(290149404UI))
            CustomerEdit.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(1382623615UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(1342638465UI))))
            CustomerEdit.EditValue = _command.ExecuteScalar([Module].us(Of String)(873620264UI) & Trim(CustomerEdit.Text) & [Module].us(Of String)(3200669806UI))
            PeriodLookUp.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(1742547281UI))), "", importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(3287558707UI))))
            PeriodLookUp.EditValue = _command.ExecuteScalar([Module].us(Of String)(873620264UI) & Trim(PeriodLookUp.Text) & [Module].ut(Of String)(570059594UI))
            CustomerLookUp.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(3020700160UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(4141420686UI))))
            CustomerLookUp.EditValue = _command.ExecuteScalar([Module].up(Of String)(1188645511UI) & Trim(CustomerLookUp.Text) & [Module].up(Of String)(2939135825UI))
            CurrencyLookup.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(978172767UI))), "", importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(462334069UI))))
            CodeEdit.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(971900264UI))), "", importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(971900264UI))))
            ContractEdit.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(736907013UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(3191926656UI))))
            ContractEdit.EditValue = _command.ExecuteScalar([Module].uq(Of String)(3356386934UI) & Trim(ContractEdit.Text) & [Module].ur(Of String)(837941612UI))
            ' Only row 0 of DetailGridView is filled, which matches ValidateBeforeSave checking
            ' only row 0. Several cells are forced to 0 or "" whatever the file holds.
            DetailGridView.SetRowCellValue(0, [Module].us(Of String)(1580855875UI), 0)
            DetailGridView.SetRowCellValue(0, [Module].ut(Of String)(78363602UI), 0)
            DetailGridView.SetRowCellValue(0, [Module].up(Of String)(275206629UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(819992442UI))), "", importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(2683082688UI))))
            ' A null cell here defaults to 1, not 0.
            DetailGridView.SetRowCellValue(0, [Module].ut(Of String)(3525470112UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(530892047UI))), 1, importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(530892047UI))))
            DetailGridView.SetRowCellValue(0, [Module].up(Of String)(2286940455UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(718430872UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(2286940455UI))))
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(3555938616UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(1290672888UI))), 0, importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(3376563597UI))))
            DetailGridView.SetRowCellValue(0, [Module].ut(Of String)(2206376482UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(4133282889UI))), 0, importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(1409542244UI))))
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(1073568165UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(2832339761UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(1073568165UI))))
            DetailGridView.SetRowCellValue(0, [Module].up(Of String)(595034885UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(185691829UI))), 0, importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(185691829UI))))
            ' This cell is copied with no null guard, so a DB null goes into the grid as it is.
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(2372623543UI), importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2372623543UI)))
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(2675437038UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(3353348988UI))), "", importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(100831054UI))))
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(4204015233UI), importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(227347669UI)))
            DetailGridView.SetRowCellValue(0, [Module].uq(Of String)(3530668700UI), importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(2464649211UI)))
            DetailGridView.SetRowCellValue(0, [Module].up(Of String)(4140331544UI), importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(1050921746UI)))
            DetailGridView.SetRowCellValue(0, [Module].up(Of String)(467192176UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(902116469UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2638791699UI))))
            DetailGridView.SetRowCellValue(0, [Module].ut(Of String)(2768525572UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(3378721858UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2944507338UI))))
            ' A null cell stays DBNull.Value here, unlike the neighbouring cells that turn null
            ' into "" or 0.
            DetailGridView.SetRowCellValue(0, [Module].us(Of String)(395471513UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(995793497UI))), System.DBNull.Value, importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(395471513UI))))
            DetailGridView.SetRowCellValue(0, [Module].us(Of String)(1844354054UI), 0)
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(3138835888UI), 0)
            DetailGridView.SetRowCellValue(0, [Module].uq(Of String)(1814898278UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(1009627906UI))), "", importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(1461889260UI))))
            DetailGridView.SetRowCellValue(0, [Module].up(Of String)(3597949822UI), IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(4271664656UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(1300661055UI))))
            DetailGridView.SetRowCellValue(0, [Module].up(Of String)(4226826405UI), "")
            DetailGridView.SetRowCellValue(0, [Module].up(Of String)(1134128300UI), "")
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(1833953138UI), "")
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(3683195322UI), 0)
            DetailGridView.SetRowCellValue(0, [Module].ur(Of String)(2169565477UI), 0)
            ' The cell-change handler is called by hand with Nothing arguments once every cell is
            ' set, so any recalculation it does sees the complete row.
            OnLinesCellValueChanged(Nothing, Nothing)
            TaxTextBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2372623543UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(3146989065UI))))
            DiscountTextBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(1352401565UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(1050921746UI))))
            AdjustBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(748115660UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(748115660UI))))
            PriceBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(1434414577UI))), "", importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(1434414577UI))))
            CodeBox.Text = CStr(0)
            ' The first totals are recalculated only after tax, discount, adjustment, price and
            ' CodeBox have been set, because the recalculation reads those boxes.
            RecalculateFirstTotals()
            FaxBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(3048519445UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(3048519445UI))))
            NetBaseBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(16769132UI))), "", importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(16769132UI))))
            DiscountBaseBox.Text = CStr(0)
            ' The second totals run after the fax, net base and discount base boxes are set,
            ' keeping the same order of inputs before calculation.
            RecalculateSecondTotals()
            DateEditor.EditValue = IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(4022832005UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(580088265UI)))
            GroupOneCombo.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(3090458981UI))), "", importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(3929762368UI))))
            ' SelectedValue comes from a scalar lookup on the combo text. ValidateBeforeSave then
            ' uses this combo's SelectedIndex and SelectedValue, together with EndBox, to insert
            ' the first group.
            GroupOneCombo.SelectedValue = _command.ExecuteScalar([Module].up(Of String)(1188645511UI) & Trim(GroupOneCombo.Text) & [Module].ur(Of String)(837941612UI))
            EndBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(1920813995UI))), "", importData.Tables(0).Rows(rowIndex)([Module].uq(Of String)(2534849273UI))))
            ' ValidateBeforeSave clears the checkboxes at its end, so each row sets them again
            ' here.
            ActiveCheck.Checked = True
            GroupTwoCombo.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].ur(Of String)(2459227149UI))), "", importData.Tables(0).Rows(rowIndex)([Module].up(Of String)(2952279310UI))))
            ' The second group combo is resolved the same way, and SecondQuantityBox supplies the
            ' quantity its insert needs.
            GroupTwoCombo.SelectedValue = _command.ExecuteScalar([Module].uq(Of String)(3356386934UI) & Trim(GroupTwoCombo.Text) & [Module].up(Of String)(2939135825UI))
            SecondQuantityBox.Text = CStr(IIf(IsDBNull(importData.Tables(0).Rows(rowIndex)([Module].us(Of String)(1798136948UI))), "", importData.Tables(0).Rows(rowIndex)([Module].ut(Of String)(3349591900UI))))
            SecondCheck.Checked = True
            ' The full entry checks run for each row, including the Yes/No questions for a zero
            ' discount or tax, so an import can stop to ask on every row.
            ValidateBeforeSave(sender, e)
            importedCount = importedCount + 1
        Next
        ' _isDirty is cleared only when the loop completes. An abort in the validation passes
        ' leaves it True.
        _isDirty = False
        MsgBox([Module].ur(Of String)(3158552000UI) & importedCount, MsgBoxStyle.Information)
        ' SaveRecord gets the same arguments used when the form closes.
        SaveRecord(AppSettings.DefaultFilter, 0)
    End Sub

End Class
