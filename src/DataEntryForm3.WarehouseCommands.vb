Partial Public Class DataEntryForm3
    Inherits Form

    Public Sub RecalculateRow(ByVal firstValue As Integer, ByVal secondValue As Integer, ByVal thirdValue As Integer, ByVal firstAmount As Double, ByVal secondAmount As Double)
    End Sub

    ''' <summary>
    ''' Runs three count queries first, each keyed on CommandNumberBox, and stops with a message as
    ''' soon as one returns more than 1. Nothing is executed until all three pass. Then four
    ''' statements run in a fixed order. CDbl(CommandNumberBox.Text) throws on empty or non-numeric
    ''' text before any query runs, and CStr of the Double writes a whole number without a decimal
    ''' part, so "12" and "12.0" both produce "12".
    ''' </summary>
    Public Sub DeleteRecord()
        SqlText = "" & CStr(CDbl(CommandNumberBox.Text)) & GetExportWarehouse()
        ' The test is strictly greater than 1, so a count of 0 or 1 lets deletion continue and a
        ' count of 2 or more blocks it.
        If CInt(Database2.GetValue(SqlText)) > 1 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        SqlText = "" & CStr(CDbl(CommandNumberBox.Text))
        If CInt(Database2.GetValue(SqlText)) > 1 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' This check adds the form's DocumentNumber and AppSettings.BranchCode to the command
        ' number, so it can block a record that the first two checks allow.
        SqlText = "" & CStr(CDbl(CommandNumberBox.Text)) & "" & CStr(DocumentNumber) & "" & AppSettings.BranchCode
        If CInt(Database2.GetValue(SqlText)) > 1 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The first statement reuses the same key as the first check, including
        ' GetExportWarehouse. It therefore depends on ComboBoxThree still holding the value it had
        ' when the check ran.
        SqlText = "" & CStr(CDbl(CommandNumberBox.Text)) & GetExportWarehouse()
        Database2.ExecuteSql(SqlText)

        SqlText = "" & CStr(CDbl(CommandNumberBox.Text)) & "" & CStr(DocumentNumber) & ""
        Database2.ExecuteSql(SqlText)

        SqlText = "" & CStr(CDbl(CommandNumberBox.Text))
        Database2.ExecuteSql(SqlText)

        ' The last statement is keyed on EntryNumberOne, EntryNumberTwo and EntryNumberThree
        ' rather than on the command number.
        SqlText = "" & CStr(EntryNumberOne) & "" & CStr(EntryNumberTwo) & "" & CStr(EntryNumberThree) & ""
        Database2.ExecuteSql(SqlText)
    End Sub

    Public Sub PrepareForm(ByVal mode As String)
    End Sub

    Public Sub InitializeForm()
        ' The detail grid and its three tools are shown or hidden together, based only on
        ' AppSettings.UserName.
        If AppSettings.UserName = "" Then
            DataGridViewOne.Visible = True
            GridToolTwo.Visible = True
            GridToolOne.Visible = True
            GridToolThree.Visible = True
        Else
            DataGridViewOne.Visible = False
            GridToolTwo.Visible = False
            GridToolOne.Visible = False
            GridToolThree.Visible = False
        End If

        ' Both keys are built the same way, from the period start and end formatted with
        ' AppSettings.SqlDateFormat. _primaryKey is later appended to the queries in
        ' LoadDocumentDate and VehicleExists, so those queries follow the period that was current
        ' when the form was initialised.
        _primaryKey = "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & ""
        _secondaryKey = "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & ""
        LoadSourceList()
        ' Setting SelectedIndex to 0 throws ArgumentOutOfRangeException if ComboBoxFive has no
        ' items when this line runs.
        ComboBoxFive.SelectedIndex = 0
        ' The document date picker is limited to the working period. If PeriodStart were later
        ' than the picker's current MaxDate, assigning MinDate first would throw.
        _documentDatePicker.MinDate = AppSettings.PeriodStart
        _documentDatePicker.MaxDate = AppSettings.PeriodEnd
        _filterStartPicker.Value = AppSettings.PeriodStart
        _filterEndPicker.Value = AppSettings.PeriodEnd
        Search(AppSettings.DefaultFilter)
        ' DocumentNumber is read once here, and DeleteRecord uses it later.
        DocumentNumber = GetCounterValue("")

        ' This is the browse layout: the edit panels are locked, the record grid is active, and
        ' only ButtonSix and ButtonOne are enabled. CancelEdit, AfterSave and AfterDelete set the
        ' same layout.
        EditPanelOne.Enabled = False
        EditPanelThree.Enabled = False
        EditPanelTwo.Enabled = False
        GridToolOne.Enabled = False
        GridToolThree.Enabled = False
        DataGridViewTwo.Enabled = True
        ButtonSix.Enabled = True
        ButtonFive.Enabled = False
        ButtonFour.Enabled = False
        ButtonThree.Enabled = False
        ButtonTwo.Enabled = False
        ButtonOne.Enabled = True
        ButtonSix.Focus()
    End Sub

    ''' <summary>
    ''' Sets the edit layout and EditMode = 1. ComboBoxThree and ComboBoxTwo stay enabled here, and
    ''' LoadDocumentDate only acts in this mode.
    ''' </summary>
    Public Sub BeginEdit()
        EditPanelOne.Enabled = True
        EditPanelThree.Enabled = True
        EditPanelTwo.Enabled = True
        GridToolOne.Enabled = True
        GridToolThree.Enabled = True
        DataGridViewTwo.Enabled = False
        ComboBoxThree.Enabled = True
        ComboBoxTwo.Enabled = True
        ButtonSix.Enabled = False
        ButtonFive.Enabled = False
        ButtonFour.Enabled = True
        ButtonThree.Enabled = False
        ButtonTwo.Enabled = True
        ButtonOne.Enabled = True
        EditMode = 1
    End Sub

    ''' <summary>
    ''' CurrentRow must exist, otherwise the cell read throws. When the selected row's cell is
    ''' positive, two values from the first row of CommandDataSet's first table are copied into
    ''' AppSettings. ClearInputs later resets both to 0.
    ''' </summary>
    Public Sub BeginAdd()
        If CDbl(DataGridViewTwo.CurrentRow.Cells("").Value) > 0 Then
            AppSettings.sub01CMD = Convert.ToDouble(CommandDataSet.Tables(0).Rows(0)(""))
            AppSettings.sub02CMD = Convert.ToDouble(CommandDataSet.Tables(0).Rows(0)(""))
        End If

        EditPanelOne.Enabled = True
        EditPanelThree.Enabled = True
        EditPanelTwo.Enabled = True
        GridToolOne.Enabled = True
        GridToolThree.Enabled = True
        DataGridViewTwo.Enabled = False
        ' Unlike BeginEdit, both combo boxes are locked in add mode, and EditMode becomes 0.
        ComboBoxThree.Enabled = False
        ComboBoxTwo.Enabled = False
        ButtonSix.Enabled = False
        ButtonFive.Enabled = False
        ButtonFour.Enabled = True
        ButtonThree.Enabled = False
        ButtonTwo.Enabled = True
        ButtonOne.Enabled = True
        EditMode = 0
    End Sub

    Public Sub CancelEdit()
        EditPanelOne.Enabled = False
        EditPanelThree.Enabled = False
        EditPanelTwo.Enabled = False
        GridToolOne.Enabled = False
        GridToolThree.Enabled = False
        DataGridViewTwo.Enabled = True
        ButtonSix.Enabled = True
        ButtonFive.Enabled = False
        ButtonFour.Enabled = False
        ButtonThree.Enabled = False
        ButtonTwo.Enabled = False
        ButtonOne.Enabled = True
        ' ClearInputs runs after the layout reset and sets EditMode back to -1. The default search
        ' then refreshes the grid.
        ButtonSix.Focus()
        ClearInputs()
        Search(AppSettings.DefaultFilter)
    End Sub

    Public Sub AfterSave()
        EditPanelOne.Enabled = False
        EditPanelThree.Enabled = False
        EditPanelTwo.Enabled = False
        GridToolOne.Enabled = False
        GridToolThree.Enabled = False
        DataGridViewTwo.Enabled = True
        ButtonSix.Enabled = True
        ButtonFive.Enabled = False
        ButtonFour.Enabled = False
        ButtonThree.Enabled = False
        ButtonTwo.Enabled = False
        ButtonOne.Enabled = True
        ButtonSix.Focus()
        ClearInputs()
        Search(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' Matches AfterSave except that Search is not called, so the grid keeps the rows it showed
    ''' before the delete.
    ''' </summary>
    Public Sub AfterDelete()
        EditPanelOne.Enabled = False
        EditPanelThree.Enabled = False
        EditPanelTwo.Enabled = False
        GridToolOne.Enabled = False
        GridToolThree.Enabled = False
        DataGridViewTwo.Enabled = True
        ButtonSix.Enabled = True
        ButtonFive.Enabled = False
        ButtonFour.Enabled = False
        ButtonThree.Enabled = False
        ButtonTwo.Enabled = False
        ButtonOne.Enabled = True
        ButtonSix.Focus()
        ClearInputs()
    End Sub

    Public Sub CloseWithConfirm()
        ' Only -1, the value ClearInputs leaves, closes at once. Modes 0 and 1 ask for
        ' confirmation first, and answering No keeps the form open.
        If EditMode = -1 Then
            Me.Close()
        Else
            If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    Public Sub ClearInputs()
        ComboBoxThree.SelectedIndex = -1
        ComboBoxOne.SelectedIndex = -1
        ComboBoxTwo.SelectedIndex = -1
        TextBoxEight.Clear()
        SequenceBox.Text = ""
        TextBoxSix.Clear()
        TextBoxSeven.Clear()
        LabelThree.Text = ""
        TextBoxThree.Clear()
        TextBoxFive.Clear()
        ComboBoxFour.SelectedIndex = -1
        TextBoxFour.Clear()
        TextBoxTwo.Clear()
        TextBoxOne.Clear()
        CountBox.Text = ""
        TextBoxTwenty.Clear()
        TextBoxNine.Clear()
        TextBoxEighteen.Clear()
        TextBoxSixteen.Clear()
        TextBoxFifteen.Clear()
        TextBoxSeventeen.Clear()
        TextBoxNineteen.Clear()
        TextBoxTwelve.Clear()
        TextBoxThirteen.Clear()
        TextBoxTen.Clear()
        TextBoxEleven.Clear()
        TextBoxFourteen.Clear()
        TextBoxTwentyOne.Clear()

        TextBoxTwentySix.Clear()
        TextBoxTwentyFive.Clear()
        TextBoxTwentyFour.Clear()
        TextBoxTwentyThree.Clear()
        TextBoxTwentyTwo.Clear()
        TextBoxTwentySeven.Clear()
        DataGridViewOne.Rows.Clear()

        ' Undoes the two values BeginAdd may have set, so a later add starts from 0.
        AppSettings.sub01CMD = 0
        AppSettings.sub02CMD = 0

        EditMode = -1
    End Sub

    Public Sub LoadDocumentDate()
        ' Returns without a query unless the form is in edit mode (EditMode = 1). In add mode (0)
        ' and browse mode (-1) the picker is left untouched.
        If EditMode <> 1 Then
            Exit Sub
        End If

        ' The query is chosen by the pair ComboBoxThree plus ComboBoxTwo. Every branch appends a
        ' counter value, _primaryKey and the current unit id.
        Select Case ComboBoxThree.Text
            Case "Tk"
                Select Case ComboBoxTwo.Text
                    Case ""
                        SqlText = "" & ComboBoxTwo.Text & "" & CStr(GetCounterValue("")) & "" & _primaryKey & "" & CStr(AppSettings.CurrentUnitId)
                    Case ""
                        SqlText = "" & ComboBoxTwo.Text & "" & CStr(GetCounterValue("")) & "" & _primaryKey & "" & CStr(AppSettings.CurrentUnitId)
                    Case Else
                        ' A ComboBoxTwo value that fits no case for the chosen ComboBoxThree shows
                        ' a message, moves focus back to ComboBoxTwo and leaves the date
                        ' unchanged.
                        MsgBox("", MsgBoxStyle.Information)
                        ComboBoxTwo.Focus()
                        Exit Sub
                End Select
            Case ""
                Select Case ComboBoxTwo.Text
                    Case ""
                        SqlText = "" & ComboBoxTwo.Text & "" & CStr(GetCounterValue("")) & "" & _primaryKey & "" & CStr(AppSettings.CurrentUnitId)
                    Case ""
                        SqlText = "" & ComboBoxTwo.Text & "" & CStr(GetCounterValue("")) & "" & _primaryKey & "" & CStr(AppSettings.CurrentUnitId)
                    Case Else
                        MsgBox("", MsgBoxStyle.Information)
                        ComboBoxTwo.Focus()
                        Exit Sub
                End Select
            Case ""
                Select Case ComboBoxTwo.Text
                    Case ""
                        SqlText = "" & ComboBoxTwo.Text & "" & CStr(GetCounterValue("")) & "" & _primaryKey & "" & CStr(AppSettings.CurrentUnitId)
                    Case Else
                        MsgBox("", MsgBoxStyle.Information)
                        ComboBoxTwo.Focus()
                        Exit Sub
                End Select
            Case ""
                Select Case ComboBoxTwo.Text
                    Case ""
                        SqlText = "" & ComboBoxTwo.Text & "" & CStr(GetCounterValue("")) & "" & _primaryKey & "" & CStr(AppSettings.CurrentUnitId)
                    Case ""
                        SqlText = "" & ComboBoxTwo.Text & "" & CStr(GetCounterValue("")) & "" & _primaryKey & "" & CStr(AppSettings.CurrentUnitId)
                    Case Else
                        MsgBox("", MsgBoxStyle.Information)
                        ComboBoxTwo.Focus()
                        Exit Sub
                End Select
        End Select

        ' The query runs twice: once for the DBNull test and once for the value that is assigned.
        If Not IsDBNull(Database2.GetValue(SqlText)) Then
            _documentDatePicker.Value = CDate(Database2.GetValue(SqlText))
        Else
            ' When no date comes back, today is tried first. If today falls outside
            ' MinDate..MaxDate, the picker throws and PeriodStart, which lies inside that range,
            ' is used instead. For example, with a period covering a past year, the picker ends up
            ' on the period's first day.
            Try
                _documentDatePicker.Value = Today
            Catch ex As Exception
                _documentDatePicker.Value = AppSettings.PeriodStart
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the scalar result converted with CInt. A DBNull result makes CInt throw.
    ''' </summary>
    Public Function GetCounterValue(ByVal key As String) As Integer
        SqlText = "" & key & ""
        Return CInt(Database2.GetValue(SqlText))
    End Function

    Public Function GetSettingText(ByVal key As String) As String
        SqlText = "" & key & ""
        Return CStr(Database2.GetValue(SqlText))
    End Function

    ''' <summary>
    ''' The stored value plus one. If the query returns 7, the next sequence is 8. The query is
    ''' keyed on ComboBoxTwo, the command number, the period and the unit.
    ''' </summary>
    Public Function GetNextSequence(ByVal commandNumber As Integer) As Integer
        SqlText = "" & ComboBoxTwo.Text & "" & CStr(commandNumber) & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.CurrentUnitId)
        Return CInt(Database2.GetValue(SqlText) + 1)
    End Function

    ''' <summary>
    ''' Counts rows for this command scoped to this machine's name and the logged-in user, within
    ''' the current period and unit.
    ''' </summary>
    Public Function GetLockCount(ByVal commandNumber As Integer) As Integer
        SqlText = "" & CStr(commandNumber) & "" & My.Computer.Name & "" & AppSettings.LoginUser & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.CurrentUnitId)
        Return CInt(Database2.GetValue(SqlText))
    End Function

    ''' <summary>
    ''' Looks up a text value for one command and sequence, scoped by machine name and login user
    ''' but not by period.
    ''' </summary>
    Public Function GetLockInfo(ByVal commandNumber As Integer, ByVal sequence As Integer) As String
        SqlText = "" & CStr(commandNumber) & "" & CStr(sequence) & "" & My.Computer.Name & "" & AppSettings.LoginUser & ""
        Return CStr(Database2.GetValue(SqlText))
    End Function

    ''' <summary>
    ''' Works like GetNextSequence without the ComboBoxTwo part, so a result of 4 returns 5.
    ''' </summary>
    Public Function GetNextTripSequence(ByVal commandNumber As Integer) As Integer
        SqlText = "" & CStr(commandNumber) & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.CurrentUnitId)
        Return CInt(Database2.GetValue(SqlText) + 1)
    End Function

    ''' <summary>
    ''' Maps four exact ComboBoxThree values to fixed suffixes. Any other text, including an empty
    ''' selection, falls through to an empty string, which DeleteRecord appends unchanged.
    ''' </summary>
    Public Function GetExportWarehouse() As String
        Select Case ComboBoxThree.Text
            Case "Tk"
                Return "HIp"
            Case "Hp"
                Return "HIk"
            Case "Hn"
                Return "HIL"
            Case "Cd"
                Return "HIh"
        End Select
        Return ""
    End Function

    Public Function VehicleExists() As Boolean
        ' CDbl(SequenceBox.Text) throws when the box is empty, which is the state ClearInputs
        ' leaves it in. TextBoxFive is trimmed before use.
        SqlText = "" & Trim(TextBoxFive.Text) & "" & CStr(CDbl(SequenceBox.Text)) & "" & _primaryKey
        ' Any count above zero counts as existing.
        If CInt(Database2.GetValue(SqlText)) > 0 Then
            Return True
        End If
        Return False
    End Function

    Private Sub DataEntryForm3_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' Bounds for all three pickers are set before InitializeForm, which sets the document
        ' picker's bounds again.
        _endDatePicker.MinDate = AppSettings.PeriodStart
        _endDatePicker.MaxDate = AppSettings.PeriodEnd
        _documentDatePicker.MinDate = AppSettings.PeriodStart
        _documentDatePicker.MaxDate = AppSettings.PeriodEnd
        _startDatePicker.MinDate = AppSettings.PeriodStart
        _startDatePicker.MaxDate = AppSettings.PeriodEnd

        InitializeForm()
    End Sub

    Private Sub EditButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Role index 0 skips the CanAccess gate. Because And does not short-circuit, CanAccess is
        ' still called in that case. CanEdit is checked for every role.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CanAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        BeginEdit()
    End Sub

    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CanAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Same gating as EditButton_Click, except the second check is CanInsert, and success leads
        ' to BeginAdd.
        If Not AppSettings.CanInsert("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        BeginAdd()
    End Sub

End Class
