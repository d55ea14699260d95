' Copies the rows of a detail query into the form's working table, one table row per result row,
' and leaves an empty row at the end. LoadGridData runs the query and calls BuildGridSchema to
' prepare _activeTable. It then fills the table's last row from each result row and appends a new
' one, and binds DetailGrid to the table only at the end. Default item and name values come from
' row 0 of _defaultsData, which must hold a row whenever they are read.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Class DataEntryForm7
    Inherits System.Windows.Forms.Form

#Region "Blank Transaction"
    ''' <summary>
    ''' Works only on shared form state and returns nothing. It reads _titleLabel and _defaultsData,
    ''' refills _activeTable and rebinds DetailGrid.
    ''' </summary>
    Public Sub LoadGridData()
        Dim LcDs As DataSet = New DataSet()
        ' Val takes the leading number of the label text, so a label "12 Sales" gives
        ' "TransactionDetailQuery12". Text with no leading number gives 0, and so
        ' "TransactionDetailQuery0".
        _commandText = "TransactionDetailQuery" & Val(_titleLabel.Text)
        _dataAccess.FillDataSet(_commandText, LcDs)
        ' Runs after the fill and before the copy loop. The loop writes into
        ' _activeTable.Rows(Count - 1), so the table must hold at least one row here, or the first
        ' write fails whenever the query returns rows.
        BuildGridSchema()
        ' Each pass fills the table's current last row, then appends a fresh row for the next pass
        ' to fill. With one starting row and three result rows, rows 0 to 2 get the data and row 3
        ' stays empty.
        For I = 0 To LcDs.Tables(0).Rows.Count - 1
            ' Target and source names do not all match: InvId here takes the source ModCode, while
            ' the source InvId goes to Column43 below.
            _activeTable.Rows(_activeTable.Rows.Count - 1)("InvId") = LcDs.Tables(0).Rows(I)("ModCode")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("TransNo") = LcDs.Tables(0).Rows(I)("TransNo")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("InvCoID") = LcDs.Tables(0).Rows(I)("InvCoID")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("PrefBle") = LcDs.Tables(0).Rows(I)("PrefBle")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("BleIsVAT") = LcDs.Tables(0).Rows(I)("BleIsVAT")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("VATValue") = LcDs.Tables(0).Rows(I)("VATValue")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("NetBle") = LcDs.Tables(0).Rows(I)("NetBle")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("IsMTotal") = LcDs.Tables(0).Rows(I)("IsMTotal")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("MilItem") = LcDs.Tables(0).Rows(I)("MilItem")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("ItemTaxCode") = LcDs.Tables(0).Rows(I)("ItemTaxCode")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Percent") = LcDs.Tables(0).Rows(I)("Percent")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("CurrID") = LcDs.Tables(0).Rows(I)("CurrID")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("CurrValue") = LcDs.Tables(0).Rows(I)("CurrValue")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("BaseCurrID") = LcDs.Tables(0).Rows(I)("BaseCurrID")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("BaseCurrValue") = LcDs.Tables(0).Rows(I)("BaseCurrValue")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("DiscPerId") = LcDs.Tables(0).Rows(I)("DiscPerId")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Warr") = LcDs.Tables(0).Rows(I)("Warr")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("WUnit") = LcDs.Tables(0).Rows(I)("WUnit")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("WVal") = LcDs.Tables(0).Rows(I)("WVal")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column20") = LcDs.Tables(0).Rows(I)("Column20")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column21") = LcDs.Tables(0).Rows(I)("Column21")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column22") = LcDs.Tables(0).Rows(I)("Column22")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column23") = LcDs.Tables(0).Rows(I)("Column23")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column24") = LcDs.Tables(0).Rows(I)("Column24")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column25") = LcDs.Tables(0).Rows(I)("Column25")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column26") = LcDs.Tables(0).Rows(I)("Column26")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column27") = LcDs.Tables(0).Rows(I)("Column27")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column28") = LcDs.Tables(0).Rows(I)("Column28")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column29") = LcDs.Tables(0).Rows(I)("Column29")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column30") = LcDs.Tables(0).Rows(I)("Column30")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column31") = LcDs.Tables(0).Rows(I)("Column31")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column32") = LcDs.Tables(0).Rows(I)("Column32")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column33") = LcDs.Tables(0).Rows(I)("Column33")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column34") = LcDs.Tables(0).Rows(I)("Column34")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column35") = LcDs.Tables(0).Rows(I)("Column35")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column36") = LcDs.Tables(0).Rows(I)("Column36")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column37") = LcDs.Tables(0).Rows(I)("Column37")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column38") = LcDs.Tables(0).Rows(I)("Column38")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column39") = LcDs.Tables(0).Rows(I)("Column39")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column40") = LcDs.Tables(0).Rows(I)("Column40")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column41") = LcDs.Tables(0).Rows(I)("Column41")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column42") = LcDs.Tables(0).Rows(I)("Column42")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column43") = LcDs.Tables(0).Rows(I)("InvId")
            ' CheckColumn is read from the target row and is not set by this loop, so the test
            ' sees whatever that row held beforehand. When it is empty, the default name from row
            ' 0 of _defaultsData fills DefaultTargetColumn.
            If _activeTable.Rows(_activeTable.Rows.Count - 1)("CheckColumn") = "" Then
                _activeTable.Rows(_activeTable.Rows.Count - 1)("DefaultTargetColumn") = _defaultsData.Tables(0).Rows(0)("DefaultNameColumn")
            End If
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column44") = LcDs.Tables(0).Rows(I)("Column44")
            _activeTable.Rows(_activeTable.Rows.Count - 1)("Column45") = LcDs.Tables(0).Rows(I)("Column45")
            ' The flag is True only when CompareColumnA is strictly greater than CompareColumnB.
            ' Equal values, such as 5 and 5, give False.
            If LcDs.Tables(0).Rows(I)("CompareColumnA") > LcDs.Tables(0).Rows(I)("CompareColumnB") Then
                _activeTable.Rows(_activeTable.Rows.Count - 1)("IsVATInvoice") = True
            Else
                _activeTable.Rows(_activeTable.Rows.Count - 1)("IsVATInvoice") = False
            End If
            ' Same strict test for ItemDiscVal: a C of 3 against a D of 2 gives True, and 2
            ' against 2 gives False.
            If LcDs.Tables(0).Rows(I)("CompareColumnC") > LcDs.Tables(0).Rows(I)("CompareColumnD") Then
                _activeTable.Rows(_activeTable.Rows.Count - 1)("ItemDiscVal") = True
            Else
                _activeTable.Rows(_activeTable.Rows.Count - 1)("ItemDiscVal") = False
            End If
            ' Appending after the copy makes the new empty row the next pass's target and, after
            ' the last pass, the trailing empty row of the table.
            _activeTable.Rows.Add()
        Next

        ' These writes go to the focused row of whatever the view holds at this point, because the
        ' grid is bound to _activeTable only afterwards. The item and the name both come from
        ' row 0 of the defaults table.
        If LcDs.Tables(0).Rows.Count = 0 Then
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, "InvId", _defaultsData.Tables(0).Rows(0)("DefaultItemColumn"))
            DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, "InvNm", _defaultsData.Tables(0).Rows(0)("DefaultNameColumn"))
        End If
        ' Binding happens once, after the table is complete. The grid then shows the table in its
        ' final state, including the row appended by the last pass when the query returned rows.
        DetailGrid.DataSource = _activeTable
    End Sub
#End Region

End Class
