' Loads records inside a date range into a DevExpress grid, lets the user tick rows in the fcshow
' column, and copies the ticked rows into the DetailTable of DeliveryOrderForm, CoverLetterForm or
' DriverTaskForm, chosen by AppSettings.MenuCode. On load, the date pickers are set from
' AppSettings and ReloadRecords runs. ReloadRecords builds the query text, fills the shared
' dsFilter through sqlDS and binds the grid to the DefaultView of its first table.
' SaveSelectedRecords later reads that same view back, so a reload must come before any save.
' Saving starts from the save button, from Enter in the grid, or from Enter in the code box when
' its filter leaves exactly one row.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting

''' <summary>
''' The fields below hold the state the methods share: the dataset behind the grid, the data access
''' object and the text of the most recent query.
''' </summary>
Public Class RecordBrowserForm
    ''' <summary>
    ''' ReloadRecords clears and refills this one dataset on every reload, and the grid is bound to
    ''' the DefaultView of Tables(0).
    ''' </summary>
    Dim dsFilter As New DataSet
    ''' <summary>
    ''' Both BindLookUp and ReloadRecords fill their datasets through this one instance by calling
    ''' FillDataSet with the query text and a target dataset.
    ''' </summary>
    Dim sqlDS As New DataAccess3
    ''' <summary>
    ''' This field is overwritten by each query build, in ReloadRecords and in BindLookUp, so it
    ''' only holds the text of whichever query ran last.
    ''' </summary>
    Dim strSQL As String
    Dim sqlTable As DataTable
    Dim sqlDataSets() As DataSet

    ''' <summary>
    ''' The order of steps matters here. The pickers are set first because ReloadRecords reads them
    ''' to build its date clause. The layout is applied after the first bind, so ApplyGridLayout
    ''' sees the columns that binding created.
    ''' </summary>
    Private Sub RecordBrowserForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _fromDatePicker.Value = AppSettings.StartDate
        _toDatePicker.Value = AppSettings.EndDate

        ReloadRecords("")

        AppSettings.ApplyGridLayout(_gridView, "fddo")
        ' Auto width is switched off before BestFitColumns so each column takes the width of its
        ' content. Without this, columns are stretched or squeezed to fill the view width.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' The strCol argument is run as the whole query text, not used as a column name. Its result
    ''' must contain FCProvinceCode and FNProvince columns, because a missing column makes the
    ''' Columns(...) lookups below return Nothing. A new DataSet is made on each call, so the
    ''' lookup's data stays apart from dsFilter. The call also overwrites the shared strSQL.
    ''' </summary>
    Sub BindLookUp(ByVal e As LookUpEdit, ByVal strCol As String, ByVal filter As String)
        Dim dsTmp As DataSet

        dsTmp = New DataSet
        strSQL = strCol
        sqlDS.FillDataSet(strSQL, dsTmp)

        e.Properties.DataSource = dsTmp.Tables(0)

        e.Properties.DisplayMember = "FNProvince"
        e.Properties.ValueMember = "FCProvinceCode"
        ' PopulateColumns has to run before the column lookups below, because those columns only
        ' exist once it has built them from the data source.
        e.Properties.PopulateColumns()

        e.Properties.Columns("FCProvinceCode").Visible = False
        e.Properties.Columns("FNProvince").Visible = True
        e.Properties.PopupWidth = 1000
        e.Properties.Columns("FNProvince").Caption = "Propinsi"
    End Sub
    ''' <summary>
    ''' Builds the query for the current MenuCode, refills dsFilter and rebinds the grid. It then
    ''' resets edit rights, captions, alignment and the footer summary. The criteria argument is
    ''' placed in front of the WHERE clause, so any text a caller passes comes before the date
    ''' filter.
    ''' </summary>
    Sub ReloadRecords(ByVal criteria As String)
        ' Clear removes the rows of every table in dsFilter but keeps the tables, so rows from the
        ' previous load do not linger when the refill runs.
        dsFilter.Clear()
        ' Each picker value becomes a quoted yyyy-MM-dd literal, whatever format the picker
        ' displays. SQL BETWEEN includes both ends, so records on the from date and on the to date
        ' both match.
        criteria = criteria & " Where FDDOTo between '" & Format(_fromDatePicker.Value, "yyyy-MM-dd") & "' And '" & Format(_toDatePicker.Value, "yyyy-MM-dd") & "'"
        Select Case AppSettings.MenuCode
            Case ""
                Dim scheduleFilter As String = ""
                ' Val reads only the leading number of the text and gives 0 for blank or
                ' non-numeric input, so only a positive number adds to the filter. CStr(Val(...))
                ' also normalises the input: "007" becomes "7" and "12abc" becomes "12".
                If Val(_secondCodeTextBox.Text) > 0 Then
                    scheduleFilter = scheduleFilter & "" & CStr(Val(_secondCodeTextBox.Text))
                End If
                If UCase(AppSettings.CompanyName) = "" Then
                    ' The order date comes from DeliveryOrderForm through its My.Forms default
                    ' instance, which is created on first access if it does not exist yet. It is
                    ' formatted with AppSettings.DateFormat, not yyyy-MM-dd, and PeriodYear is
                    ' placed into the text twice.
                    strSQL = "" & Format(My.Forms.DeliveryOrderForm.OrderDatePicker.Value, AppSettings.DateFormat) & "" & criteria & "" & AppSettings.BranchCode & "" & CStr(AppSettings.PeriodYear) & "" & CStr(AppSettings.PeriodYear) & scheduleFilter & ""
                Else
                    strSQL = "" & Format(My.Forms.DeliveryOrderForm.OrderDatePicker.Value, AppSettings.DateFormat) & "" & criteria & "" & AppSettings.BranchCode & "" & CStr(AppSettings.PeriodYear) & "" & CStr(AppSettings.PeriodYear) & scheduleFilter & ""
                End If
            Case ""
                ' This branch uses only the criteria and PeriodYear (twice). It adds neither the
                ' schedule filter nor the DeliveryOrderForm date.
                strSQL = "" & criteria & "" & CStr(AppSettings.PeriodYear) & "" & CStr(AppSettings.PeriodYear) & ""
            Case ""
                strSQL = "" & criteria & "" & CStr(AppSettings.PeriodYear) & "" & CStr(AppSettings.PeriodYear) & ""
        End Select
        sqlDS.FillDataSet(strSQL, dsFilter)

        ' The grid is bound to a DataView on purpose. SaveSelectedRecords converts DataSource back
        ' to a DataView, so binding anything else here would break saving.
        _grid.DataSource = dsFilter.Tables(0).DefaultView
        ' Columns are made read-only only when rows came back, and the fcshow tick stays editable.
        ' With zero rows the columns keep the grid's default edit settings.
        If dsFilter.Tables(0).Rows.Count > 0 Then
            For i = 0 To _gridView.Columns.Count - 1
                _gridView.Columns(i).OptionsColumn.AllowEdit = False
            Next
            _gridView.Columns("fcshow").OptionsColumn.AllowEdit = True
        End If
        ' GridColumnCollection returns Nothing for an unknown field name, so these lines assume
        ' the query result contains fbmobil, fcshow and fdDDoTo. If one is missing, the property
        ' access on that line throws.
        _gridView.Columns("fbmobil").Visible = False
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = "Sd"
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        ' This uses the same upper-cased CompanyName test that SaveSelectedRecords uses to decide
        ' whether to copy its extra set of columns.
        If UCase(AppSettings.CompanyName) = "" Then
            _gridView.Columns("").Caption = ""
            _gridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
            _gridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        End If
        ' The date column is centred for every MenuCode, outside the CompanyName test.
        _gridView.Columns("fdDDoTo").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        ' A Count summary counts rows in the view, not ticked rows. With 25 rows the summary reads
        ' "25 orders", however many fcshow boxes are ticked.
        _gridView.Columns("fcshow").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _gridView.Columns("fcshow").SummaryItem.DisplayFormat = "{0} orders"
        ' These two lines run again on every reload so that column widths follow the new data, not
        ' the data from the first load.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
    End Sub
    ''' <summary>
    ''' Copies each ticked row into the DetailTable of the target form picked by MenuCode. A row is
    ''' skipped when its key value already appears in that form's DetailGridView. It works on a
    ''' snapshot taken with ToTable, so writing to the target never changes dsFilter.
    ''' </summary>
    Sub SaveSelectedRecords()

        Dim drfilter As DataRow
        Dim dtfilter As New DataTable
        Dim dvfilter As New DataView

        ' The conversion relies on ReloadRecords having bound a DataView. Any other DataSource
        ' would make this assignment throw an InvalidCastException.
        dvfilter = _grid.DataSource
        ' ToTable follows the DataView's own RowFilter, not the grid's column filter. Ticked rows
        ' that the code box filter hides in the grid are therefore still copied.
        dtfilter = dvfilter.ToTable

        Select Case AppSettings.MenuCode
            Case ""
                For Each drfilter In dtfilter.Rows
                    ' Only rows whose fcshow value compares equal to True are copied. The ticks
                    ' reach these rows because grid edits and SetRowCellValue write through to the
                    ' bound DataRows.
                    If drfilter("fcshow") = True Then
                        Dim found As Boolean = False
                        ' This is a linear search of the target grid for each ticked row, so the
                        ' work grows with ticked rows times target rows. RowCount and
                        ' GetRowCellValue use the target view's visible row handles, so rows
                        ' filtered out there are not checked.
                        For i = 0 To My.Forms.DeliveryOrderForm.DetailGridView.RowCount - 1
                            If drfilter("") = My.Forms.DeliveryOrderForm.DetailGridView.GetRowCellValue(i, "") Then
                                found = True
                                Exit For
                            End If
                        Next

                        If found = False Then
                            ' Rows.Add() with no values appends a new row holding column defaults.
                            ' Every line below addresses that row as Rows.Count - 1, which works
                            ' because Add always appends at the end.
                            My.Forms.DeliveryOrderForm.DetailTable.Rows.Add()
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            ' The tick value is carried into the target table, so
                            ' DeliveryOrderForm's DetailTable needs an fcshow column.
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("fcshow") = drfilter("fcshow")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            ' A further set of columns is copied only under the same CompanyName
                            ' test that ReloadRecords uses to change captions and alignment.
                            If UCase(AppSettings.CompanyName) = "" Then
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                                My.Forms.DeliveryOrderForm.DetailTable.Rows(My.Forms.DeliveryOrderForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            End If
                        End If
                    End If
                Next
            ' This branch follows the same scan, append and copy steps as above, but targets
            ' CoverLetterForm's grid and DetailTable.
            Case ""
                For Each drfilter In dtfilter.Rows
                    If drfilter("fcshow") = True Then
                        Dim found As Boolean = False
                        For i = 0 To My.Forms.CoverLetterForm.DetailGridView.RowCount - 1
                            If drfilter("") = My.Forms.CoverLetterForm.DetailGridView.GetRowCellValue(i, "") Then
                                found = True
                                Exit For
                            End If
                        Next

                        If found = False Then
                            My.Forms.CoverLetterForm.DetailTable.Rows.Add()
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            ' Here the target's fbmobil column is filled. In this form's own grid,
                            ' ReloadRecords hides the fbmobil column.
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("fbmobil") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.CoverLetterForm.DetailTable.Rows(My.Forms.CoverLetterForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                        End If
                    End If
                Next
            ' This branch follows the same steps again, targeting DriverTaskForm's grid and
            ' DetailTable.
            Case ""
                For Each drfilter In dtfilter.Rows
                    If drfilter("fcshow") = True Then
                        Dim found As Boolean = False
                        For i = 0 To My.Forms.DriverTaskForm.DetailGridView.RowCount - 1
                            If drfilter("") = My.Forms.DriverTaskForm.DetailGridView.GetRowCellValue(i, "") Then
                                found = True
                                Exit For
                            End If
                        Next

                        If found = False Then
                            My.Forms.DriverTaskForm.DetailTable.Rows.Add()
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            ' This copies fcnosj, the same field the code box filters on, so the
                            ' scanned code reaches the driver task detail.
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("fcnosj")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                            My.Forms.DriverTaskForm.DetailTable.Rows(My.Forms.DriverTaskForm.DetailTable.Rows.Count - 1)("") = drfilter("")
                        End If
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Saving and closing happen only when the grid shows at least one row. If the code filter
    ''' hides every row, nothing is copied and the form stays open, even when ticked rows exist
    ''' behind the filter.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _saveButton.Click
        If _gridView.RowCount <> 0 Then
            SaveSelectedRecords()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Closes without copying anything, so ticks made in the grid are dropped along with the form.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _cancelButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' This method has no Handles clause, so it runs only where it is attached with AddHandler. It
    ''' moves focus from a text box into the grid when Down is pressed.
    ''' </summary>
    Private Sub FocusGridOnArrowDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Down Then
            _gridView.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Disposing on close means that, when the form is opened through My.Forms, the next reference
    ''' makes a new instance. Load then runs again and re-queries with fresh picker values.
    ''' </summary>
    Private Sub RecordBrowserForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Enter copies the ticked rows but, unlike the save button, leaves the form open so more rows
    ''' can be picked. The duplicate check keeps a second Enter from adding the same records again.
    ''' </summary>
    Private Sub GridView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles _gridView.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                SaveSelectedRecords()
            Case Keys.F2
                ' The prompt is prefilled with the field name. InputBox returns an empty string
                ' when the user cancels, and the test below then leaves the caption unchanged.
                Dim newCaption As String = InputBox("Isi header baru untuk kolom ", "Formating Tanggal", _gridView.FocusedColumn.FieldName)
                If newCaption <> "" Then
                    _gridView.FocusedColumn.Caption = newCaption
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The export works on the grid view as currently shown and passes this form as the owner.
    ''' </summary>
    Private Sub ExportMenuItem_Click(sender As Object, e As System.EventArgs) Handles _exportMenuItem.Click
        AppSettings.ExportToExcel(_gridView, "", Me)
    End Sub
    ''' <summary>
    ''' The ticks go through the view's visible row handles, so rows hidden by the code filter keep
    ''' their old fcshow value.
    ''' </summary>
    Private Sub SelectAllCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles _selectAllCheckBox.CheckedChanged
        If _selectAllCheckBox.Checked = True Then
            For i = 0 To _gridView.RowCount - 1
                _gridView.SetRowCellValue(i, "fcshow", True)
            Next
        Else
            For i = 0 To _gridView.RowCount - 1
                _gridView.SetRowCellValue(i, "fcshow", False)
            Next
        End If
    End Sub
    Private Sub CodeTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles _codeTextBox.TextChanged
        ' Each keystroke replaces the fcnosj column filter with a contains match. Single quotes
        ' are doubled so a typed quote stays literal: ab'c becomes [fcnoSJ] LIKE '%ab''c%'. A % or
        ' _ typed by the user still acts as a wildcard.
        _gridView.Columns("fcnosj").FilterInfo = New ColumnFilterInfo("[fcnoSJ] LIKE '%" & Replace(_codeTextBox.Text, "'", "''") & "%'")
    End Sub

    ''' <summary>
    ''' Chr(13) is the Enter key. A row is ticked and saved only when the filter narrows the grid to
    ''' exactly one row, and row handle 0 is then that row. Clearing the box fires TextChanged,
    ''' which resets the filter for the next code while the form stays open.
    ''' </summary>
    Private Sub CodeTextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles _codeTextBox.KeyPress
        If e.KeyChar = Chr(13) Then
            If _gridView.RowCount = 1 Then
                _gridView.SetRowCellValue(0, "fcshow", True)
                SaveSelectedRecords()
                _codeTextBox.Clear()

            End If
        End If
    End Sub

    Private Sub HiddenButton_Click(sender As Object, e As EventArgs) Handles _hiddenButton.Click

    End Sub
End Class
