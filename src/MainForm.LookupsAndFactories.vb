Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private _valueChanged As Boolean
    ''' <summary>
    ''' Holds the text copied into the code box of the matching lookup dialog before that dialog
    ''' opens. Each button handler below reads one of these five fields: customer, unit, group,
    ''' class or item.
    ''' </summary>
    Private _customerText As String
    Private _unitText As String
    Private _groupText As String
    Private _classText As String
    Private _itemText As String
    Friend _filterTextBox As System.Windows.Forms.TextBox
    Friend _primaryComboBox As System.Windows.Forms.ComboBox
    Friend _secondaryComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Grid whose focused column can be renamed with F2. Its single selected row gates the amount,
    ''' delete-row and approval handlers.
    ''' </summary>
    Friend _recordsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _itemLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _customerLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _classLookUp As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' Column that gets focus again when validation rejects a zero entry in the item grid.
    ''' </summary>
    Friend _valueColumn As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Column focused on row 0 when Enter is pressed in the search box in the first customer mode.
    ''' </summary>
    Friend _entryColumn As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The trimmed text of this lookup is the first value placed into the query that OnFormClosing2
    ''' runs.
    ''' </summary>
    Friend _keyLookUp As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Keyboard handler for the item grid. A negative focused row handle means no data row is
    ''' focused, so every key is ignored.
    ''' </summary>
    Private Sub OnGridKeyDown2(sender As Object, e As KeyEventArgs)
        If GetFocusedRowHandle(_itemGridView) < 0 Then
            Return
        End If
        Select Case GetKeyCode(e)
            Case Keys.Back
                ' On Backspace, each of the four checks looks up a column by field name. It clears
                ' the focused cell only when that column's Name equals the expected fixed text.
                ' The first column is cleared to an empty string and the other three to DBNull.
                If CompareStrings(GetColumnName(GetGridColumnByName(GetGridColumns(_itemGridView), [Module].us(Of String)(819992442UI))), [Module].ut(Of String)(3141666729UI), False) = 0 Then
                    SetFocusedCellValue(_itemGridView, [Module].ur(Of String)(4216568160UI), "")
                End If
                If CompareStrings(GetColumnName(GetGridColumnByName(GetGridColumns(_itemGridView), [Module].ur(Of String)(2921359277UI))), [Module].ur(Of String)(490628522UI), False) = 0 Then
                    SetFocusedCellValue(_itemGridView, [Module].uq(Of String)(995793497UI), DBNull.Value)
                End If
                If CompareStrings(GetColumnName(GetGridColumnByName(GetGridColumns(_itemGridView), [Module].us(Of String)(437502474UI))), [Module].us(Of String)(3920210458UI), False) = 0 Then
                    SetFocusedCellValue(_itemGridView, [Module].uq(Of String)(3890128240UI), DBNull.Value)
                End If
                If CompareStrings(GetColumnName(GetGridColumnByName(GetGridColumns(_itemGridView), [Module].uq(Of String)(2759777234UI))), [Module].us(Of String)(2252832703UI), False) = 0 Then
                    SetFocusedCellValue(_itemGridView, [Module].up(Of String)(3147191027UI), DBNull.Value)
                End If

            Case Keys.Enter
                ' Enter acts only on the last data row, where the handle equals the row count
                ' minus one. With 5 rows (handles 0 to 4), Enter on row 4 runs the mode logic, and
                ' Enter on any other row goes to the Else branch.
                If GetFocusedRowHandle(_itemGridView) = GetDataRowCount(_itemGridView) - 1 Then
                    ' The mode is a column of the row selected in the customer lookup. Only two
                    ' mode values are handled here; any other value falls through and nothing is
                    ' sent.
                    Dim mode As Object = GetLookUpColumnValue(_customerLookUp, [Module].ut(Of String)(2198955285UI))
                    If AreObjectsEqual(mode, [Module].ut(Of String)(1976459807UI), False) Then
                        ' A new line is appended only when the focused row's quantity is above
                        ' zero. The keystrokes that follow are sent either way, then the method
                        ' returns.
                        If ObjectValToDouble(GetRowCellValue5(_itemGridView, GetFocusedRowHandle(_itemGridView), AppSettings.QuantityFieldName)) > 0 Then
                            Dim linesTable As DataTable = CType(GetGridDataSource(LinesGrid), DataTable)
                            ' An empty values array adds a row holding only column defaults. The
                            ' grid is rebound afterwards so the new row shows.
                            AddRow(GetRows(linesTable), New Object() {})
                            SetDataSource(LinesGrid, linesTable)
                        End If
                        SendKeystrokes([Module].uq(Of String)(779096546UI))
                        Return
                    End If
                    If AreObjectsEqual(mode, [Module].us(Of String)(1122739210UI), False) Then
                        ' When the configured code field has one particular name, the code must be
                        ' non-blank text. Otherwise the code is read as a number and must be above
                        ' zero.
                        If CompareStrings(AppSettings.CodeFieldName, [Module].ur(Of String)(4216568160UI), False) = 0 Then
                            If CompareStrings(TrimText(ObjectToText(GetRowCellValue5(_itemGridView, GetFocusedRowHandle(_itemGridView), AppSettings.CodeFieldName))), "", False) <> 0 Then
                                Dim linesTable As DataTable = CType(GetGridDataSource(LinesGrid), DataTable)
                                AddRow(GetRows(linesTable), New Object() {})
                                ' After the add, the new row's index is the row count minus one.
                                ' Two of its cells are prefilled from rows 0 and 1 of the first
                                ' table in _dataSet, so that table needs at least two rows.
                                SetRowCellValue(_itemGridView, GetCount(GetRows(linesTable)) - 1, [Module].up(Of String)(882242047UI), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_dataSet), 0)), 0), [Module].ur(Of String)(828060472UI)))
                                SetRowCellValue(_itemGridView, GetCount(GetRows(linesTable)) - 1, [Module].ut(Of String)(1844810359UI), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_dataSet), 0)), 1), [Module].us(Of String)(2333910034UI)))
                                SetDataSource(LinesGrid, linesTable)
                            End If
                        ElseIf ObjectValToDouble(GetRowCellValue5(_itemGridView, GetFocusedRowHandle(_itemGridView), AppSettings.CodeFieldName)) > 0 Then
                            Dim linesTable As DataTable = CType(GetGridDataSource(LinesGrid), DataTable)
                            AddRow(GetRows(linesTable), New Object() {})
                            SetRowCellValue(_itemGridView, GetCount(GetRows(linesTable)) - 1, [Module].ur(Of String)(847362038UI), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_dataSet), 0)), 0), [Module].us(Of String)(2333910034UI)))
                            SetRowCellValue(_itemGridView, GetCount(GetRows(linesTable)) - 1, [Module].ur(Of String)(1423599049UI), GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_dataSet), 0)), 1), [Module].ur(Of String)(828060472UI)))
                            SetDataSource(LinesGrid, linesTable)
                        End If
                        SendKeystrokes([Module].us(Of String)(1811725772UI))
                        Return
                    End If
                Else
                    ' Enter on any row other than the last only sends keystrokes, so the mode
                    ' logic is never reached.
                    SendKeystrokes([Module].up(Of String)(3869543235UI))
                End If

            Case Keys.Delete
                ' The key column decides what Delete does. Zero means the row is only in the grid,
                ' so it is removed after a confirmation. A positive value also runs a database
                ' command. A negative value does nothing.
                Dim amount As Double = ObjectValToDouble(GetFocusedCellValue(_itemGridView, [Module].ur(Of String)(3819273719UI)))
                If amount = 0 Then
                    If ShowMessageBox([Module].ur(Of String)(3662603950UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                        DeleteGridRow(_itemGridView, GetFocusedRowHandle(_itemGridView))
                    End If
                ElseIf amount > 0 AndAlso ShowMessageBox([Module].us(Of String)(868523720UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                    ' The command is a fixed prefix followed by the focused row's numeric value as
                    ' text. The database command runs before the grid row is removed, then the
                    ' items are synchronized and the edit is cancelled.
                    _commandText = ConcatTwo([Module].us(Of String)(972074006UI), DoubleToText(ObjectValToDouble(GetFocusedCellValue(_itemGridView, [Module].us(Of String)(1580855875UI)))))
                    _dataAccess.ExecuteCommand(_commandText)
                    DeleteGridRow(_itemGridView, GetFocusedRowHandle(_itemGridView))
                    SynchronizeItems()
                    CancelEdit()
                End If

            ' Escape moves focus out of the item grid into the product grid.
            Case Keys.Escape
                FocusGridView(ProductGridView)

            Case Keys.F3
                ' F3 offers the focused column's field name as the default caption. An empty reply
                ' leaves the caption unchanged.
                Dim caption As String = ShowInputBox([Module].us(Of String)(55556228UI), [Module].us(Of String)(2488350238UI), GetColumnFieldName(GetFocusedColumn(_itemGridView)), -1, -1)
                If caption <> "" Then SetColumnCaption(GetFocusedColumn(_itemGridView), caption)
        End Select
    End Sub

    ''' <summary>
    ''' Enter in the search box picks a target by customer mode. The first mode focuses row 0 and
    ''' the entry column. The second mode focuses the lines quantity column. Both then send
    ''' keystrokes; other modes do nothing.
    ''' </summary>
    Private Sub OnSearchKeyDown(sender As Object, e As KeyEventArgs)
        If GetKeyCode(e) = Keys.Enter Then
            Dim mode As Object = GetLookUpColumnValue(_customerLookUp, [Module].uq(Of String)(1569881799UI))
            If AreObjectsEqual(mode, [Module].ut(Of String)(1976459807UI), False) Then
                SetFocusedRow(_itemGridView, 0)
                SetFocusedColumn(_itemGridView, _entryColumn)
                SendKeystrokes([Module].ut(Of String)(3336400740UI))
                Return
            End If
            If AreObjectsEqual(mode, [Module].up(Of String)(4028303061UI), False) Then
                SetFocusedColumn(_itemGridView, LinesQtyColumn)
                SendKeystrokes([Module].up(Of String)(1589048397UI))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The popup is not shown inside the row-change event. Instead, a context holding the view is
    ''' handed to BeginInvokeDelegate on the view's grid control, so ShowActivePopup runs through
    ''' that call rather than during the event. A sender that is not a GridView leaves TargetView as
    ''' Nothing.
    ''' </summary>
    Private Sub OnGridRowChanged(sender As Object, e As EventArgs)
        Dim context As New GridViewContext()
        context.TargetView = TryCast(sender, GridView)
        BeginInvokeDelegate(GetGridControl(context.TargetView), New MethodInvoker(AddressOf context.ShowActivePopup))
    End Sub

    ''' <summary>
    ''' Print and export both go through AppSettings.ExportGrid on the item grid. Only the fixed
    ''' mode text passed in differs.
    ''' </summary>
    Private Sub OnPrintClick(sender As Object, e As EventArgs)
        AppSettings.ExportGrid(_itemGridView, [Module].us(Of String)(1197233995UI), Me)
    End Sub

    Private Sub OnExportClick(sender As Object, e As EventArgs)
        AppSettings.ExportGrid(_itemGridView, [Module].uq(Of String)(389837841UI), Me)
    End Sub

    ''' <summary>
    ''' Recomputes a running total for the product grid, but only after one of the cell-edited
    ''' handlers has raised _valueChanged. Rows whose marker column contains a fixed text subtract
    ''' one column, and all other rows add another. For example, added values 100 and 20 with a
    ''' marked value of 30 give 90, which is written to ExtraBox before RecalculateTotals. Any
    ''' exception is swallowed. The early Return skips the reset at the end, so the flag stays
    ''' raised.
    ''' </summary>
    Private Sub OnFirstGridCellChanged(sender As Object, e As CellValueChangedEventArgs)
        If Not _valueChanged Then
            Return
        End If
        Try
            Dim view As GridView = CType(sender, GridView)
            If GetFocusedRowHandle(ProductGridView) < 0 Then
                Return
            End If
            Dim lastRow As Integer = GetRowCount(ProductGridView) - 1
            Dim total As Double = 0
            For i As Integer = 0 To lastRow
                If StringContains(ToText(GetRowCellValue5(ProductGridView, i, [Module].ut(Of String)(86013001UI))), [Module].uq(Of String)(1055918221UI)) Then
                    total = total - ObjectValToDouble(GetRowCellValue5(ProductGridView, i, [Module].up(Of String)(3421160935UI)))
                Else
                    total = total + ObjectValToDouble(GetRowCellValue5(ProductGridView, i, [Module].us(Of String)(263693896UI)))
                End If
            Next
            SetControlText(ExtraBox, DoubleToText(total))
            RecalculateTotals()
        Catch ex As Exception
        End Try
        ' Clearing the flag stops the next change event from summing again until another edit
        ' raises it.
        _valueChanged = False
    End Sub

    ''' <summary>
    ''' Same summing rule as OnFirstGridCellChanged, applied to the detail grid. The result goes to
    ''' BalanceTextBox, and the same flag is used and cleared.
    ''' </summary>
    Private Sub OnSecondGridCellChanged(sender As Object, e As CellValueChangedEventArgs)
        If Not _valueChanged Then
            Return
        End If
        Try
            Dim view As GridView = CType(sender, GridView)
            If GetFocusedRowHandle(_detailGridView) < 0 Then
                Return
            End If
            ' With zero rows lastRow is -1, so the loop is skipped and the total stays 0.
            Dim lastRow As Integer = GetRowCount(_detailGridView) - 1
            Dim total As Double = 0
            For i As Integer = 0 To lastRow
                If StringContains(ToText(GetRowCellValue5(_detailGridView, i, [Module].up(Of String)(2087249870UI))), [Module].us(Of String)(3759883301UI)) Then
                    total = total - ObjectValToDouble(GetRowCellValue5(_detailGridView, i, [Module].uq(Of String)(301890853UI)))
                Else
                    total = total + ObjectValToDouble(GetRowCellValue5(_detailGridView, i, [Module].ut(Of String)(3616605783UI)))
                End If
            Next
            SetControlText(BalanceTextBox, DoubleToText(total))
            RecalculateTotals()
        Catch ex As Exception
        End Try
        _valueChanged = False
    End Sub

    ''' <summary>
    ''' Delete in the lookup grid asks for confirmation first. A zero key only removes the grid row.
    ''' Any other value, including a negative one, runs a command built from that value, then
    ''' removes the row and cancels the edit.
    ''' </summary>
    Private Sub OnItemGridKeyDown(sender As Object, e As KeyEventArgs)
        If GetKeyCode(e) <> Keys.Delete Then
            Return
        End If
        If ShowMessageBox([Module].ut(Of String)(2868716120UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            If ObjectValToDouble(GetFocusedCellValue(LookupGridView, [Module].uq(Of String)(3623908297UI))) = 0 Then
                DeleteGridRow(LookupGridView, GetFocusedRowHandle(LookupGridView))
                Return
            End If
            _commandText = ConcatTwo([Module].ur(Of String)(2697479482UI), DoubleToText(ObjectValToDouble(GetFocusedCellValue(LookupGridView, [Module].us(Of String)(4267935017UI)))))
            _dataAccess.ExecuteCommand(_commandText)
            DeleteGridRow(LookupGridView, GetFocusedRowHandle(LookupGridView))
            CancelEdit()
        End If
    End Sub

    ''' <summary>
    ''' F2 renames the focused column of the records grid, defaulting to its field name. An empty
    ''' reply changes nothing.
    ''' </summary>
    Private Sub OnDetailKeyDown(sender As Object, e As KeyEventArgs)
        If GetKeyCode(e) = Keys.F2 Then
            Dim caption As String = ShowInputBox([Module].us(Of String)(55556228UI), [Module].ut(Of String)(1024798810UI), GetColumnFieldName(GetFocusedColumn(_recordsGridView)), -1, -1)
            If caption <> "" Then SetColumnCaption(GetFocusedColumn(_recordsGridView), caption)
        End If
    End Sub

    ''' <summary>
    ''' When focus moves into the column with a particular Name, keystrokes are sent. Any exception
    ''' here is ignored.
    ''' </summary>
    Private Sub OnFocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs)
        Try
            If CompareStrings(GetColumnName(GetNewFocusedColumn(e)), [Module].uq(Of String)(3762447579UI), False) = 0 Then
                SendKeystrokes([Module].ut(Of String)(1995034742UI))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' If the focused row's key cell is not an empty string, a zero typed into the editor is
    ''' rejected. The user sees a message, the value cell is reset to 0, and focus returns to the
    ''' same row, the value column and the editor. If the key cell is empty, focus jumps to a column
    ''' in the product grid instead. The row handle is captured first so the same row can be
    ''' refocused after the message box.
    ''' </summary>
    Private Sub OnTextEditValidating(sender As Object, e As EventArgs)
        Try
            Dim rowHandle As Integer = GetFocusedRowHandle(_itemGridView)
            If AreObjectsNotEqual(GetRowCellValue5(_itemGridView, GetFocusedRowHandle(_itemGridView), [Module].ut(Of String)(167417966UI)), "", False) Then
                Dim editor As TextEdit = TryCast(sender, TextEdit)
                If StringValToDouble(GetControlText(editor)) = 0 Then
                    ShowMessageBox([Module].uq(Of String)(1016835258UI), MsgBoxStyle.Information, Nothing)
                    SetFocusedCellValue(_itemGridView, [Module].ut(Of String)(2581142542UI), 0)
                    SetFocusedRow(_itemGridView, rowHandle)
                    SetFocusedColumn(_itemGridView, _valueColumn)
                    SelectControl(editor)
                    FocusControl(editor)
                End If
            Else
                FocusGridView(ProductGridView)
                SetFocusedColumn(ProductGridView, GetGridColumns(ProductGridView).ColumnByName([Module].up(Of String)(3421160935UI)))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Focuses the lines quantity column of the item grid, then sends keystrokes.
    ''' </summary>
    Private Sub OnAddClick(sender As Object, e As EventArgs)
        SetFocusedColumn(_itemGridView, LinesQtyColumn)
        SendKeystrokes([Module].uq(Of String)(2035060024UI))
    End Sub

    ''' <summary>
    ''' Numbers the indicator cells from 1. Row handle 0 shows "1" and handle 4 shows "5". Cells
    ''' that are not row indicators keep their default text.
    ''' </summary>
    Private Sub OnRowIndicatorDraw(sender As Object, e As RowIndicatorCustomDrawEventArgs)
        If IsRowIndicator(GetIndicatorInfo(e)) Then
            SetIndicatorDisplayText(GetIndicatorInfo(e), IntegerToText(GetCustomDrawRowHandle(e) + 1))
        End If
    End Sub

    ''' <summary>
    ''' Each of the three edited handlers raises the shared flag that arms the next total
    ''' recomputation.
    ''' </summary>
    Private Sub OnFirstCellEdited(sender As Object, e As CellValueChangedEventArgs)
        _valueChanged = True
    End Sub

    Private Sub OnSecondCellEdited(sender As Object, e As CellValueChangedEventArgs)
        _valueChanged = True
    End Sub

    Private Sub OnThirdCellEdited(sender As Object, e As CellValueChangedEventArgs)
        _valueChanged = True
    End Sub

    ''' <summary>
    ''' When the total label reads above zero, the notice source is set and the notice form opens
    ''' modally. At zero or less nothing opens.
    ''' </summary>
    Private Sub OnFormShown2(sender As Object, e As EventArgs)
        If StringValToDouble(GetControlText(_totalLabel)) > 0 Then
            AppSettings.NoticeSource = [Module].ur(Of String)(1303436437UI)
            My.Forms.NoticeForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' F5 reloads the list of whichever combo box raised the key. Select Case True compares the
    ''' sender by reference. The secondary list is reloaded with an empty filter.
    ''' </summary>
    Private Sub OnFormKeyDown(sender As Object, e As KeyEventArgs)
        If GetKeyCode(e) = Keys.F5 Then
            Select Case True
                Case sender Is _primaryComboBox
                    LoadPrimaryList()
                Case sender Is CategoryComboBox
                    LoadCategoryList()
                Case sender Is _secondaryComboBox
                    LoadSecondaryList("")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Saving requires a nonzero total label value; otherwise a message is shown and nothing opens.
    ''' The entry form is made a child of the session form, shown, and its first field focused.
    ''' </summary>
    Private Sub OnSaveClick(sender As Object, e As EventArgs)
        If StringValToDouble(GetControlText(_totalLabel)) = 0 Then
            ShowMessage([Module].ur(Of String)(3764109899UI), [Module].ut(Of String)(3087768698UI))
            Return
        End If
        AppSettings.EntrySource = [Module].uq(Of String)(1707529996UI)
        SetMdiParent(My.Forms.EntryForm, My.Forms.SessionInfo)
        ShowControl(My.Forms.EntryForm)
        FocusControl(My.Forms.EntryForm.FirstField)
    End Sub

    ''' <summary>
    ''' Sets the customer source before showing the customer form, so the form can read it.
    ''' </summary>
    Private Sub OnCustomerOpen(sender As Object, e As EventArgs)
        AppSettings.CustomerSource = [Module].up(Of String)(2181611429UI)
        ShowFormDialog(My.Forms.CustomerForm)
    End Sub

    Private Sub OnNewValueProcessed(sender As Object, e As ProcessNewValueEventArgs)
    End Sub

    ''' <summary>
    ''' Only button index 1 reacts. Any open instance of the dialog is closed first. Lookup mode and
    ''' source are then set and the stored customer text is copied into the code box. After
    ''' ShowFormDialog returns, the lookup is refilled and then set to a scalar query result for the
    ''' current branch. Refilling first means the chosen value is already in the list.
    ''' </summary>
    Private Sub OnCustomerButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If GetButtonIndex(GetPressedButton(e)) = 1 Then
            CloseFormWindow(My.Forms.LabelSetB)
            AppSettings.IsLookupMode = True
            AppSettings.LookupSource = [Module].us(Of String)(3520344079UI)
            SetControlText(My.Forms.LabelSetB.CodeBox, _customerText)
            ShowFormDialog(My.Forms.LabelSetB)
            FocusControl(My.Forms.LabelSetB.NameBox)
            FillLookUpEditWide(_customerLookUp, [Module].ut(Of String)(1189821702UI), [Module].ur(Of String)(178164244UI))
            _commandText = ConcatTwo([Module].ut(Of String)(3163903989UI), IntegerToText(AppSettings.CurrentBranchId))
            SetEditValue(_customerLookUp, _dataAccess.ExecuteScalar(_commandText))
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the customer button for the class lookup, but it reacts to button index 2.
    ''' The fill query embeds the current branch id between two fixed texts.
    ''' </summary>
    Private Sub OnCategoryButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If GetButtonIndex(GetPressedButton(e)) = 2 Then
            CloseFormWindow(My.Forms.CodeForm)
            AppSettings.IsLookupMode = True
            AppSettings.LookupSource = [Module].up(Of String)(2817025809UI)
            SetControlText(My.Forms.CodeForm.CodeBox, _classText)
            ShowFormDialog(My.Forms.CodeForm)
            FocusControl(My.Forms.CodeForm.NameBox)
            FillLookUpEditConditional(_classLookUp, ConcatThree([Module].up(Of String)(2225080343UI), IntegerToText(AppSettings.CurrentBranchId), [Module].ut(Of String)(2375263570UI)), [Module].uq(Of String)(3933504925UI))
            _commandText = ConcatTwo([Module].us(Of String)(692862463UI), IntegerToText(AppSettings.CurrentBranchId))
            SetEditValue(_classLookUp, _dataAccess.ExecuteScalar(_commandText))
        End If
    End Sub

    ''' <summary>
    ''' Group lookup version of the same sequence, also on button index 2, seeded from _groupText.
    ''' </summary>
    Private Sub OnGroupButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If GetButtonIndex(GetPressedButton(e)) = 2 Then
            CloseFormWindow(My.Forms.CodeForm)
            AppSettings.IsLookupMode = True
            AppSettings.LookupSource = [Module].ut(Of String)(3095189895UI)
            SetControlText(My.Forms.CodeForm.CodeBox, _groupText)
            ShowFormDialog(My.Forms.CodeForm)
            FocusControl(My.Forms.CodeForm.NameBox)
            FillLookUpEditConditional(_groupLookUp, ConcatThree([Module].us(Of String)(241138712UI), IntegerToText(AppSettings.CurrentBranchId), [Module].ur(Of String)(164252420UI)), [Module].up(Of String)(1486134683UI))
            _commandText = ConcatTwo([Module].ut(Of String)(939354109UI), IntegerToText(AppSettings.CurrentBranchId))
            SetEditValue(_groupLookUp, _dataAccess.ExecuteScalar(_commandText))
        End If
    End Sub

    ''' <summary>
    ''' Reacts to button index 1, seeds the dialog with _unitText, and refills and reselects
    ''' _categoryLookUp.
    ''' </summary>
    Private Sub OnUnitButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If GetButtonIndex(GetPressedButton(e)) = 1 Then
            CloseFormWindow(My.Forms.CodeForm)
            AppSettings.IsLookupMode = True
            AppSettings.LookupSource = [Module].ur(Of String)(2817066282UI)
            SetControlText(My.Forms.CodeForm.CodeBox, _unitText)
            ShowFormDialog(My.Forms.CodeForm)
            FocusControl(My.Forms.CodeForm.NameBox)
            FillLookUpEditConditional(_categoryLookUp, ConcatThree([Module].us(Of String)(241138712UI), IntegerToText(AppSettings.CurrentBranchId), [Module].uq(Of String)(1155125908UI)), [Module].uq(Of String)(3287558707UI))
            _commandText = ConcatTwo([Module].us(Of String)(692862463UI), IntegerToText(AppSettings.CurrentBranchId))
            SetEditValue(_categoryLookUp, _dataAccess.ExecuteScalar(_commandText))
        End If
    End Sub

    ''' <summary>
    ''' Item lookup version, on button index 1, using FillLookUpEdit rather than the conditional or
    ''' wide variants.
    ''' </summary>
    Private Sub OnItemButtonPressed(sender As Object, e As ButtonPressedEventArgs)
        If GetButtonIndex(GetPressedButton(e)) = 1 Then
            CloseFormWindow(My.Forms.LabelSetD)
            AppSettings.IsLookupMode = True
            AppSettings.LookupSource = [Module].us(Of String)(2613475667UI)
            SetControlText(My.Forms.LabelSetD.CodeBox, _itemText)
            ShowFormDialog(My.Forms.LabelSetD)
            FocusControl(My.Forms.LabelSetD.NameBox)
            FillLookUpEdit(_itemLookUp, ConcatThree([Module].ur(Of String)(927908076UI), IntegerToText(AppSettings.CurrentBranchId), [Module].ur(Of String)(164252420UI)), [Module].uq(Of String)(1890925600UI))
            _commandText = ConcatTwo([Module].uq(Of String)(2436951263UI), IntegerToText(AppSettings.CurrentBranchId))
            SetEditValue(_itemLookUp, _dataAccess.ExecuteScalar(_commandText))
        End If
    End Sub

    ''' <summary>
    ''' Proceeds only when exactly one records row is selected and its focused cell equals the total
    ''' label's numeric value. A query result of 0 offers to open the approval form as a new entry.
    ''' A result of 1 or more shows an information message. Any other result does nothing.
    ''' </summary>
    Private Sub OnAmountChanged(sender As Object, e As EventArgs)
        If GetSelectedRowsCount(_recordsGridView) <> 1 OrElse Not AreObjectsEqual(GetFocusedCellValue(_recordsGridView, [Module].ut(Of String)(2644209551UI)), StringValToDouble(GetControlText(_totalLabel)), False) Then
            Return
        End If
        _commandText = ConcatTwo([Module].us(Of String)(3342216779UI), DoubleToText(StringValToDouble(GetControlText(_totalLabel))))
        Dim result As Object = _dataAccess.ExecuteScalar(_commandText)
        If AreObjectsEqual(result, 0, False) Then
            If ShowMessageBox([Module].ut(Of String)(325256640UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                AppSettings.IsNewEntry = True
                AppSettings.ApprovalSource = [Module].ut(Of String)(321550430UI)
                ShowFormDialog(My.Forms.ApprovalForm)
                Return
            End If
        ElseIf IsObjectGreaterOrEqual(result, 1, False) Then
            ShowMessageBox([Module].us(Of String)(909422769UI), MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same single-row guard as OnAmountChanged. A status of 0 shows a message, and a
    ''' status that is not above zero stops silently. Next, an existence query built from the row's
    ''' id and the total must return 0 or less. A non-null cell then triggers a notice and a
    ''' question before the approval form opens for an existing entry. A null cell opens it directly
    ''' with a different source.
    ''' </summary>
    Private Sub OnDeleteRowClick(sender As Object, e As EventArgs)
        If GetSelectedRowsCount(_recordsGridView) <> 1 OrElse Not AreObjectsEqual(GetFocusedCellValue(_recordsGridView, [Module].up(Of String)(1095008226UI)), StringValToDouble(GetControlText(_totalLabel)), False) Then
            Return
        End If
        Dim status As Object = GetFocusedCellValue(_recordsGridView, [Module].ur(Of String)(1614449643UI))
        If AreObjectsEqual(status, 0, False) Then
            ShowMessageBox([Module].up(Of String)(1967891425UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        If Not IsObjectGreater(status, 0, False) Then
            Return
        End If
        ' ConcatenateObjects joins the fixed texts with the cell value and the total. The result
        ' is converted to text as the query.
        _commandText = ObjectToText(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects([Module].ur(Of String)(632211759UI), GetFocusedCellValue(_recordsGridView, [Module].us(Of String)(3377842239UI))), [Module].uq(Of String)(2012538626UI)), StringValToDouble(GetControlText(_totalLabel))))
        If IsObjectGreater(_dataAccess.ExecuteScalar(_commandText), 0, False) Then
            ShowMessageBox([Module].ur(Of String)(2727376182UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        If Not IsNullValue(GetFocusedCellValue(_recordsGridView, [Module].ut(Of String)(2570164344UI))) Then
            ShowMessageBox([Module].us(Of String)(1822696682UI), MsgBoxStyle.Information, Nothing)
            If ShowMessageBox([Module].up(Of String)(2040250159UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                AppSettings.IsNewEntry = False
                AppSettings.ApprovalSource = [Module].ut(Of String)(321550430UI)
                ShowFormDialog(My.Forms.ApprovalForm)
                Return
            End If
        Else
            AppSettings.IsNewEntry = False
            AppSettings.ApprovalSource = [Module].ur(Of String)(147115920UI)
            ShowFormDialog(My.Forms.ApprovalForm)
        End If
    End Sub

    ''' <summary>
    ''' A query keyed on the total must return 0 to proceed, and above 0 shows a message. The
    ''' selected customer must also make a second query return exactly 1. A count is then fetched
    ''' and shown in the confirmation text. For example, a count of 3 shows fixed text, "3", fixed
    ''' text. A Yes runs a command carrying that count and the total.
    ''' </summary>
    Private Sub OnApplyClick(sender As Object, e As EventArgs)
        _commandText = ConcatTwo([Module].ur(Of String)(282157791UI), DoubleToText(StringValToDouble(GetControlText(_totalLabel))))
        Dim result As Object = _dataAccess.ExecuteScalar(_commandText)
        If AreObjectsEqual(result, 0, False) Then
            _commandText = ObjectToText(ConcatenateObjects(ConcatenateObjects([Module].ut(Of String)(1089631154UI), GetEditValue(_customerLookUp)), [Module].us(Of String)(3912837503UI)))
            If AreObjectsEqual(_dataAccess.ExecuteScalar(_commandText), 1, False) Then
                _commandText = ObjectToText(ConcatenateObjects(ConcatenateObjects([Module].us(Of String)(170678201UI), GetEditValue(_customerLookUp)), [Module].us(Of String)(2963938130UI)))
                Dim count As Integer = ObjectToInteger(_dataAccess.ExecuteScalar(_commandText))
                If ShowMessageBox(ConcatThree([Module].ut(Of String)(4043232452UI), IntegerToText(count), [Module].ut(Of String)(1629516653UI)), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                    _commandText = ConcatFour([Module].uq(Of String)(3571782465UI), IntegerToText(count), [Module].ur(Of String)(1134351923UI), DoubleToText(StringValToDouble(GetControlText(_totalLabel))))
                    _dataAccess.ExecuteCommand(_commandText)
                    Return
                End If
            End If
        ElseIf IsObjectGreater(result, 0, False) Then
            ShowMessageBox([Module].uq(Of String)(2290019268UI), MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Sets the report source, makes the report form a child of the session form, and shows it.
    ''' </summary>
    Private Sub OnReportClick(sender As Object, e As EventArgs)
        AppSettings.ReportSource = [Module].uq(Of String)(2561896511UI)
        SetMdiParent(My.Forms.ReportForm, My.Forms.SessionInfo)
        ShowControl(My.Forms.ReportForm)
    End Sub

    ''' <summary>
    ''' Prompts for a new caption for the item grid's focused column. An empty reply leaves the
    ''' caption as it is.
    ''' </summary>
    Private Sub OnPreviewClick(sender As Object, e As EventArgs)
        Dim caption As String = ShowInputBox([Module].up(Of String)(4246882763UI), [Module].uq(Of String)(1675351852UI), GetColumnFieldName(GetFocusedColumn(_itemGridView)), -1, -1)
        If caption <> "" Then SetColumnCaption(GetFocusedColumn(_itemGridView), caption)
    End Sub

    ''' <summary>
    ''' Filtering applies only when the uppercased input mode differs from one fixed value.
    ''' Characters other than Backspace that AppSettings.IsAllowedKey rejects are cancelled.
    ''' </summary>
    Private Sub OnKeyPressFilter(sender As Object, e As KeyPressEventArgs)
        If CompareStrings(ToUpperText(AppSettings.InputMode), [Module].up(Of String)(3393519186UI), False) <> 0 Then
            ' And is bitwise here: True converts to -1, so the expression equals the rounded
            ' filter value when Enter is pressed and 0 otherwise. A filter of "12" sends
            ' keystrokes. A filter of "0.4" rounds to 0 and sends nothing.
            If (GetPressedKeyChar(e) = ChrW(13) And CLng(StringValToDouble(GetControlText(_filterTextBox)))) <> 0 Then
                SendKeystrokes([Module].ur(Of String)(224990171UI))
            End If
            If GetPressedKeyChar(e) <> ChrW(8) AndAlso Not AppSettings.IsAllowedKey(GetCharCode(GetPressedKeyChar(e))) Then
                ' Replacing the character with ChrW(0) suppresses it, so the text box never
                ' receives it.
                SetPressedKeyChar(e, ChrW(0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the flag cell is True, the target cell gets the difference of two columns formatted
    ''' with a fixed pattern. For example, 50 minus 8 stores 42 in that format. Errors leave the
    ''' cell untouched.
    ''' </summary>
    Private Sub OnDiscountCalc(sender As Object, e As EventArgs)
        Try
            If AreObjectsEqual(GetFocusedCellValue(_itemGridView, [Module].uq(Of String)(2268629330UI)), True, False) Then
                SetFocusedCellValue(_itemGridView, [Module].up(Of String)(3928221748UI), FormatValue(ObjectValToDouble(GetFocusedCellValue(_itemGridView, [Module].us(Of String)(2930753539UI))) - ObjectValToDouble(GetFocusedCellValue(_itemGridView, [Module].ut(Of String)(4082051110UI))), [Module].ut(Of String)(289933544UI)))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as OnDiscountCalc with different flag, source and target columns. It subtracts the
    ''' same column as the discount calculation.
    ''' </summary>
    Private Sub OnTaxCalc(sender As Object, e As EventArgs)
        Try
            If AreObjectsEqual(GetFocusedCellValue(_itemGridView, [Module].ur(Of String)(3937685811UI)), True, False) Then
                SetFocusedCellValue(_itemGridView, [Module].ur(Of String)(4204015233UI), FormatValue(ObjectValToDouble(GetFocusedCellValue(_itemGridView, [Module].up(Of String)(1050921746UI))) - ObjectValToDouble(GetFocusedCellValue(_itemGridView, [Module].ut(Of String)(4082051110UI))), [Module].up(Of String)(2413454263UI)))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a query from the trimmed key lookup text, the start and end dates in
    ''' AppSettings.DateFormat, and the current branch id. The scalar result is shown as text in
    ''' _codeTextBox. The close itself is never cancelled here.
    ''' </summary>
    Private Sub OnFormClosing2(sender As Object, e As CancelEventArgs)
        _commandText = ConcatStrings(New String() {[Module].uq(Of String)(2458403359UI), TrimText(GetControlText(_keyLookUp)), [Module].up(Of String)(1493894673UI), FormatValue(AppSettings.StartDate, AppSettings.DateFormat), [Module].us(Of String)(1398953575UI), FormatValue(AppSettings.EndDate, AppSettings.DateFormat), [Module].uq(Of String)(3655970382UI), IntegerToText(AppSettings.CurrentBranchId)})
        SetControlText(_codeTextBox, ObjectToText(_dataAccess.ExecuteScalar(_commandText)))
    End Sub

    ''' <summary>
    ''' The shared helpers from here on each forward to a single framework member and add no checks
    ''' of their own, so their behaviour on bad input is the framework's.
    ''' </summary>
    Friend Shared Sub AddShownHandler(form As System.Windows.Forms.Form, handler As EventHandler)
        AddHandler form.Shown, handler
    End Sub

    Friend Shared Sub AddLoadHandler(form As System.Windows.Forms.Form, handler As EventHandler)
        AddHandler form.Load, handler
    End Sub

    Friend Shared Function CreateDataSet() As DataSet
        Return New DataSet()
    End Function

    Friend Shared Sub DisposeComponent(component As IDisposable)
        component.Dispose()
    End Sub

    Friend Shared Function CreateContainer() As System.ComponentModel.Container
        Return New System.ComponentModel.Container()
    End Function

    Friend Shared Function CreateGridLevelNode() As GridLevelNode
        Return New GridLevelNode()
    End Function

    Friend Shared Function CreateButtonImageOptions() As EditorButtonImageOptions
        Return New EditorButtonImageOptions()
    End Function

    Friend Shared Function GetTypeFromHandle(handle As RuntimeTypeHandle) As Type
        Return Type.GetTypeFromHandle(handle)
    End Function

    Friend Shared Function CreateResourceManager(resourceType As Type) As ComponentResourceManager
        Return New ComponentResourceManager(resourceType)
    End Function

    Friend Shared Function CreateGroupBox() As System.Windows.Forms.GroupBox
        Return New System.Windows.Forms.GroupBox()
    End Function

    Friend Shared Function CreateLabel() As System.Windows.Forms.Label
        Return New System.Windows.Forms.Label()
    End Function

    Friend Shared Function CreateLookUpEdit() As LookUpEdit
        Return New LookUpEdit()
    End Function

    Friend Shared Function CreateGridControl() As GridControl
        Return New GridControl()
    End Function

    Friend Shared Function CreateContextMenu(container As IContainer) As System.Windows.Forms.ContextMenuStrip
        Return New System.Windows.Forms.ContextMenuStrip(container)
    End Function

    Friend Shared Function CreateMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return New System.Windows.Forms.ToolStripMenuItem()
    End Function

    Friend Shared Function CreateGridView() As GridView
        Return New GridView()
    End Function

    Friend Shared Function CreateGridColumn() As GridColumn
        Return New GridColumn()
    End Function

    Friend Shared Function CreateSearchLookUpEdit() As RepositoryItemSearchLookUpEdit
        Return New RepositoryItemSearchLookUpEdit()
    End Function

    Friend Shared Function CreateTextEdit() As RepositoryItemTextEdit
        Return New RepositoryItemTextEdit()
    End Function

    Friend Shared Function CreateButtonEdit() As RepositoryItemButtonEdit
        Return New RepositoryItemButtonEdit()
    End Function

    Friend Shared Function CreateCheckEdit() As RepositoryItemCheckEdit
        Return New RepositoryItemCheckEdit()
    End Function

    Friend Shared Function CreatePanel() As System.Windows.Forms.Panel
        Return New System.Windows.Forms.Panel()
    End Function

    Friend Shared Function CreateButton() As System.Windows.Forms.Button
        Return New System.Windows.Forms.Button()
    End Function

    Friend Shared Function CreateTextBox() As System.Windows.Forms.TextBox
        Return New System.Windows.Forms.TextBox()
    End Function

    Friend Shared Function CreateComboBox() As System.Windows.Forms.ComboBox
        Return New System.Windows.Forms.ComboBox()
    End Function

    Friend Shared Function CreateDateTimePicker() As System.Windows.Forms.DateTimePicker
        Return New System.Windows.Forms.DateTimePicker()
    End Function

    Friend Shared Function CreateCheckBox() As System.Windows.Forms.CheckBox
        Return New System.Windows.Forms.CheckBox()
    End Function

    Friend Shared Function CreateOpenFileDialog() As System.Windows.Forms.OpenFileDialog
        Return New System.Windows.Forms.OpenFileDialog()
    End Function

    Friend Shared Function CreateScrollableControl() As XtraScrollableControl
        Return New XtraScrollableControl()
    End Function

    Friend Shared Function CreateSplitContainer() As SplitContainerControl
        Return New SplitContainerControl()
    End Function

    ''' <summary>
    ''' Behaves exactly like PauseControlLayout below. Both call SuspendLayout.
    ''' </summary>
    Friend Shared Sub SuspendControlLayout(control As System.Windows.Forms.Control)
        control.SuspendLayout()
    End Sub

    Friend Shared Function GetLookUpProperties(editor As LookUpEdit) As RepositoryItemLookUpEdit
        Return editor.Properties
    End Function

    Friend Shared Sub BeginInitialize(component As ISupportInitialize)
        component.BeginInit()
    End Sub

    Friend Shared Sub PauseControlLayout(control As System.Windows.Forms.Control)
        control.SuspendLayout()
    End Sub

    Friend Shared Sub SetAnchor(control As System.Windows.Forms.Control, anchor As AnchorStyles)
        control.Anchor = anchor
    End Sub

    Friend Shared Function GetControls(control As System.Windows.Forms.Control) As System.Windows.Forms.Control.ControlCollection
        Return control.Controls
    End Function

    Friend Shared Sub AddControl(controls As System.Windows.Forms.Control.ControlCollection, control As System.Windows.Forms.Control)
        controls.Add(control)
    End Sub

    ''' <summary>
    ''' The last argument is the GDI character set passed to the Font constructor.
    ''' </summary>
    Friend Shared Function CreateFont(familyName As String, emSize As Single, style As FontStyle, unit As GraphicsUnit, charSet As Byte) As System.Drawing.Font
        Return New System.Drawing.Font(familyName, emSize, style, unit, charSet)
    End Function

    Friend Shared Sub SetFont(control As System.Windows.Forms.Control, font As System.Drawing.Font)
        control.Font = font
    End Sub

    ''' <summary>
    ''' String.Concat treats Nothing elements as empty strings, so a missing part leaves no gap
    ''' marker.
    ''' </summary>
    Friend Shared Function ConcatStrings(parts As String()) As String
        Return String.Concat(parts)
    End Function

    Friend Shared Function CreateDataTable() As DataTable
        Return New DataTable()
    End Function

    Friend Shared Function GetColumns(table As DataTable) As DataColumnCollection
        Return table.Columns
    End Function

    ''' <summary>
    ''' Returns the created column. A name already present in the collection makes Add throw.
    ''' </summary>
    Friend Shared Function AddColumn(columns As DataColumnCollection, columnName As String, columnType As Type) As DataColumn
        Return columns.Add(columnName, columnType)
    End Function

    Friend Shared Function GetRows(table As DataTable) As DataRowCollection
        Return table.Rows
    End Function

    ''' <summary>
    ''' The values fill columns in order. Columns without a value take their defaults, which is how
    ''' an empty array yields a default row.
    ''' </summary>
    Friend Shared Function AddRow(rows As DataRowCollection, values As Object()) As DataRow
        Return rows.Add(values)
    End Function

    Friend Shared Sub SetDataSource(grid As GridControl, source As Object)
        grid.DataSource = source
    End Sub

    Friend Shared Function GetGridColumns(view As ColumnView) As GridColumnCollection
        Return view.Columns
    End Function

    ''' <summary>
    ''' Looks a column up by field name, which is not necessarily the same as its Name property
    ''' compared elsewhere.
    ''' </summary>
    Friend Shared Function GetGridColumnByName(columns As GridColumnCollection, fieldName As String) As GridColumn
        Return columns(fieldName)
    End Function

    Friend Shared Sub SetColumnVisible(column As GridColumn, visible As Boolean)
        column.Visible = visible
    End Sub

    Friend Shared Sub SetColumnCaption(column As GridColumn, caption As String)
        column.Caption = caption
    End Sub

    Friend Shared Function GetOptionsView(view As GridView) As GridOptionsView
        Return view.OptionsView
    End Function

    Friend Shared Sub SetColumnAutoWidth(options As GridOptionsView, autoWidth As Boolean)
        options.ColumnAutoWidth = autoWidth
    End Sub

    ''' <summary>
    ''' Focusing a row handle moves the view's current row. Handle 0 is the first visible data row.
    ''' </summary>
    Friend Shared Sub SetFocusedRow(view As ColumnView, rowHandle As Integer)
        view.FocusedRowHandle = rowHandle
    End Sub

    Friend Shared Sub SetDefaultValue(column As DataColumn, value As Object)
        column.DefaultValue = value
    End Sub

    Friend Shared Function GetTables(dataSet As DataSet) As DataTableCollection
        Return dataSet.Tables
    End Function

    ''' <summary>
    ''' Throws for an index outside the table collection, such as index 0 on an empty DataSet.
    ''' </summary>
    Friend Shared Function GetTableAt(tables As DataTableCollection, index As Integer) As DataTable
        Return tables(index)
    End Function

    ''' <summary>
    ''' Returns the rows that match a DataTable filter expression, in an array that is empty when
    ''' nothing matches.
    ''' </summary>
    Friend Shared Function SelectRows(table As DataTable, filter As String) As DataRow()
        Return table.Select(filter)
    End Function

    Friend Shared Function GetRowValue(row As DataRow, columnName As String) As Object
        Return row(columnName)
    End Function

    ''' <summary>
    ''' CDbl throws on DBNull or non-numeric text, unlike the tolerant ObjectValToDouble used in the
    ''' handlers.
    ''' </summary>
    Friend Shared Function ToDouble(value As Object) As Double
        Return CDbl(value)
    End Function

    Friend Shared Function GetCellAppearance(column As GridColumn) As AppearanceObjectEx
        Return column.AppearanceCell
    End Function

    Friend Shared Function GetTextOptions(appearance As AppearanceObject) As TextOptions
        Return appearance.TextOptions
    End Function

    Friend Shared Sub SetHorizontalAlignment(options As TextOptions, alignment As HorzAlignment)
        options.HAlignment = alignment
    End Sub

    Friend Shared Sub ClearDataSet(dataSet As DataSet)
        dataSet.Clear()
    End Sub

    Friend Shared Function GetComboItems(comboBox As System.Windows.Forms.ComboBox) As System.Windows.Forms.ComboBox.ObjectCollection
        Return comboBox.Items
    End Function

    Friend Shared Sub ClearComboItems(items As System.Windows.Forms.ComboBox.ObjectCollection)
        items.Clear()
    End Sub

    Friend Shared Function AddComboItem(items As System.Windows.Forms.ComboBox.ObjectCollection, item As Object) As Integer
        Return items.Add(item)
    End Function

    ''' <summary>
    ''' InternalDataCollectionBase is the base of row, column and table collections, so one helper
    ''' counts all three.
    ''' </summary>
    Friend Shared Function GetCount(collection As InternalDataCollectionBase) As Integer
        Return collection.Count
    End Function

    ''' <summary>
    ''' Index 1 on a table with fewer than two rows throws, which the prefill in OnGridKeyDown2
    ''' relies on not happening.
    ''' </summary>
    Friend Shared Function GetRowAt(rows As DataRowCollection, index As Integer) As DataRow
        Return rows(index)
    End Function

    Friend Shared Function GetRowItem(row As DataRow, index As Integer) As Object
        Return row(index)
    End Function

    ''' <summary>
    ''' Returns its argument unchanged.
    ''' </summary>
    Friend Shared Function GetObjectValue(value As Object) As Object
        Return value
    End Function

    ''' <summary>
    ''' MarshalByValueComponent is the base of DataSet, DataTable and DataColumn, so this disposes
    ''' any of them.
    ''' </summary>
    Friend Shared Sub DisposeComponentBase(component As MarshalByValueComponent)
        component.Dispose()
    End Sub

    ''' <summary>
    ''' The default view reflects the table's current rows and is the same view object each time for
    ''' a given table.
    ''' </summary>
    Friend Shared Function GetDefaultView(table As DataTable) As DataView
        Return table.DefaultView
    End Function
End Class
