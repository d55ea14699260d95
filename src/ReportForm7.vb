' Edits the HotelAccommodations rows for one selected context, shown in a grid bound to an
' in-memory table. On load it copies three ids from one of two other open forms, chosen by
' AppSettings.pPK_CodeOfSubSubSubClassificationOfTheAmount, and closes at once if the id read into
' qqqLabelCatalogueId stays 0. It then builds eleven blank rows and lets RefreshGridData overwrite
' the leading ones with rows read from the database. Saving walks every grid row, inserting or
' updating by whether its ID is 0, then refreshes the source form and clears the shared code.
Option Explicit On

Public Class ReportForm7
    Dim qqqConnection As New System.Data.DataSet
    ''' <summary>
    ''' One DataAccess3 instance is reused for every statement, so each write must run create, add
    ''' parameters and execute in that order before the next row starts.
    ''' </summary>
    Dim qqqSqlCommand As New DataAccess3

    Dim vSqlSelectText As String
    ''' <summary>
    ''' Grid source; it holds nothing until CreateRowTable runs, so RefreshGridData depends on
    ''' qqqLoad having called that first.
    ''' </summary>
    Dim vDataTable As DataTable
    Dim qqqDataSetWithMasterData As New DataSet

    ''' <summary>
    ''' Column names and types here must match the names read by RefreshGridData and by the
    ''' GetRowCellValue calls in the save path.
    ''' </summary>
    Public Sub CreateRowTable()
        vDataTable = New DataTable
        With vDataTable.Columns
            .Add("ID", GetType(Integer))
            .Add("idHotel", GetType(Integer))
            .Add("idTypeAccommodation", GetType(Integer))
            .Add("idParameterOfHotelAccommodatons", GetType(Integer))
            .Add("Name", GetType(String))
            .Add("FromDate", GetType(Date))
            .Add("ToDate", GetType(Date))
            .Add("Unit", GetType(String))
            .Add("PCGID", GetType(String))
        End With
    End Sub

    ''' <summary>
    ''' Writes one new row built from the grid row at the given index; the three id columns come
    ''' from the form's labels, not from the grid, so every row saved in one pass gets the same ids.
    ''' </summary>
    Public Sub InsertRecord(_PositionInDatagridview As Integer)
        qqqSqlCommand.CreateTextSqlProcedure("INSERT INTO HotelAccommodations(idHotel, idTypeAccommodation, idParameterOfHotelAccommodatons, Name, FromDate, ToDate, Unit, PCGID) VALUES(@idHotel, @idTypeAccommodation, @idParameterOfHotelAccommodatons, @Name, @FromDate, @ToDate, @Unit, @PCGID);", CommandKind.StoredProcedure)
        qqqSqlCommand.AddParameterToSqlCommand("@idHotel", SqlDataType.int, CDbl(Val(qqqCatalogueId.Text)), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@idTypeAccommodation", SqlDataType.int, CDbl(Val(PriceLabel.Text)), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@idParameterOfHotelAccommodatons", SqlDataType.int, CDbl(Val(qqqLabelCatalogueId.Text)), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@Name", SqlDataType.varchar, Trim(qqqGridView.GetRowCellValue(_PositionInDatagridview, "Name")), ParamDirection.Input, True)
        ' The date is turned into text with the AppSettings.SkracujeDatum format before being
        ' passed as the DateTime parameter.
        qqqSqlCommand.AddParameterToSqlCommand("@FromDate", SqlDataType.DateTime, Format(qqqGridView.GetRowCellValue(_PositionInDatagridview, "FromDate"), AppSettings.SkracujeDatum), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@ToDate", SqlDataType.DateTime, Format(qqqGridView.GetRowCellValue(_PositionInDatagridview, "ToDate"), AppSettings.SkracujeDatum), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@Unit", SqlDataType.varchar, Trim(qqqGridView.GetRowCellValue(_PositionInDatagridview, "Unit")), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@PCGID", SqlDataType.varchar, Trim(qqqGridView.GetRowCellValue(_PositionInDatagridview, "PCGID")), ParamDirection.Input, True)
        qqqSqlCommand.ExecuteTextSqlProcedureWithoutResult()
    End Sub

    ''' <summary>
    ''' Same values as InsertRecord, keyed by the row's own ID from the grid so only that database
    ''' row changes.
    ''' </summary>
    Public Sub UpdateRecord(_PositionInDatagridview As Integer)
        qqqSqlCommand.CreateTextSqlProcedure("UPDATE HotelAccommodations SET idHotel=@idHotel, idTypeAccommodation=@idTypeAccommodation, idParameterOfHotelAccommodatons=@idParameterOfHotelAccommodatons, Name=@Name, FromDate=@FromDate, ToDate=@ToDate, Unit=@Unit, PCGID=@PCGID WHERE id=@id;", CommandKind.StoredProcedure)
        qqqSqlCommand.AddParameterToSqlCommand("@idHotel", SqlDataType.int, CDbl(Val(qqqCatalogueId.Text)), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@idTypeAccommodation", SqlDataType.int, CDbl(Val(PriceLabel.Text)), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@idParameterOfHotelAccommodatons", SqlDataType.int, CDbl(Val(qqqLabelCatalogueId.Text)), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@Name", SqlDataType.varchar, Trim(qqqGridView.GetRowCellValue(_PositionInDatagridview, "Name")), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@FromDate", SqlDataType.DateTime, Format(qqqGridView.GetRowCellValue(_PositionInDatagridview, "FromDate"), AppSettings.SkracujeDatum), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@ToDate", SqlDataType.DateTime, Format(qqqGridView.GetRowCellValue(_PositionInDatagridview, "ToDate"), AppSettings.SkracujeDatum), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@Unit", SqlDataType.varchar, Trim(qqqGridView.GetRowCellValue(_PositionInDatagridview, "Unit")), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@PCGID", SqlDataType.varchar, Trim(qqqGridView.GetRowCellValue(_PositionInDatagridview, "PCGID")), ParamDirection.Input, True)
        qqqSqlCommand.AddParameterToSqlCommand("@ID", SqlDataType.int, Val(qqqGridView.GetRowCellValue(_PositionInDatagridview, "ID")), ParamDirection.Input, True)
        qqqSqlCommand.ExecuteTextSqlProcedureWithoutResult()
    End Sub

    ''' <summary>
    ''' Copies the query result into vDataTable by position, reusing existing rows and adding rows
    ''' only past the end. With the eleven blank rows from qqqLoad and three rows returned, rows 0
    ''' to 2 are overwritten and rows 3 to 10 stay blank with ID 0, ready for new entries; with
    ''' fifteen returned, rows 11 to 14 are appended. Rows past the result count are never removed.
    ''' </summary>
    Public Sub RefreshGridData()
        ' Emptying the DataSet first keeps an earlier result from mixing into Tables(0).
        qqqDataSetWithMasterData.Clear()
        vSqlSelectText = "SELECT * FROM HotelAccommodations WHERE idHotel=" & Val(qqqLabelCatalogueId.Text)
        qqqSqlCommand.FillDatasetWithDataUseCommand(vSqlSelectText, qqqDataSetWithMasterData)

        For i = 0 To qqqDataSetWithMasterData.Tables(0).Rows.Count - 1 Step 1
            If i >= vDataTable.Rows.Count Then
                vDataTable.Rows.Add()
            End If
            vDataTable.Rows(i)("ID") = qqqDataSetWithMasterData.Tables(0).Rows(i)("ID")
            vDataTable.Rows(i)("idTypeAccommodation") = qqqDataSetWithMasterData.Tables(0).Rows(i)("idTypeAccommodation")
            vDataTable.Rows(i)("idHotel") = qqqDataSetWithMasterData.Tables(0).Rows(i)("idHotel")
            vDataTable.Rows(i)("idParameterOfHotelAccommodatons") = qqqDataSetWithMasterData.Tables(0).Rows(i)("idParameterOfHotelAccommodatons")
            vDataTable.Rows(i)("Name") = qqqDataSetWithMasterData.Tables(0).Rows(i)("Name")
            vDataTable.Rows(i)("FromDate") = qqqDataSetWithMasterData.Tables(0).Rows(i)("FromDate")
            vDataTable.Rows(i)("ToDate") = qqqDataSetWithMasterData.Tables(0).Rows(i)("ToDate")
            vDataTable.Rows(i)("Unit") = qqqDataSetWithMasterData.Tables(0).Rows(i)("Unit")
            vDataTable.Rows(i)("PCGID") = qqqDataSetWithMasterData.Tables(0).Rows(i)("PCGID")
        Next
        qqqGridControl.DataSource = vDataTable
    End Sub

    Private Sub qqqLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' Starting all three labels at 0 means that if neither case below matches, the Val check
        ' closes the form.
        qqqLabelCatalogueId.Text = 0
        PriceLabel.Text = 0
        qqqCatalogueId.Text = 0

        Select Case AppSettings.pPK_CodeOfSubSubSubClassificationOfTheAmount
            Case "ubjm.zbuo.zqs"
                qqqLabelCatalogueId.Text = My.Forms.AltLabelSet.qqqHotelId.Text
                PriceLabel.Text = My.Forms.AltLabelSet.qqqTypeOfAccommodationId.Text
                ' The idHotel of the focused row in the source form's grid is what InsertRecord
                ' and UpdateRecord later write as idHotel.
                qqqCatalogueId.Text = My.Forms.AltLabelSet.qqqGridView.GetFocusedRowCellValue("idHotel")
            Case "ubjm.zbuo.zbmf.mfzz"
                qqqLabelCatalogueId.Text = My.Forms.BaseLabelSet.qqqHotelId.Text
                PriceLabel.Text = My.Forms.BaseLabelSet.qqqTypeOfAccommodationId.Text
                qqqCatalogueId.Text = My.Forms.BaseLabelSet.qqqGridView.GetFocusedRowCellValue("idHotel")
        End Select

        ' Only the value copied into qqqLabelCatalogueId is checked; the other two labels may
        ' still be 0 here.
        If Val(qqqLabelCatalogueId.Text) = 0 Then
            MsgBox("Prvek nebyl nalezen.", MsgBoxStyle.Information)
            Me.Close()
            Exit Sub
        End If

        qqqGridView.Focus()
        qqqGridView.FocusedColumn = qqqColumnName

        CreateRowTable()

        ' Runs for i = 0 to 10, so eleven blank rows are added; each carries ID 0 and an empty
        ' Name, which the save loop skips unless the user types a Name.
        For i = 0 To 10 Step 1
            vDataTable.Rows.Add()

            vDataTable.Rows(vDataTable.Rows.Count - 1)("ID") = 0
            vDataTable.Rows(vDataTable.Rows.Count - 1)("idHotel") = qqqCatalogueId.Text
            vDataTable.Rows(vDataTable.Rows.Count - 1)("idTypeAccommodation") = PriceLabel.Text
            vDataTable.Rows(vDataTable.Rows.Count - 1)("idParameterOfHotelAccommodatons") = qqqLabelCatalogueId.Text

            vDataTable.Rows(vDataTable.Rows.Count - 1)("Name") = ""
            vDataTable.Rows(vDataTable.Rows.Count - 1)("FromDate") = DBNull.Value
            vDataTable.Rows(vDataTable.Rows.Count - 1)("ToDate") = DBNull.Value
            vDataTable.Rows(vDataTable.Rows.Count - 1)("Unit") = ""
            vDataTable.Rows(vDataTable.Rows.Count - 1)("PCGID") = ""
        Next
        qqqGridControl.DataSource = vDataTable
        qqqGridControl.RefreshDataSource()
        qqqGridControl.Refresh()
        qqqGridView.RefreshData()

        ' Must come after the blank rows exist, because it fills from index 0 upward and relies on
        ' those rows to show free lines below the loaded data.
        RefreshGridData()

    End Sub

    ''' <summary>
    ''' Closes without writing anything, so unsaved grid edits are lost.
    ''' </summary>
    Private Sub qqqVypocet(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rows with an empty Name are skipped in both branches, so clearing a Name leaves the database
    ''' row unchanged rather than removing it.
    ''' </summary>
    Private Sub qqqSave(sender As Object, e As EventArgs)
        For i = 0 To qqqGridView.RowCount - 1 Step 1
            ' ID 0 marks a row that came from the blank set in qqqLoad rather than from the
            ' database, so it is inserted; any other ID is updated.
            If CDbl(Val(qqqGridView.GetRowCellValue(i, "ID"))) = 0 Then
                If qqqGridView.GetRowCellValue(i, "Name") <> "" Then
                    InsertRecord(i)
                End If
            Else
                If qqqGridView.GetRowCellValue(i, "Name") <> "" Then
                    UpdateRecord(i)
                End If
            End If
        Next i
        ' Both source forms are refreshed only after all rows are written, so their grids show the
        ' saved data.
        Select Case AppSettings.pPK_CodeOfSubSubSubClassificationOfTheAmount
            Case "ubjm.zbuo.zqs"
                My.Forms.AltLabelSet.qqqRefreshButton.PerformClick()
                My.Forms.AltLabelSet.qqqFillDatagridWithAllRecords(AppSettings.DefaultFilter, 0)
            Case "ubjm.zbuo.zbmf.mfzz"
                My.Forms.BaseLabelSet.qqqRefreshButton.PerformClick()
                My.Forms.BaseLabelSet.qqqFillDatagridWithAllRecords(AppSettings.DefaultFilter, 0, "")
        End Select
        ' Clearing the code makes the next open of this form close at once unless a caller sets it
        ' again.
        AppSettings.pPK_CodeOfSubSubSubClassificationOfTheAmount = ""
        Me.Close()
    End Sub
End Class
