' Shows four DevExpress grids of figures for a date period chosen in two pickers, and exports them
' together to one Excel workbook. The Load handler only seeds the pickers from AppSettings.
' RefreshButton_Click runs the four loaders in a fixed order and then restores each grid's saved
' layout, all behind a wait form. Each loader clears its grid's columns, builds query text around
' the two formatted dates, and fills a new DataSet through the shared BS_Exportar_excel object; it
' then binds either that result or a table copied from it, and the main and bottom loaders also
' run per-row scalar lookups. Key, menu and RowCellStyle handlers let the user rename captions
' with F2, save a grid's layout and see chosen columns tinted by field name.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraSplashScreen

Public Class ReportForm13
    ''' <summary>
    ''' One DataAccess3 instance serves the four loaders for the whole life of the form. Every
    ''' FillDataSet and GetScalar call in this class goes through it.
    ''' </summary>
    Dim BS_Exportar_excel As New DataAccess3
    ''' <summary>
    ''' Scratch text for the query being built. Each loader overwrites it right before each
    ''' FillDataSet or GetScalar call, so its value only matters between that assignment and the
    ''' call that follows.
    ''' </summary>
    Dim Consulta_sql As String

    ''' <summary>
    ''' The grids stay empty until RefreshButton is used. Giving that button the initial focus lets
    ''' the user start the first load from the keyboard without tabbing to it.
    ''' </summary>
    Private Sub ReportForm13_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StartDatePicker.Value = AppSettings.PeriodStart
        EndDatePicker.Value = AppSettings.PeriodEnd
        Me.ActiveControl = RefreshButton
    End Sub

    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        ' The wait form covers all four loads and the layout restores. CloseForm is in a
        ' Finally block, so it runs even when a step before it fails.
        SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
        Try

        ' The loaders must run before the layout restores. Each loader clears its grid's columns
        ' and rebinds, which rebuilds the columns and would discard a layout applied earlier.
        LoadMainGrid()
        LoadSecondaryGrid()
        LoadSideGrid()
        LoadBottomGrid()
        AppSettings.LoadGridLayout(MainGridView, "layout_principal")
        AppSettings.LoadGridLayout(SecondaryGridView, "layout_secundaria")
        AppSettings.LoadGridLayout(SideGridView, "layout_lateral")
        AppSettings.LoadGridLayout(BottomGridView, "layout_inferior")
        Finally
            SplashScreenManager.CloseForm()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the main grid in two passes. First one period query is bound as the grid's rows.
    ''' Then, for each row, eight scalar lookups are written into campo_10 through campo_17 of that
    ''' same row. Hidden columns, captions, footer sums and column widths are set afterwards.
    ''' </summary>
    Public Sub LoadMainGrid()
        Dim ds_principal As DataSet = New DataSet
        ' Clearing the columns before binding makes the grid regenerate them from the new table.
        ' The captions and Summary.Add calls below therefore land on fresh columns on each refresh
        ' instead of stacking on the previous ones.
        MainGridView.Columns.Clear()
        ' The start date goes before the "sql_periodo" piece and the end date after it. Both are
        ' turned into text with AppSettings.formato_data, so the date format the query text gets
        ' depends entirely on that setting.
        Consulta_sql = "sql_principal_1" & Format(StartDatePicker.Value, AppSettings.formato_data) & "sql_periodo" & Format(EndDatePicker.Value, AppSettings.formato_data) & "sql_principal_2"
        ' The code below reads Tables(0) without checking it. If FillDataSet leaves the DataSet
        ' without a table, that index throws, and the Finally in RefreshButton_Click still closes
        ' the wait form.
        BS_Exportar_excel.FillDataSet(Consulta_sql, ds_principal)
        ' Binding the DefaultView means the grid rows are backed by that table's rows. The
        ' SetRowCellValue calls in the loop below therefore write into the bound data, and the
        ' footer sums over those columns include them.
        MainGrid.DataSource = ds_principal.Tables(0).DefaultView

        ' With no rows, RowCount - 1 is -1 and the loop body never runs. Otherwise each row costs
        ' eight GetScalar round trips, so 50 rows make 400 calls.
        For z = 0 To MainGridView.RowCount - 1
            ' Each lookup pairs two cells of the current row: campo_1 with campo_2 for campo_10,
            ' and campo_8 with campo_9 for campo_17. campo_1 feeds four of the eight lookups, and
            ' campo_4, campo_7 and campo_8 feed two each.
            Consulta_sql = "sql_linha_a" & MainGridView.GetRowCellValue(z, "campo_1") & "sql_linha_b" & MainGridView.GetRowCellValue(z, "campo_2") & "" & "sql_linha_c"
            MainGridView.SetRowCellValue(z, "campo_10", BS_Exportar_excel.GetScalar(Consulta_sql))

            Consulta_sql = "sql_linha_a" & MainGridView.GetRowCellValue(z, "campo_3") & "sql_linha_d" & MainGridView.GetRowCellValue(z, "campo_4") & "" & "sql_linha_e"
            MainGridView.SetRowCellValue(z, "campo_11", BS_Exportar_excel.GetScalar(Consulta_sql))

            Consulta_sql = "sql_linha_f" & MainGridView.GetRowCellValue(z, "campo_5") & "sql_linha_g" & MainGridView.GetRowCellValue(z, "campo_6") & "" & "sql_linha_h"
            MainGridView.SetRowCellValue(z, "campo_12", BS_Exportar_excel.GetScalar(Consulta_sql))

            Consulta_sql = "sql_linha_f" & MainGridView.GetRowCellValue(z, "campo_1") & "sql_linha_d" & MainGridView.GetRowCellValue(z, "campo_7") & "" & "sql_linha_i"
            MainGridView.SetRowCellValue(z, "campo_13", BS_Exportar_excel.GetScalar(Consulta_sql))

            Consulta_sql = "sql_linha_j" & MainGridView.GetRowCellValue(z, "campo_8") & "sql_linha_k" & MainGridView.GetRowCellValue(z, "campo_4") & "" & "sql_linha_l"
            MainGridView.SetRowCellValue(z, "campo_14", BS_Exportar_excel.GetScalar(Consulta_sql))

            Consulta_sql = "sql_linha_m" & MainGridView.GetRowCellValue(z, "campo_1") & "sql_linha_g" & MainGridView.GetRowCellValue(z, "campo_7") & "" & "sql_linha_n"
            MainGridView.SetRowCellValue(z, "campo_15", BS_Exportar_excel.GetScalar(Consulta_sql))

            Consulta_sql = "sql_linha_o" & MainGridView.GetRowCellValue(z, "campo_1") & "sql_linha_g" & MainGridView.GetRowCellValue(z, "campo_2") & "" & "sql_linha_l"
            MainGridView.SetRowCellValue(z, "campo_16", BS_Exportar_excel.GetScalar(Consulta_sql))

            Consulta_sql = "sql_linha_p" & MainGridView.GetRowCellValue(z, "campo_8") & "sql_linha_k" & MainGridView.GetRowCellValue(z, "campo_9") & "" & "sql_linha_n"
            MainGridView.SetRowCellValue(z, "campo_17", BS_Exportar_excel.GetScalar(Consulta_sql))
        Next

        ' campo_3 and campo_9 are hidden only after the loop has used them as lookup keys. Their
        ' values stay in the data.
        MainGridView.Columns("campo_3").Visible = False
        MainGridView.Columns("campo_9").Visible = False
        MainGridView.Columns("campo_18").Caption = "titulo_1"
        MainGridView.Columns("campo_19").Caption = "titulo_2"
        MainGridView.Columns("campo_20").Caption = "titulo_3"
        MainGridView.Columns("campo_21").Caption = "titulo_4"
        MainGridView.Columns("campo_22").Caption = "titulo_5"
        MainGridView.Columns("campo_23").Caption = "titulo_6"
        MainGridView.Columns("campo_24").Caption = "titulo_7"
        MainGridView.Columns("campo_25").Caption = "titulo_8"
        MainGridView.Columns("campo_26").Caption = "titulo_9"
        MainGridView.Columns("campo_27").Caption = "titulo_10"
        ' In each Summary.Add, the footer sits under the column named first but sums the field
        ' named second. Here the footer under campo_28 totals campo_29 using formato_1. In the
        ' same way, campo_13, filled by the loop above, is totalled under campo_55.
        MainGridView.Columns("campo_28").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_29", "formato_1")
        MainGridView.Columns("campo_30").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_31", "formato_2")
        MainGridView.Columns("campo_32").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_33", "formato_2")
        MainGridView.Columns("campo_34").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_35", "formato_2")
        MainGridView.Columns("campo_36").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_37", "formato_3")
        MainGridView.Columns("campo_38").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_22", "formato_2")
        MainGridView.Columns("campo_39").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_40", "formato_2")
        MainGridView.Columns("campo_23").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_41", "formato_1")
        MainGridView.Columns("campo_42").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_43", "formato_4")
        MainGridView.Columns("campo_44").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_45", "formato_3")
        MainGridView.Columns("campo_46").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_47", "formato_4")
        MainGridView.Columns("campo_48").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_49", "formato_2")
        MainGridView.Columns("campo_50").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_51", "formato_1")
        MainGridView.Columns("campo_11").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_52", "formato_2")
        MainGridView.Columns("campo_53").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_54", "formato_4")
        MainGridView.Columns("campo_55").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_13", "formato_5")
        ' Turning auto width off before BestFitColumns lets each column take the width of its
        ' content and caption, so the grid scrolls sideways instead of squeezing columns. This
        ' runs after the captions are set so their text counts toward the widths.
        MainGridView.OptionsView.ColumnAutoWidth = False
        MainGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Unlike the main grid, this grid is bound to a DataTable built here: three String columns and
    ''' six Decimal columns. Rows from the query are copied into it field by field before binding.
    ''' </summary>
    Public Sub LoadSecondaryGrid()
        Dim dt_principal As New DataTable
        dt_principal.Columns.Add("campo_56", GetType(String))
        dt_principal.Columns.Add("campo_57", GetType(String))
        dt_principal.Columns.Add("campo_58", GetType(String))
        dt_principal.Columns.Add("campo_59", GetType(Decimal))
        dt_principal.Columns.Add("campo_60", GetType(Decimal))
        dt_principal.Columns.Add("campo_61", GetType(Decimal))
        dt_principal.Columns.Add("campo_62", GetType(Decimal))
        dt_principal.Columns.Add("campo_63", GetType(Decimal))
        dt_principal.Columns.Add("campo_64", GetType(Decimal))
        Dim ds_principal As DataSet = New DataSet
        SecondaryGridView.Columns.Clear()
        Consulta_sql = "sql_secundaria_1" & Format(StartDatePicker.Value, AppSettings.formato_data) & "sql_periodo" & Format(EndDatePicker.Value, AppSettings.formato_data) & "sql_secundaria_2"
        BS_Exportar_excel.FillDataSet(Consulta_sql, ds_principal)

        For x = 0 To ds_principal.Tables(0).Rows.Count - 1
            ' Rows.Add() with no arguments appends an empty row, and Rows.Count - 1 then addresses
            ' it. Each iteration adds exactly one row, so that index stays equal to x.
            dt_principal.Rows.Add()
            ' Some fields keep their names (campo_65, campo_76), while others are renamed on the
            ' way, for example campo_67 into campo_66. campo_77 gets 0 on every row rather than a
            ' query value.
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_65") = ds_principal.Tables(0).Rows(x)("campo_65")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_66") = ds_principal.Tables(0).Rows(x)("campo_67")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_68") = ds_principal.Tables(0).Rows(x)("campo_69")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_70") = ds_principal.Tables(0).Rows(x)("campo_71")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_60") = ds_principal.Tables(0).Rows(x)("campo_72")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_73") = ds_principal.Tables(0).Rows(x)("campo_62")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_74") = ds_principal.Tables(0).Rows(x)("campo_75")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_76") = ds_principal.Tables(0).Rows(x)("campo_76")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_77") = 0
        Next
        ' Binding after the loop lets the grid build its columns once from the finished table.
        SecondaryGrid.DataSource = dt_principal

        SecondaryGridView.Columns("campo_78").Visible = False
        SecondaryGridView.Columns("campo_79").Visible = False
        SecondaryGridView.Columns("campo_59").Caption = "titulo_11"
        SecondaryGridView.Columns("campo_80").Caption = "titulo_12"
        SecondaryGridView.Columns("campo_81").Visible = False
        SecondaryGridView.Columns("campo_77").Caption = "titulo_13"
        SecondaryGridView.Columns("campo_82").Caption = "titulo_14"
        ' As in the main grid, the footer goes under the first column and sums the second field.
        ' campo_75 and campo_86 total their own values.
        SecondaryGridView.Columns("campo_59").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_70", "formato_4")
        SecondaryGridView.Columns("campo_60").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_83", "formato_4")
        SecondaryGridView.Columns("campo_84").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_77", "formato_5")
        SecondaryGridView.Columns("campo_73").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_85", "formato_3")
        SecondaryGridView.Columns("campo_75").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_75", "formato_5")
        SecondaryGridView.Columns("campo_86").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_86", "formato_5")
        SecondaryGridView.OptionsView.ColumnAutoWidth = False
        SecondaryGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Runs a single period query and binds its first table's DefaultView directly, with no per-row
    ''' lookups. Two columns are hidden and five footer sums are added before the widths are fitted.
    ''' </summary>
    Public Sub LoadSideGrid()
        Dim dt_principal As New DataTable
        dt_principal.Columns.Add("campo_87", GetType(String))
        dt_principal.Columns.Add("campo_88", GetType(String))
        dt_principal.Columns.Add("campo_58", GetType(String))
        dt_principal.Columns.Add("campo_35", GetType(Decimal))
        dt_principal.Columns.Add("campo_89", GetType(Decimal))
        dt_principal.Columns.Add("campo_62", GetType(Decimal))
        dt_principal.Columns.Add("campo_77", GetType(Decimal))
        dt_principal.Columns.Add("campo_90", GetType(Decimal))
        dt_principal.Columns.Add("campo_91", GetType(Decimal))
        dt_principal.Columns.Add("campo_92", GetType(Decimal))
        Dim ds_principal As DataSet = New DataSet
        ' Cleared before binding for the same reason as in LoadMainGrid: the columns then come
        ' fresh from the new result.
        SideGridView.Columns.Clear()
        Consulta_sql = "sql_lateral_1" & Format(StartDatePicker.Value, AppSettings.formato_data) & "sql_periodo" & Format(EndDatePicker.Value, AppSettings.formato_data) & "sql_lateral_2"
        BS_Exportar_excel.FillDataSet(Consulta_sql, ds_principal)
        SideGrid.DataSource = ds_principal.Tables(0).DefaultView

        ' Hiding columns and adding summaries by name needs those fields in the query result. The
        ' column lookups here read from whatever columns binding has generated.
        SideGridView.Columns("campo_93").Visible = False
        SideGridView.Columns("campo_88").Visible = False
        SideGridView.Columns("campo_71").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_25", "formato_4")
        SideGridView.Columns("campo_94").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_95", "formato_2")
        SideGridView.Columns("campo_96").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_96", "formato_2")
        SideGridView.Columns("campo_97").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_90", "formato_5")
        SideGridView.Columns("campo_86").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_92", "formato_3")
        SideGridView.OptionsView.ColumnAutoWidth = False
        SideGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Builds the bottom grid row by row. For each source row it copies three fields, runs five
    ''' scalar lookups, and computes three further values from the row it is building. The finished
    ''' table is bound only after every row is done.
    ''' </summary>
    Public Sub LoadBottomGrid()
        Dim dt_principal As New DataTable
        dt_principal.Columns.Add("campo_8", GetType(String))
        dt_principal.Columns.Add("campo_9", GetType(String))
        dt_principal.Columns.Add("campo_98", GetType(String))
        dt_principal.Columns.Add("campo_99", GetType(Decimal))
        dt_principal.Columns.Add("campo_100", GetType(Decimal))
        dt_principal.Columns.Add("campo_101", GetType(Decimal))
        dt_principal.Columns.Add("campo_102", GetType(Decimal))
        dt_principal.Columns.Add("campo_103", GetType(Decimal))
        dt_principal.Columns.Add("campo_104", GetType(Decimal))
        dt_principal.Columns.Add("campo_105", GetType(Decimal))
        dt_principal.Columns.Add("campo_106", GetType(Decimal))
        Dim ds_principal As DataSet = New DataSet
        BottomGridView.Columns.Clear()
        Consulta_sql = "sql_inferior_1" & Format(StartDatePicker.Value, AppSettings.formato_data) & "sql_inferior_periodo" & Format(EndDatePicker.Value, AppSettings.formato_data) & "sql_inferior_2"
        BS_Exportar_excel.FillDataSet(Consulta_sql, ds_principal)

        For x = 0 To ds_principal.Tables(0).Rows.Count - 1
            dt_principal.Rows.Add()
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_5") = ds_principal.Tables(0).Rows(x)("campo_3")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_9") = ds_principal.Tables(0).Rows(x)("campo_4")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_107") = ds_principal.Tables(0).Rows(x)("campo_18")
            ' valor is reused for each lookup in this row. CDbl turns the Object returned by
            ' GetScalar into a Double. A DBNull result makes CDbl throw, which aborts the refresh,
            ' and the wait form is still closed by the Finally in RefreshButton_Click.
            Dim valor As Double = 0

            ' Keys come from the source row, not from the table being built. campo_9 is paired in
            ' turn with campo_1, campo_3, campo_110 and campo_5 for campo_108, campo_109,
            ' campo_111 and campo_102. The fifth lookup further down pairs campo_3 with campo_6.
            Consulta_sql = "sql_inferior_a" & ds_principal.Tables(0).Rows(x)("campo_1") & "sql_inferior_b" & ds_principal.Tables(0).Rows(x)("campo_9") & "sql_inferior_c" & "sql_inferior_d" & "sql_inferior_e"
            valor = CDbl(BS_Exportar_excel.GetScalar(Consulta_sql))
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_108") = valor

            Consulta_sql = "sql_inferior_f" & ds_principal.Tables(0).Rows(x)("campo_3") & "sql_inferior_g" & ds_principal.Tables(0).Rows(x)("campo_9") & "sql_inferior_h" & "sql_inferior_i" & "sql_inferior_j"
            valor = CDbl(BS_Exportar_excel.GetScalar(Consulta_sql))
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_109") = valor

            Consulta_sql = "sql_inferior_a" & ds_principal.Tables(0).Rows(x)("campo_110") & "sql_inferior_k" & ds_principal.Tables(0).Rows(x)("campo_9") & "sql_inferior_l" & "sql_inferior_m" & "sql_inferior_e"
            valor = CDbl(BS_Exportar_excel.GetScalar(Consulta_sql))
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_111") = valor

            Consulta_sql = "sql_inferior_n" & ds_principal.Tables(0).Rows(x)("campo_5") & "sql_inferior_g" & ds_principal.Tables(0).Rows(x)("campo_9") & "sql_inferior_l" & "sql_inferior_o" & "sql_inferior_j"
            valor = CDbl(BS_Exportar_excel.GetScalar(Consulta_sql))
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_102") = valor

            ' This line adds the two cell objects with late-bound +, while the next line first
            ' passes both cells through Val, which returns a Double. With campo_111 = 3 and
            ' campo_114 = 4.5, campo_113 becomes 7.5.
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_103") = dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_112") + dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_109")
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_113") = Val(dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_111")) + Val(dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_114"))

            Consulta_sql = "sql_inferior_p" & ds_principal.Tables(0).Rows(x)("campo_3") & "sql_inferior_b" & ds_principal.Tables(0).Rows(x)("campo_6") & "sql_inferior_c"
            valor = CDbl(BS_Exportar_excel.GetScalar(Consulta_sql))
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_115") = valor

            ' The difference is campo_117 minus campo_118, passed through Format with "formato_6".
            ' The stored value is therefore text: with 10 and 4, it is the number 6 formatted that
            ' way.
            dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_116") = Format(Val(dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_117")) - Val(dt_principal.Rows(dt_principal.Rows.Count - 1)("campo_118")), "formato_6")
        Next
        ' Bound after the loop, as in LoadSecondaryGrid, so the grid's columns come from the
        ' completed table.
        BottomGrid.DataSource = dt_principal

        BottomGridView.Columns("campo_5").Visible = False
        BottomGridView.Columns("campo_7").Visible = False
        BottomGridView.Columns("campo_119").Caption = "titulo_15"
        BottomGridView.Columns("campo_109").Caption = "titulo_16"
        BottomGridView.Columns("campo_120").Caption = "titulo_17"
        BottomGridView.Columns("campo_114").Caption = "titulo_18"
        BottomGridView.Columns("campo_121").Caption = "titulo_19"
        BottomGridView.Columns("campo_113").Caption = "titulo_20"
        BottomGridView.Columns("campo_118").Caption = "titulo_21"
        BottomGridView.Columns("campo_122").Caption = "titulo_22"
        ' The footer under campo_99 sums campo_108, which comes from the first lookup in the loop.
        ' The footers under campo_103 and campo_126 are placed in the same way, first column for
        ' the footer and second field for the sum.
        BottomGridView.Columns("campo_99").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_108", "formato_3")
        BottomGridView.Columns("campo_109").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_123", "formato_4")
        BottomGridView.Columns("campo_101").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_120", "formato_1")
        BottomGridView.Columns("campo_102").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_124", "formato_5")
        BottomGridView.Columns("campo_103").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_125", "formato_4")
        BottomGridView.Columns("campo_126").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_113", "formato_4")
        BottomGridView.Columns("campo_105").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_118", "formato_3")
        BottomGridView.Columns("campo_122").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "campo_106", "formato_1")
        BottomGridView.OptionsView.ColumnAutoWidth = False
        BottomGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Writes the four grids, as currently shown, into one .xlsx file. Nothing happens if the
    ''' dialog is cancelled.
    ''' </summary>
    Public Sub ExportToExcel()
        Using SaveDialog As SaveFileDialog = New SaveFileDialog
            SaveDialog.Filter = "Excel|*.xlsx"
            If SaveDialog.ShowDialog() = DialogResult.OK Then
                Dim printingSystem As PrintingSystemBase = New PrintingSystemBase
                Dim compositeLink As CompositeLinkBase = New CompositeLinkBase
                compositeLink.PrintingSystemBase = printingSystem
                Dim mainLink As PrintableComponentLinkBase = New PrintableComponentLinkBase
                mainLink.Component = MainGrid
                Dim secondaryLink As PrintableComponentLinkBase = New PrintableComponentLinkBase
                secondaryLink.Component = SecondaryGrid
                Dim sideLink As PrintableComponentLinkBase = New PrintableComponentLinkBase
                sideLink.Component = SideGrid
                Dim bottomLink As PrintableComponentLinkBase = New PrintableComponentLinkBase
                bottomLink.Component = BottomGrid
                ' The order of these Links.Add calls sets the order in the file: main, secondary,
                ' side, bottom.
                compositeLink.Links.Add(mainLink)
                compositeLink.Links.Add(secondaryLink)
                compositeLink.Links.Add(sideLink)
                compositeLink.Links.Add(bottomLink)
                Dim options As XlsxExportOptions = New XlsxExportOptions
                ' With SingleFilePageByPage, each printed page goes to its own sheet of one
                ' workbook. Combined with the line below, every grid starts on a sheet of its own.
                options.ExportMode = XlsxExportMode.SingleFilePageByPage
                ' This must come before the export. Without it the four grids would flow onto
                ' shared pages, and a grid's data could then be split across sheets it shares with
                ' its neighbours.
                compositeLink.CreatePageForEachLink()
                compositeLink.ExportToXlsx(SaveDialog.FileName, options)
                compositeLink.Dispose()
                printingSystem.Dispose()
            End If
        End Using
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
        ExportToExcel()
    End Sub

    ''' <summary>
    ''' F2 renames the focused column's caption. The prompt is pre-filled with the field name, not
    ''' the current caption. InputBox returns an empty string on Cancel, so both Cancel and a blank
    ''' entry leave the caption as it was. The next refresh rebuilds the columns and drops the
    ''' rename.
    ''' </summary>
    Private Sub MainGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("Novo título da coluna:", "Renomear coluna", MainGridView.FocusedColumn.FieldName)
            If newCaption <> "" Then MainGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    ''' <summary>
    ''' Handles both date pickers. Enter is turned into Tab, so the user moves from one picker to
    ''' the next and on toward RefreshButton.
    ''' </summary>
    Private Sub StartDatePicker_KeyPress(sender As Object, e As KeyPressEventArgs) Handles EndDatePicker.KeyPress, StartDatePicker.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same F2 rename as MainGridView_KeyDown, applied to the secondary grid.
    ''' </summary>
    Private Sub SecondaryGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles SecondaryGridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("Novo título da coluna:", "Renomear coluna", SecondaryGridView.FocusedColumn.FieldName)
            If newCaption <> "" Then SecondaryGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    ''' <summary>
    ''' Same F2 rename as MainGridView_KeyDown, applied to the side grid.
    ''' </summary>
    Private Sub SideGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles SideGridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("Novo título da coluna:", "Renomear coluna", SideGridView.FocusedColumn.FieldName)
            If newCaption <> "" Then SideGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    ''' <summary>
    ''' Same F2 rename as MainGridView_KeyDown, applied to the bottom grid.
    ''' </summary>
    Private Sub BottomGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles BottomGridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("Novo título da coluna:", "Renomear coluna", BottomGridView.FocusedColumn.FieldName)
            If newCaption <> "" Then BottomGridView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    ''' <summary>
    ''' Each menu item hands its grid's current view state, under its own key and together with this
    ''' form, to AppSettings.SaveGridLayout.
    ''' </summary>
    Private Sub MainGridMenuItem_Click(sender As Object, e As EventArgs) Handles MainGridMenuItem.Click
        AppSettings.SaveGridLayout(MainGridView, "menu_principal", Me)
    End Sub

    Private Sub SecondaryGridMenuItem_Click(sender As Object, e As EventArgs) Handles SecondaryGridMenuItem.Click
        AppSettings.SaveGridLayout(SecondaryGridView, "menu_secundaria", Me)
    End Sub

    Private Sub SideGridMenuItem_Click(sender As Object, e As EventArgs) Handles SideGridMenuItem.Click
        AppSettings.SaveGridLayout(SideGridView, "menu_lateral", Me)
    End Sub

    Private Sub BottomGridMenuItem_Click(sender As Object, e As EventArgs) Handles BottomGridMenuItem.Click
        AppSettings.SaveGridLayout(BottomGridView, "menu_inferior", Me)
    End Sub

    ''' <summary>
    ''' Runs for each cell as it is painted and chooses the colour from the column's field name
    ''' alone, so every row of a column gets the same tint. The tint follows the field even after an
    ''' F2 caption change or a column move. The ten names are distinct, so at most one branch
    ''' matches any cell.
    ''' </summary>
    Private Sub MainGridView_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles MainGridView.RowCellStyle
        If e.Column.FieldName = "campo_127" Then
            e.Appearance.BackColor = Color.LightYellow
        End If
        If e.Column.FieldName = "campo_19" Then
            e.Appearance.BackColor = Color.LightCyan
        End If
        If e.Column.FieldName = "campo_40" Then
            e.Appearance.BackColor = Color.LightCyan
        End If
        If e.Column.FieldName = "campo_21" Then
            e.Appearance.BackColor = Color.LightCyan
        End If
        If e.Column.FieldName = "campo_128" Then
            e.Appearance.BackColor = Color.LightGray
        End If
        If e.Column.FieldName = "campo_41" Then
            e.Appearance.BackColor = Color.LightGray
        End If
        If e.Column.FieldName = "campo_129" Then
            e.Appearance.BackColor = Color.LightGray
        End If
        If e.Column.FieldName = "campo_25" Then
            e.Appearance.BackColor = Color.LightBlue
        End If
        If e.Column.FieldName = "campo_26" Then
            e.Appearance.BackColor = Color.LightBlue
        End If
        If e.Column.FieldName = "campo_46" Then
            e.Appearance.BackColor = Color.LightBlue
        End If
    End Sub

    ''' <summary>
    ''' Same field-name tinting for the bottom grid. campo_98 is yellow, four fields are pink and
    ''' two are almond.
    ''' </summary>
    Private Sub BottomGridView_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles BottomGridView.RowCellStyle
        If e.Column.FieldName = "campo_98" Then
            e.Appearance.BackColor = Color.LightYellow
        End If
        If e.Column.FieldName = "campo_119" Then
            e.Appearance.BackColor = Color.LightPink
        End If
        If e.Column.FieldName = "campo_109" Then
            e.Appearance.BackColor = Color.LightPink
        End If
        If e.Column.FieldName = "campo_130" Then
            e.Appearance.BackColor = Color.LightPink
        End If
        If e.Column.FieldName = "campo_114" Then
            e.Appearance.BackColor = Color.LightPink
        End If
        If e.Column.FieldName = "campo_131" Then
            e.Appearance.BackColor = Color.BlanchedAlmond
        End If
        If e.Column.FieldName = "campo_104" Then
            e.Appearance.BackColor = Color.BlanchedAlmond
        End If
    End Sub

    ''' <summary>
    ''' Same field-name tinting for the secondary grid. campo_98 is yellow and four fields are light
    ''' blue.
    ''' </summary>
    Private Sub SecondaryGridView_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles SecondaryGridView.RowCellStyle
        If e.Column.FieldName = "campo_98" Then
            e.Appearance.BackColor = Color.LightYellow
        End If
        If e.Column.FieldName = "campo_132" Then
            e.Appearance.BackColor = Color.LightBlue
        End If
        If e.Column.FieldName = "campo_60" Then
            e.Appearance.BackColor = Color.LightBlue
        End If
        If e.Column.FieldName = "campo_133" Then
            e.Appearance.BackColor = Color.LightBlue
        End If
        If e.Column.FieldName = "campo_81" Then
            e.Appearance.BackColor = Color.LightBlue
        End If
    End Sub

    ''' <summary>
    ''' Same field-name tinting for the side grid. campo_107 is yellow and four fields are light
    ''' gray.
    ''' </summary>
    Private Sub SideGridView_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles SideGridView.RowCellStyle
        If e.Column.FieldName = "campo_107" Then
            e.Appearance.BackColor = Color.LightYellow
        End If
        If e.Column.FieldName = "campo_71" Then
            e.Appearance.BackColor = Color.LightGray
        End If
        If e.Column.FieldName = "campo_94" Then
            e.Appearance.BackColor = Color.LightGray
        End If
        If e.Column.FieldName = "campo_73" Then
            e.Appearance.BackColor = Color.LightGray
        End If
        If e.Column.FieldName = "campo_77" Then
            e.Appearance.BackColor = Color.LightGray
        End If
    End Sub
End Class
