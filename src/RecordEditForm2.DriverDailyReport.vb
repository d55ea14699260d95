' Rebuilds the driver daily report grid. It turns the report combo into an optional filter and
' builds a stored-procedure call for the selected driver. BuildDetailColumns prepares
' _resultTable, and _database fills a DataSet from the server. Each returned row is then copied
' into _resultTable, with the set of columns chosen by AppSettings.cus_id. The table is bound to
' gr_data, then gr_view columns are hidden, captioned from AppSettings and locked except a few,
' and the row count is shown in Label41.
Imports System.Data.SqlClient
Imports DevExpress.Export
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraExport
Imports DevExpress.XtraPrinting
Imports Newtonsoft.Json

Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When its text is not empty, it becomes a Level4Id condition appended to the command text.
    ''' </summary>
    Friend cmb_report As System.Windows.Forms.ComboBox
    Friend gr_data As DevExpress.XtraGrid.GridControl
    Friend gr_view As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' EditValue is converted with CDbl and written into the command as a quoted literal, so the
    ''' selection must be numeric.
    ''' </summary>
    Friend cmb_drivers As DevExpress.XtraEditors.LookUpEdit

    ' ******************************************************************************************
    ' Refresh Page Data
    Public Sub LoadResults()
        ' Receives the server result; only Tables(0) is read afterwards.
        Dim ds As DataSet = New DataSet
        ' Collects optional filter fragments; it stays empty when no report is chosen.
        Dim ja As String = ""
        'part names
        If cmb_report.Text <> "" Then
            ' Doubling single quotes keeps the literal closed, e.g. O'Brien becomes O''Brien; the
            ' fragment starts with " and " so it reads as an extra condition.
            ja = ja & " and Level4Id='" & cmb_report.Text.Replace("'", "''") & "'"
        End If
        'if passed data is for config
        Select Case AppSettings.cus_id
            Case ""
                ' A driver value of 12 gives '12' as the first argument, followed by a comma and
                ' whatever ja holds.
                _commandText = "exec config_daily_em_controls '" & CDbl(cmb_drivers.EditValue) & "'," & ja & ""
            Case ""
                _commandText = "exec config_daily_em_controls '" & CDbl(cmb_drivers.EditValue) & "'," & ja & ""
        End Select
        '----------------------------------------------------------------------------------------------
        'here we create table to hold data from server before we customize our column
        'and those columns not required for viewing to users
        BuildDetailColumns()
        '----------------------------------------------------------------------------------------------
        _database.FillDataSet(_commandText, ds)
        '----------------------------------------------------------------------------------------------
        Dim rows As Integer
        ' One _resultTable row per server row; with zero server rows the loop is skipped and the
        ' grid binds a table holding only the columns from BuildDetailColumns.
        For rows = 0 To ds.Tables(0).Rows.Count - 1 'this line we define wich table to be selected
            ' Rows.Add() with no arguments appends an empty row, which is why every assignment
            ' below targets index Count - 1, the row just added.
            _resultTable.Rows.Add()
            'this how we fill to the data table 
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = 0
            ' DayNo is copied unchanged for both settings.
            _resultTable.Rows(_resultTable.Rows.Count - 1)("DayNo") = ds.Tables(0).Rows(rows)("DayNo")

            'if passed data is for config
            Select Case AppSettings.cus_id
                ' In this branch Remark is fixed at 0 instead of taking a server value.
                Case ""
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Remark") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
                Case ""
                    ' This branch maps server column names to grid names, mostly by inserting
                    ' underscores (WorkingHours becomes Working_Hours), while Remark takes
                    ' Milimita.
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Remark") = ds.Tables(0).Rows(rows)("Milimita")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Working_Hours") = ds.Tables(0).Rows(rows)("WorkingHours")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Idle_Hours") = ds.Tables(0).Rows(rows)("IdleHours")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("X_Hours") = ds.Tables(0).Rows(rows)("XHours")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Speed") = ds.Tables(0).Rows(rows)("Speed")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Diff_Speed") = ds.Tables(0).Rows(rows)("DiffSpeed")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Driving_Time") = ds.Tables(0).Rows(rows)("DrivingTime")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("RMP") = ds.Tables(0).Rows(rows)("RMP")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Temperature") = ds.Tables(0).Rows(rows)("TempDegree")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Volt") = ds.Tables(0).Rows(rows)("Volt")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Trip_KM") = ds.Tables(0).Rows(rows)("TripKM")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Distance_Meter") = ds.Tables(0).Rows(rows)("DistanceMeter")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Dayly_Milimita") = ds.Tables(0).Rows(rows)("DaylyMilimita")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Stop_Watch") = ds.Tables(0).Rows(rows)("StopWatch")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Milimita_On_Off") = ds.Tables(0).Rows(rows)("MilimitaStatus")
                    ' Driving_Time and RMP were already set a few lines above; these later
                    ' assignments from DrivingTime_1 and RMP_1 overwrite them, so the _1 values
                    ' are what the grid shows.
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Driving_Time") = ds.Tables(0).Rows(rows)("DrivingTime_1")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("RMP") = ds.Tables(0).Rows(rows)("RMP_1")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("StopWatch_1") = ds.Tables(0).Rows(rows)("StopWatch_1")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Stop_Watch_On_Off") = ds.Tables(0).Rows(rows)("Stopwatchstatus")
                    ' The H16 grid column is filled from the server's AlwaysOn value.
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("H16") = ds.Tables(0).Rows(rows)("AlwaysOn")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Central_Lock") = ds.Tables(0).Rows(rows)("CentralLock")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Left_Right_Signal") = ds.Tables(0).Rows(rows)("Leftrightsignal")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Stick_Switched_In_Neutral") = ds.Tables(0).Rows(rows)("Sticknutral")
            End Select

            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = ds.Tables(0).Rows(rows)("")
            ' IdleHours is reset to 0 on every new row rather than copied from the server.
            _resultTable.Rows(_resultTable.Rows.Count - 1)("IdleHours") = 0
            _resultTable.Rows(_resultTable.Rows.Count - 1)("") = 0
            ' The operands are read from gr_view at index rows, not from the row being built, and
            ' the grid is only rebound after the loop. The values therefore come from whatever
            ' data source gr_view shows at this moment. Format with "0" rounds to a whole number,
            ' e.g. Milimita 7.6 + IdleHours 1.2 - XHours 0.5 = 8.3 gives "8".
            _resultTable.Rows(_resultTable.Rows.Count - 1)("Total_Working") = Format(CDbl(gr_view.GetRowCellValue(rows, "Milimita")) + CDbl(gr_view.GetRowCellValue(rows, "IdleHours")) - CDbl(gr_view.GetRowCellValue(rows, "XHours")), "0")
        Next

        ' Binding happens once, after every row is filled, so the grid loads the complete table;
        ' the column lookups by name below depend on this binding.
        gr_data.DataSource = _resultTable
        ' With ColumnAutoWidth off, BestFitColumns sizes each column to its content instead of
        ' squeezing all columns into the grid width, so a wide report scrolls horizontally.
        gr_view.OptionsView.ColumnAutoWidth = False
        gr_view.BestFitColumns()

        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        gr_view.Columns("").Visible = False
        ' These columns are hidden whatever cus_id holds.
        gr_view.Columns("XHours").Visible = False
        ' Further columns are hidden only for this cus_id value.
        If AppSettings.cus_id = "" Then
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("DrivingTime").Visible = False
            gr_view.Columns("RMP").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("AlwaysOn").Visible = False
            gr_view.Columns("CentralLock").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
            gr_view.Columns("").Visible = False
        End If

        ' Captions come from AppSettings, so the headers can differ per configuration without code
        ' changes.
        gr_view.Columns("Diff_Speed").Caption = AppSettings.field_caption_1
        gr_view.Columns("").Caption = AppSettings.field_caption_2
        gr_view.Columns("").Caption = AppSettings.field_caption_3
        gr_view.Columns("").Caption = AppSettings.field_caption_4
        gr_view.Columns("").Caption = AppSettings.field_caption_5
        gr_view.Columns("").Caption = AppSettings.field_caption_6
        gr_view.Columns("Driving_Time").Caption = AppSettings.field_caption_7
        gr_view.Columns("").Caption = AppSettings.field_caption_8
        gr_view.Columns("").Caption = AppSettings.field_caption_9
        gr_view.Columns("Stopwatchstatus").Caption = AppSettings.field_caption_10
        '----------------------------------------------------------------------------------------------
        'here we make columns editable or un editable
        Dim i As Integer
        ' Every column is locked first and selected ones are re-enabled afterwards; running this
        ' loop after those lines would undo them.
        For i = 0 To gr_view.Columns.Count - 1
            gr_view.Columns(i).OptionsColumn.AllowEdit = False 'i mean if it is editable or not
            gr_view.Columns(i).OptionsColumn.AllowFocus = False
        Next
        ' Comment is the only column that regains AllowEdit. DayNo and WorkingHours get focus back
        ' but stay read-only, so they can be selected but not changed.
        gr_view.Columns("Comment").OptionsColumn.AllowEdit = True
        gr_view.Columns("DayNo").OptionsColumn.AllowFocus = True
        gr_view.Columns("WorkingHours").OptionsColumn.AllowFocus = True
        '----------------------------------------------------------------------------------------------
        Label41.Text = CStr(gr_view.RowCount)
    End Sub

End Class
