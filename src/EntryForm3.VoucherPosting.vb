Partial Public Class EntryForm3
    Inherits Form

    Friend ValueBox As TextBox
    Friend VoucherBox As TextBox

    Public Sub InsertRecord(ByVal itemCode As Integer, ByVal unitSize As Integer, ByVal serialNo As Integer, _
                            ByVal toUom As Double, ByVal convFactor As Double, ByVal remarks As String)

        Dim docNo As Integer = GetNextDocumentNumber(_defaultCode)
        _database.PrepareCommand("AddRateUOM", CommandKind.StoredProcedure)
        _database.AddParameter("pDateFrom", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter("pDateTo", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)

        _database.AddParameter("pFromItem", SqlDataType.Int, _defaultCode, ParamDirection.Input, True)
        _database.AddParameter("pFromUOM", SqlDataType.Int, docNo, ParamDirection.Input, True)
        _database.AddParameter("pToItem", SqlDataType.Int, itemCode, ParamDirection.Input, True)

        _database.AddParameter("pToUOM", SqlDataType.Float, toUom, ParamDirection.Input, True)
        _database.AddParameter("pUnitSize", SqlDataType.Int, unitSize, ParamDirection.Input, True)
        _database.AddParameter("pConvFact", SqlDataType.Float, convFactor, ParamDirection.Input, True)
        _database.AddParameter("pSerial", SqlDataType.Int, serialNo, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.AddParameter("pRemarks", SqlDataType.VarChar, remarks, ParamDirection.Input, True)
        _database.AddParameter("pRevNo", SqlDataType.VarChar, Trim(VoucherBox.Text), ParamDirection.Input, True)
        _database.AddParameter("pRevErr", SqlDataType.VarChar, docNo, ParamDirection.Input, True)
        _database.AddParameter("pAddMode", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("pModForm", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("pUserCode", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("pModDate", SqlDataType.DateTime, Date.Now.ToString("dd-MMM-yyyy"), ParamDirection.Input, True)
        _database.AddParameter("pCompCode", SqlDataType.VarChar, AppSettings.CompanyCode, ParamDirection.Input, True)
        _database.AddParameter("pNarration", SqlDataType.VarChar, "Rate On UOM From Item Master Vch# " & Trim(NameBox.Text) & " Dated. " & _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter("pCreditAccDesp", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("pBranchCode", SqlDataType.Int, AppSettings.BranchCode, ParamDirection.Input, True)
        _database.AddParameter("pSpecifiedBranch", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.ExecuteNonQuery()
        MsgBox("" & remarks & "" & docNo, MsgBoxStyle.Information)
    End Sub

    Public Sub InsertDetails(ByVal entryId As Integer, ByVal rowIndex As Integer)
        If GridHistory.Rows(rowIndex).Cells("").Value = True Then
            _database.PrepareCommand("", CommandKind.StoredProcedure)
            _database.AddParameter("", SqlDataType.Int, entryId, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Int, AppSettings.DefaultAccount, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 1, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Img, DBNull.Value, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Int, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Int, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Int, CategoryBox.SelectedValue, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, GridHistory.Rows(rowIndex).Cells("").Value, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
            _database.ExecuteNonQuery()
        End If
    End Sub

    Public Sub InsertHeader(ByVal itemCode As Integer, ByVal accountId As Integer, ByVal remarks As String, ByVal refNo As String)
        Dim uomCode As Integer = 0
        _commandText = "" & accountId & "" & Replace(refNo, "'", "''") & "" & AppSettings.BranchCode
        uomCode = CInt(_database.ExecuteScalar(_commandText))
        _database.PrepareCommand("", CommandKind.StoredProcedure)
        _database.AddParameter("", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.Int, accountId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, uomCode, ParamDirection.Input, True)
        _database.AddParameter("pToItem", SqlDataType.Int, itemCode, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.Float, Val(_subtotalBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, Val(LblAmount.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, Val(_subtotalBox.Text), ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.Int, AppSettings.DefaultType, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, Val(_totalBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, Trim(VoucherBox.Text), ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, remarks, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("pUserCode", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, Date.Now.ToString(""), ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.VarChar, AppSettings.CompanyCode, ParamDirection.Input, True)
        _database.AddParameter("pNarration", SqlDataType.VarChar, "" & Trim(NameBox.Text) & " Dated. " & _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.Int, AppSettings.BranchCode, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.ExecuteNonQuery()
    End Sub

    Public Sub InsertLine(ByVal accountId As Integer, ByVal accountCode As Integer, ByVal amount As Integer, _
                          ByVal lineNo As Integer, ByVal entryId As Integer, ByVal dateText As String)
        _database.PrepareCommand("", CommandKind.StoredProcedure)
        _database.AddParameter("", SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, dateText, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.Int, accountId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, lineNo, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)

        _database.AddParameter("pToUOM", SqlDataType.Float, Val(AmountBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, accountCode, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, Val(AmountBox.Text), ParamDirection.Input, True)

        _database.AddParameter("pSerial", SqlDataType.Int, amount, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, NameBox.Text, ParamDirection.Input, True)
        _database.AddParameter("pRevNo", SqlDataType.VarChar, Trim(CodeBox.Text), ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.VarChar, lineNo, ParamDirection.Input, True)
        _database.AddParameter("pAddMode", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, entryId, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, Val(AmountBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        If AppSettings.PostingMode = "" Then
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.DateTime, dateText, ParamDirection.Input, True)
        Else
            _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If

        _database.AddParameter("", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("pModDate", SqlDataType.DateTime, Date.Now.ToString(""), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, AppSettings.CompanyCode, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, AppSettings.BranchCode, ParamDirection.Input, True)

        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.ExecuteNonQuery()
    End Sub

    Public Sub SaveEntry(ByVal entryId As Integer, ByVal balanceAccount As Integer, ByVal remarks As String, ByVal refNo As String, ByVal dateText As String)
        Dim accountType As Object = _entryData.Tables(0).Rows(CboAccount.SelectedIndex)("")
        Dim accountId As Integer = 0
        Dim amount As Integer = 0
        Dim accountCode As Integer = 0
        If accountType = 4 OrElse accountType = 12 Then
            _commandText = "" & CboAccount.SelectedValue
            accountId = CInt(_database.ExecuteScalar(_commandText))
            amount = CInt(LblAmount.Text)
            accountCode = CInt(CboAccount.SelectedValue)
        ElseIf accountType = 13 Then
            _commandText = "" & CboAccount.SelectedValue
            accountId = CInt(_database.ExecuteScalar(_commandText))
            amount = CInt(LblAmount.Text)
            accountCode = CInt(CboAccount.SelectedValue)
        End If

        Dim lineNo As Integer = 0
        _commandText = "" & accountId & "" & Replace(refNo, "'", "''") & "" & AppSettings.BranchCode
        lineNo = CInt(_database.ExecuteScalar(_commandText))
        InsertLine(accountId, accountCode, amount, lineNo, entryId, dateText)

        _commandText = "" & accountId & "" & lineNo & "" & AppSettings.BranchCode & "" & My.Computer.Name & "" & AppSettings.CompanyCode & ""
        Dim refId As Integer = CInt(_database.ExecuteScalar(_commandText))

        _database.PrepareCommand("", CommandKind.StoredProcedure)
        _database.AddParameter("", SqlDataType.Int, entryId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, refId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, accountId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Int, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.Float, Val(AmountBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.ExecuteNonQuery()

        _commandText = "" & Val(AmountBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(AmountBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & entryId
        _database.ExecuteSql(_commandText)

        _commandText = "" & Val(LblAmount.Text) & "" & balanceAccount & "" & entryId
        Dim balanceId As Integer = CInt(_database.ExecuteScalar(_commandText))

        Dim details As DataSet = CreateDataSet()
        _commandText = "" & entryId & ""
        _database.FillDataSet(_commandText, details)

        Dim detailText As String = ""
        For i As Integer = 0 To details.Tables(0).Rows.Count - 1
            If details.Tables(0).Rows(i)("") = _defaultCode Then
                If i <> 0 Then
                    detailText = detailText & "" & details.Tables(0).Rows(i)("") & "" & details.Tables(0).Rows(i)("") & ""
                Else
                    detailText = details.Tables(0).Rows(i)("") & "" & details.Tables(0).Rows(i)("") & ""
                End If
            ElseIf details.Tables(0).Rows(i)("") = 0 Then
                If i <> 0 Then
                    detailText = detailText & "" & details.Tables(0).Rows(i)("") & "" & details.Tables(0).Rows(i)("") & ""
                Else
                    detailText = details.Tables(0).Rows(i)("") & "" & details.Tables(0).Rows(i)("") & ""
                End If
            Else
                If i <> 0 Then
                    detailText = detailText & "" & details.Tables(0).Rows(i)("") & "" & details.Tables(0).Rows(i)("") & "" & details.Tables(0).Rows(i)("") & ""
                Else
                    detailText = details.Tables(0).Rows(i)("") & "" & details.Tables(0).Rows(i)("") & "" & details.Tables(0).Rows(i)("") & ""
                End If
            End If
        Next

        _commandText = "" & Replace(detailText, "'", "''") & "" & balanceId
        _database.ExecuteSql(_commandText)
    End Sub

    Public Sub SaveChanges()
        SaveMaster()
        SaveDetails()
        _commandText = "" & Format(_startDatePicker.Value, "") & "" & Format(_startDatePicker.Value, "") & "" & Replace(Trim(NameBox.Text), "'", "''") & "" & _startDatePicker.Text & "" & Replace(Trim(VoucherBox.Text), "'", "''") & "" & Val(_subtotalBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(_subtotalBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(_totalBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(LblRoundAmount.Text) & "" & Replace(NameBox.Text, "'", "''") & ""
        _database.ExecuteSql(_commandText)

        Dim entryType As Object = LookupData.Tables(0).Rows(CategoryBox.SelectedIndex)("")
        If entryType = "" Then
            _commandText = "" & Format(_startDatePicker.Value, "") & "" & Format(_startDatePicker.Value, "") & "" & AppSettings.CashAccount & "" & Val(ValueBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(LblAmount.Text) & "" & Val(ValueBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Replace(Trim(NameBox.Text), "'", "''") & " Dated. " & _startDatePicker.Text & "" & _deleteId
            _database.ExecuteSql(_commandText)
        ElseIf entryType = "" Then
            _commandText = "" & Format(_startDatePicker.Value, "") & "" & Format(_startDatePicker.Value, "") & "" & AppSettings.DebitAccount & "" & Val(ValueBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(LblAmount.Text) & "" & Val(ValueBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Replace(Trim(NameBox.Text), "'", "''") & "" & _startDatePicker.Text & "" & _firstId
            _database.ExecuteSql(_commandText)

            _commandText = "" & Format(_startDatePicker.Value, "") & "" & Format(_startDatePicker.Value, "") & "" & AppSettings.CreditAccount & "" & Val(ValueBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Val(LblAmount.Text) & "" & Val(ValueBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & Replace(Trim(NameBox.Text), "'", "''") & "" & _startDatePicker.Text & "" & _balance
            _database.ExecuteSql(_commandText)
        End If
    End Sub

End Class
