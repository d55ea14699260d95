' Maintains position-level records (a local name plus a From/To limit range) in a grid that is
' filled by hand from tblPosLevel rather than bound to it. Load and each save or delete call
' RefreshGrid through FocusAndRefresh or ClearAndRefresh, using AppSettings.DefaultFilter as the
' WHERE text. RefreshGrid copies each DataSet row into a new grid row. The save button inserts or
' updates every row, depending on whether its PosLevelID is zero. All SQL is built as strings in
' the shared strSQL field and passed to cProcessVariousTable.
Imports System.Data
Imports System.Windows.Forms

Public Class RecordsForm2
    ''' <summary>
    ''' Holds the result of the last RefreshGrid query, and its first table is read back row by row.
    ''' </summary>
    Dim dstPosLevel As DataSet = New DataSet
    Dim cProcessVariousTable As DataAccess3 = New DataAccess3
    Dim strSQL As String
    Dim CurRow As Integer = -1
    Dim AddingNewRecord As Boolean = False
    Dim CurCol As Integer

    Private Sub PositionLevel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FocusAndRefresh()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The loop stops at Count - 2, which leaves out the grid's last row, the blank new-entry
        ' row. An empty or non-numeric PosLevelID gives Val = 0, so rows typed in by the user are
        ' inserted and loaded rows are updated.
        For i = 0 To dgvPositionLevels.Rows.Count - 2
            If Val(dgvPositionLevels.Rows(i).Cells("PosLevelID").Value) = 0 Then
                InsertRow(i)
            Else
                UpdateRow(i)
            End If
        Next
        MsgBox("Applied Successfully.", MsgBoxStyle.Information)
        ClearAndRefresh()
    End Sub

    ''' <summary>
    ''' strWhereClause is placed between the table name and ORDER BY, so it must be empty or a
    ''' complete WHERE clause.
    ''' </summary>
    Public Sub RefreshGrid(ByVal strWhereClause As String)
        dstPosLevel.Clear()
        strSQL = "select * from tblPosLevel " & strWhereClause & " order by PosLevelNameLocal "
        dgvPositionLevels.Rows.Clear()
        cProcessVariousTable.LoadPositionLevel(strSQL, dstPosLevel)
        ' The grid was just cleared, so each Rows.Add places the new row at index intRowCount.
        For intRowCount = 0 To dstPosLevel.Tables(0).Rows.Count - 1
            dgvPositionLevels.Rows.Add()
            dgvPositionLevels.Rows(intRowCount).Cells("PosLevelID").Value = dstPosLevel.Tables(0).Rows(intRowCount).Item("PosLevelID")
            dgvPositionLevels.Rows(intRowCount).Cells("PosLevelName").Value = dstPosLevel.Tables(0).Rows(intRowCount).Item("PosLevelName")
            dgvPositionLevels.Rows(intRowCount).Cells("PosLevelNameLocal").Value = dstPosLevel.Tables(0).Rows(intRowCount).Item("PosLevelNameLocal")
            dgvPositionLevels.Rows(intRowCount).Cells("LimitFrom").Value = dstPosLevel.Tables(0).Rows(intRowCount).Item("LimitFrom")
            dgvPositionLevels.Rows(intRowCount).Cells("LimitTo").Value = dstPosLevel.Tables(0).Rows(intRowCount).Item("LimitTo")
        Next
        StatusLabel.Text = "RecordCount:" & dstPosLevel.Tables(0).Rows.Count
    End Sub

    Public Sub FocusAndRefresh()
        dgvPositionLevels.Focus()
        RefreshGrid(AppSettings.DefaultFilter)
    End Sub

    Public Sub ClearAndRefresh()
        dgvPositionLevels.Rows.Clear()
        RefreshGrid(AppSettings.DefaultFilter)
    End Sub

    Public Sub InsertRow(ByVal rowindex As Integer)
        ' Only the local name and the limits are written. A quote in the name is doubled ("O'Neil"
        ' becomes "O''Neil"), and Val reads the limits as numbers, so "12abc" is stored as 12 and
        ' a blank limit as 0.
        strSQL = "Insert INTO tblPosLevel (PosLevelNameLocal " & _
                ",LimitFrom " & _
                ",LimitTo) Values('" & Convert.ToString(dgvPositionLevels.Rows(rowindex).Cells("PosLevelNameLocal").Value).Replace("'", "''") & _
                "','" & Val(dgvPositionLevels.Rows(rowindex).Cells("LimitFrom").Value) & _
                "','" & Val(dgvPositionLevels.Rows(rowindex).Cells("LimitTo").Value) & "')"
        cProcessVariousTable.AddUpdatePositioLevel(strSQL)
    End Sub

    Public Sub UpdateRow(ByVal rowindex As Integer)
        ' The row is matched by the numeric value of its PosLevelID cell, so a row whose ID reads
        ' as 0 matches nothing here.
        strSQL = "Update tblPosLevel  Set " & _
        "PosLevelNameLocal = '" & Convert.ToString(dgvPositionLevels.Rows(rowindex).Cells("PosLevelNameLocal").Value).Replace("'", "''") & _
        "'" & ",LimitFrom= '" & Val(dgvPositionLevels.Rows(rowindex).Cells("LimitFrom").Value) & _
        "',LimitTo='" & Val(dgvPositionLevels.Rows(rowindex).Cells("LimitTo").Value) & _
         "' Where PosLevelID = '" & Val(dgvPositionLevels.Rows(rowindex).Cells("PosLevelID").Value) & "'"
        cProcessVariousTable.AddUpdatePositioLevel(strSQL)
    End Sub

    Private Sub dgvPositionLevels_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPositionLevels.CellEndEdit
        ' This reads the column from CurrentCell rather than from e, and stores the local name in
        ' upper case once an edit ends.
        If dgvPositionLevels.Columns(dgvPositionLevels.CurrentCell.ColumnIndex).Name = "PosLevelNameLocal" Then
            dgvPositionLevels.CurrentRow.Cells("PosLevelNameLocal").Value = UCase(dgvPositionLevels.CurrentRow.Cells("PosLevelNameLocal").Value)
        End If
    End Sub

    Private Sub dgvPositionLevels_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvPositionLevels.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If MsgBox("Are you sure to delete this record ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' A row with no saved ID is removed from the grid only, and never the
                    ' placeholder new row. A saved row is deleted from the table, and the grid is
                    ' then reloaded, which replaces any unsaved edits in other rows.
                    If Val(dgvPositionLevels.CurrentRow.Cells("PosLevelID").Value) = 0 Then
                        If Not dgvPositionLevels.CurrentRow.IsNewRow Then dgvPositionLevels.Rows.RemoveAt(dgvPositionLevels.CurrentCell.RowIndex)
                    Else
                        strSQL = "Delete from tblPosLevel Where PosLevelID  =" & Val(dgvPositionLevels.CurrentRow.Cells("PosLevelID").Value)
                        cProcessVariousTable.AddUpdatePositioLevel(strSQL)
                        ClearAndRefresh()
                    End If
                End If
        End Select
    End Sub

    Public Sub ConfirmExit()
        If MsgBox("Do you want to close this window?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        ConfirmExit()
    End Sub

End Class
