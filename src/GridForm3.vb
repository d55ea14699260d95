''' <summary>
''' Shows a list of Register_Mat records in TopicView and, for the focused record's Marka, the
''' matching Subs_MatFind rows in ResultView. On load the topic list is filled first, because
''' RefreshResults reads the focused TopicView row to build its filter. Clicking a topic requeries
''' the results. Ctrl+C on the topic grid loads SubsContain rows into DetailGrid and keeps that
''' topic's Reg_Id and Marka in CountLabel and _hintLabel, and a later Ctrl+V on the detail grid
''' uses those kept values to rewrite the selected detail rows. ApplyButton writes the selected
''' result rows back with an UPDATE or an INSERT, then reloads settings and results; every query
''' runs through the single _loader instance, with cell values passed through SqlText.
''' </summary>
Public Class GridForm3
    ''' <summary>
    ''' Layout table that each loader method rebuilds to give its grid columns before the query
    ''' runs; the field holds only the table from the most recent call.
    ''' </summary>
    Dim _commTable As DataTable
    Dim _resultSet As New DataSet
    Dim _topicSet As New DataSet
    Dim _detailSet As New DataSet
    Dim _selectionSet As New DataSet
    Dim _loader As New DataAccess3
    Dim _sql As String

#Region "Select data and FormInit"

    ''' <summary>
    ''' LoadTopics must run first so that TopicView has a focused row; when no Marka value comes
    ''' back, SqlText yields "" and the results are filtered on Marka=''.
    ''' </summary>
    Private Sub GridForm3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTopics()
        RefreshResults()
    End Sub

    Public Sub RefreshResults()
        ' Clear empties the tables but keeps them in the set, so Tables(0) still exists for
        ' FillDataSet to refill.
        _resultSet.Clear()
        _commTable = New DataTable
        _commTable.Columns.Add("Reg_Id")
        _commTable.Columns.Add("CarName")
        _commTable.Columns.Add("Marka")
        _commTable.Columns.Add("YearPeriod")
        _commTable.Columns.Add("Car_Name")
        _commTable.Columns.Add("Subs_BegDate")
        _commTable.Columns.Add("Subs_EndDate")
        _commTable.Columns.Add("MatPeriod")
        _commTable.Columns.Add("Car_OpisWork")
        _commTable.Columns.Add("Summa")
        ' The empty layout is bound only until the query result replaces the data source below.
        ResultGrid.DataSource = _commTable

        'выполнение выборки
        _sql = "SELECT * FROM Subs_MatFind WHERE Marka='" & SqlText(Me.TopicView.GetFocusedRowCellValue("Marka")) & "" & "' ORDER BY Reg_Id"
        ' The Marka of the focused topic becomes the filter; a value such as O'Neil is sent as
        ' O''Neil, so the quoted literal stays closed.
        _loader.FillDataSet(_sql, _resultSet)

        ' Binding the DefaultView lets the grid sort and filter the rows without changing the
        ' filled table.
        ResultGrid.DataSource = _resultSet.Tables(0).DefaultView
    End Sub

    Public Sub LoadTopics()
        'выборка списка материалов
        _topicSet.Clear()
        _commTable = New DataTable
        _commTable.Columns.Add("Reg_Id")
        _commTable.Columns.Add("Marka")
        _commTable.Columns.Add("YearPeriod")
        _commTable.Columns.Add("Calculator")
        TopicGrid.DataSource = _commTable
        ' Hidden columns still carry values: the topic's Reg_Id is read later by InsertResult,
        ' UpdateResult and the Ctrl+C handler.
        Me.TopicView.Columns("Reg_Id").Visible = False
        Me.TopicView.Columns("YearPeriod").Visible = False
        Me.TopicView.Columns("Calculator").Visible = False

        'выполнение выборки
        If AppSettings.bvyg = "1" Then
            ' When AppSettings.bvyg is "1" the topics are sorted by Marka; any other value sorts
            ' them by Reg_Id.
            _sql = "SELECT * FROM Register_Mat ORDER BY Marka"
        Else
            _sql = "SELECT * FROM Register_Mat ORDER BY Reg_Id"
        End If
        _loader.FillDataSet(_sql, _topicSet)

        'обработка данных
        For i As Integer = 0 To Me._topicSet.Tables(0).Rows.Count - 1
            ' Values are read from the source row by name and written by position, so positions 0
            ' to 3 follow the order in which the columns were added above; with no rows the loop
            ' never runs and the empty layout stays bound.
            Dim newRow As DataRow = _commTable.NewRow()

            newRow.Item(0) = Me._topicSet.Tables(0).Rows(i).Item("Reg_Id")
            newRow.Item(1) = Me._topicSet.Tables(0).Rows(i).Item("Marka")
            newRow.Item(2) = Me._topicSet.Tables(0).Rows(i).Item("YearPeriod")
            newRow.Item(3) = Me._topicSet.Tables(0).Rows(i).Item("Calculator")

            _commTable.Rows.Add(newRow)
            TopicGrid.DataSource = _commTable
        Next
    End Sub

    Public Sub LoadDetails()
        'выборка содержания субсчетов
        _detailSet.Clear()
        _commTable = New DataTable
        _commTable.Columns.Add("CarName")
        _commTable.Columns.Add("Subs_Id")
        _commTable.Columns.Add("YearPeriod")
        _commTable.Columns.Add("Reg_Id")
        DetailGrid.DataSource = _commTable
        Me.DetailView.Columns("Subs_Id").Visible = False
        Me.DetailView.Columns("YearPeriod").Visible = False
        Me.DetailView.Columns("Reg_Id").Visible = False

        'выполнение выборки
        If AppSettings.bvyg = "1" Then
            ' Uses the same Marka filter as RefreshResults; bvyg picks ordering by Subs_EndDate or
            ' by Reg_Id.
            _sql = "SELECT * FROM SubsContain WHERE Marka='" & SqlText(Me.TopicView.GetFocusedRowCellValue("Marka")) & "' ORDER BY Subs_EndDate"
        Else
            _sql = "SELECT * FROM SubsContain WHERE Marka='" & SqlText(Me.TopicView.GetFocusedRowCellValue("Marka")) & "' ORDER BY Reg_Id"
        End If
        _loader.FillDataSet(_sql, _detailSet)

        'обработка данных
        For i As Integer = 0 To Me._detailSet.Tables(0).Rows.Count - 1
            Dim newRow As DataRow = _commTable.NewRow()

            newRow.Item(0) = Me._detailSet.Tables(0).Rows(i).Item("Reg_Id")
            newRow.Item(1) = Me._detailSet.Tables(0).Rows(i).Item("Subs_Id")
            newRow.Item(2) = Me._detailSet.Tables(0).Rows(i).Item("YearPeriod")
            newRow.Item(3) = Me._detailSet.Tables(0).Rows(i).Item("Reg_Id")

            _commTable.Rows.Add(newRow)
            DetailGrid.DataSource = _commTable
        Next
    End Sub

    ''' <summary>
    ''' Runs on each click or key release in the result grid and on each key release in the topic
    ''' grid. For every selected result row it clears _selectionSet and refills it, so after the
    ''' loop the set holds only the last selected row's query. Val turns an empty or non-numeric
    ''' cell into 0, so each id is sent as a number, e.g. "12abc" becomes 12.
    ''' </summary>
    Public Sub SaveSelectedRows()
        'выборка единичных значений по выделенным ячейкам
        For i As Integer = 0 To Me.ResultView.RowCount - 1
            If ResultView.IsRowSelected(i) Then
                _selectionSet.Clear()

                'выполнение выборки
                _sql = "SELECT * FROM Subs_MatFind WHERE Subs_Id=" & CStr(Val(Me.TopicView.GetRowCellValue(i, "Reg_Id"))) & " AND Reg_Id=" & CStr(Val(Me.ResultView.GetFocusedRowCellValue("Reg_Id")))
                _loader.FillDataSet(_sql, _selectionSet)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Called for selected rows whose Subs_Id is not positive; the new row is tied to the focused
    ''' topic through its Reg_Id. The two ids go in unquoted and the text fields quoted.
    ''' </summary>
    Public Sub InsertResult(ByVal index As Integer)
        'добавление записи
        _sql = "INSERT INTO Subs_MatFind (Subs_Id, Reg_Id, CarName, Marka, MatPeriod, YearPeriod, Summa) VALUES (" _
                    & SqlText(Me.TopicView.GetFocusedRowCellValue("Reg_Id")) _
                    & ", " _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "Reg_Id")) _
                    & ", " _
                    & "'" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "CarName")) _
                    & "', '" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "Marka")) _
                    & "', " _
                    & "'" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "MatPeriod")) _
                    & "', '" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "YearPeriod")) _
                    & "', " _
                    & "'" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "Summa")) _
                    & "')"
        _loader.ExecuteNonQuery(_sql)
    End Sub

    ''' <summary>
    ''' Called for selected rows with a positive Subs_Id; the focused topic's Reg_Id and the row's
    ''' own Reg_Id together pick the record to change.
    ''' </summary>
    Public Sub UpdateResult(ByVal index As Integer)
        'обновление записи
        _sql = "UPDATE Subs_MatFind SET YearPeriod='" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "Subs_BegDate")) _
                    & "', " _
                    & "Calculator='" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "Calculator")) _
                    & "', " _
                    & "Rate='" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "clm_Rate")) _
                    & "', " _
                    & "MatPeriod='" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "clm_MatPeriod")) _
                    & "', " _
                    & "Summa='" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "Res")) _
                    & "' " _
                    & "WHERE Subs_Id=" _
                    & SqlText(Me.TopicView.GetFocusedRowCellValue("Reg_Id")) _
                    & " AND Reg_Id=" _
                    & SqlText(Me.ResultView.GetRowCellValue(index, "Reg_Id"))
        _loader.ExecuteNonQuery(_sql)
    End Sub

    ''' <summary>
    ''' Returns "" for Nothing or DBNull, otherwise the text with each single quote doubled, e.g.
    ''' it's becomes it''s, so the value can sit inside a '...' literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function

#End Region

#Region "FormEvent"

    Private Sub ResultView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResultView.Click
        SaveSelectedRows()
    End Sub

    Private Sub ResultView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ResultView.KeyUp
        SaveSelectedRows()
    End Sub

    Private Sub TopicView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TopicView.Click
        RefreshResults()
    End Sub

    Private Sub TopicView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TopicView.KeyDown
        ' Ctrl+C remembers the focused topic in the two labels; the Ctrl+V handler on DetailView
        ' depends on these values.
        If Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.C Then
            DetailGrid.Enabled = True
            LoadDetails()
            CountLabel.Text = CStr(Me.TopicView.GetFocusedRowCellValue("Reg_Id"))
            _hintLabel.Text = CStr(Me.TopicView.GetFocusedRowCellValue("Marka"))
        End If
    End Sub

    Private Sub DetailView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DetailView.KeyDown
        If Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.V Then
            ' If the focus has moved to a topic with a different Marka since Ctrl+C, the handler
            ' shows an error and exits before any statement runs.
            If _hintLabel.Text <> Me.TopicView.GetFocusedRowCellValue("Marka") Then
                MsgBox("Материал " & Me.TopicView.GetFocusedRowCellValue("Marka") & " не совпадает с " & _hintLabel.Text & "!", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If MsgBox("Перенести выбранные записи в " & _hintLabel.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim count As Integer = 0
                ' count is the number of selected rows processed, not the number of database rows
                ' changed.
                For i As Integer = 0 To Me.DetailView.RowCount - 1
                    If DetailView.IsRowSelected(i) Then
                        Dim rowId As Integer = CInt(Me.DetailView.GetFocusedRowCellValue("CarName"))
                        _sql = "DELETE FROM SubFind WHERE Reg_Id=" & SqlText(Me.DetailView.GetRowCellValue(i, "Reg_Id"))
                        _loader.ExecuteNonQuery(_sql)
                        ' Val(CountLabel.Text) gives the Reg_Id stored by Ctrl+C; an empty label
                        ' gives 0.
                        _sql = "UPDATE SubsContain SET Subs_Id=" & SqlText(Me.DetailView.GetRowCellValue(i, "Subs_Id")) & " WHERE Reg_Id=" & Val(CountLabel.Text)
                        _loader.ExecuteNonQuery(_sql)
                        count += 1
                    End If
                Next
                MsgBox("Перенесено записей: " & CStr(count) & ".", MsgBoxStyle.Information)
            End If
        End If
        ' Escape is checked separately from Ctrl+V. It clears the columns and both labels, so a
        ' later Ctrl+V fails the Marka check unless the focused Marka is also empty, and Ctrl+C
        ' must be pressed again.
        If e.KeyCode = Keys.Escape Then
            Me.DetailView.Columns.Clear()
            DetailGrid.Enabled = False
            CountLabel.Text = ""
            _hintLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Key navigation in the topic grid does not requery the results; only a click does.
    ''' </summary>
    Private Sub TopicView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TopicView.KeyUp
        SaveSelectedRows()
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApplyButton.Click
        For i As Integer = 0 To Me.ResultView.RowCount - 1
            If Me.ResultView.IsRowSelected(i) Then
                ' Val of Subs_Id picks the statement: "5" leads to an update, while "" or "0"
                ' leads to an insert.
                If Val(Me.ResultView.GetRowCellValue(i, "Subs_Id")) > 0 Then
                    UpdateResult(i)
                Else
                    InsertResult(i)
                End If
            End If
        Next
        MsgBox("Данные сохранены", MsgBoxStyle.Information)
        ' Settings are reloaded before the result grid is requeried, so the grid shows the rows
        ' just written.
        AppSettings.LoadParameters()
        RefreshResults()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

#End Region

End Class
