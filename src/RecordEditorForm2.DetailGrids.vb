' Builds the column layouts of two data-bound DevExpress grids, then retitles and shows or hides
' some of their columns according to two combo box selections. BuildPrimaryGrid and
' BuildSecondaryGrid follow the same sequence. Each creates a fresh table in a form field, adds
' its columns and binds it to a grid control. Each then sets visibility, captions, and edit and
' focus options on columns that it looks up by name through a grid view. ApplyModeSelection reads
' ActionCombo2 and then ActionCombo, and adjusts columns in the same two views, ListGridView and
' DetailGrid, that the build methods configure.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class RecordEditorForm2
    Inherits Form

    ''' <summary>
    ''' Replaces _detailTable with a new table on every call, so a second call drops the earlier
    ''' table and its rows before rebinding. All 21 columns are added before BindGrid, so the grid
    ''' is bound to the complete schema in one step.
    ''' </summary>
    Public Sub BuildPrimaryGrid()
        _detailTable = CreateDataTable()
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        AddColumn(GetColumns(_detailTable), "")
        ' Binding comes between building the schema and setting up the columns. The lookups below
        ' therefore run against the table just bound. Column settings go through ListGridView
        ' rather than through PrimaryGrid itself.
        BindGrid(PrimaryGrid, _detailTable)

        ' Ten columns are hidden by name. The other columns of the 21 keep whatever visibility the
        ' binding gave them.
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)

        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")

        ' Of these ten columns, only the first is set editable and the other nine are set
        ' read-only. Columns not listed here keep whatever edit option they already had.
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), True)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)

        ' Focus follows the same split as editing. The one column set editable is also the only
        ' one of these ten that can take focus, so moving through them stops on that column alone.
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), True)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(ListGridView), "")), False)
    End Sub

    ''' <summary>
    ''' Mirrors BuildPrimaryGrid for the second grid. _gridTable is recreated on each call, given 21
    ''' columns and bound to SecondaryGrid, and its column settings are applied through DetailGrid.
    ''' </summary>
    Public Sub BuildSecondaryGrid()
        _gridTable = CreateDataTable()
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        AddColumn(GetColumns(_gridTable), "")
        ' As in the primary grid, the lookups below follow the binding so they address columns of
        ' the table just created.
        BindGrid(SecondaryGrid, _gridTable)

        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
        SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)

        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
        SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")

        ' Unlike the primary grid, every one of these ten columns is set non-editable here.
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowEdit(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)

        ' All ten columns are also made unfocusable. Together with the line above, none of the
        ' listed columns in this grid accepts input or focus.
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
        SetAllowFocus(GetColumnOptions(GetGridColumn(GetGridColumns(DetailGrid), "")), False)
    End Sub

    ''' <summary>
    ''' Changes only the columns each branch names and never restores the others, so the result
    ''' depends on earlier calls. For example, moving from a branch that hid a column to one that
    ''' does not mention it leaves that column hidden. If the ActionCombo2 text matches none of the
    ''' six values checked, nothing changes. The same holds if the ActionCombo text matches no mode
    ''' within the chosen group.
    ''' </summary>
    Public Sub ApplyModeSelection()
        Dim actionText As String = GetControlText(ActionCombo2)
        Dim modeText As String

        ' OrElse stops at the first comparison that matches, and this group is tested before the
        ' second. A value present in both groups would therefore always take this branch. Example:
        ' if the second comparison matches, the third is skipped and ActionCombo is read next.
        If IsTextEqual(actionText, "") OrElse IsTextEqual(actionText, "") OrElse IsTextEqual(actionText, "") Then
            ' ActionCombo is read only after ActionCombo2 has selected a group, so its text
            ' matters only when one of the six values matched.
            modeText = GetControlText(ActionCombo)
            If IsTextEqual(modeText, "") Then
                ' Each mode branch pairs its ListGridView changes with the same pattern on
                ' DetailGrid. Here that is three captions per view, then two columns shown and one
                ' hidden per view.
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
            ElseIf IsTextEqual(modeText, "") Then
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), True)
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
            ElseIf IsTextEqual(modeText, "") Then
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
            End If
        ElseIf IsTextEqual(actionText, "") OrElse IsTextEqual(actionText, "") OrElse IsTextEqual(actionText, "") Then
            modeText = GetControlText(ActionCombo)
            ' Same shape as the first group's first mode: three captions per view, two columns
            ' shown and one hidden per view.
            If IsTextEqual(modeText, "") Then
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
            ElseIf IsTextEqual(modeText, "") OrElse IsTextEqual(modeText, "") Then
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(ListGridView), ""), True)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), False)
                SetColumnVisible(GetGridColumn(GetGridColumns(DetailGrid), ""), True)
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(ListGridView), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
                SetColumnCaption(GetGridColumn(GetGridColumns(DetailGrid), ""), "")
            End If
        End If
    End Sub

End Class
