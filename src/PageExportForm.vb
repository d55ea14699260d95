''' <summary>
''' Lists vehicles from Tb_Mobil in the upper grid, loads the Tb_FKirim invoices of the ticked
''' vehicles into the lower grid with a status from AppSettings.LookupStatus, and on the print
''' button rebuilds the Rp_Biaya and Rp_SubBiaya rows for one plate. The field mbil holds the
''' quoted, comma-joined vehicle list built by ExportSelectedPages and reused by cmcetak_Click in
''' its delete filters, so the print button acts on the list from the last export run. The two
''' checkboxes tick or untick every row of their grid.
''' </summary>
Public Class PageExportForm
    Dim da As New DataSet
    Dim ds As New DataSet
    Dim df As New DataAccess3
    Dim sj As String
    Dim mf As String = ""
    Dim ski As String = ""
    Dim skr As String = ""
    Dim mbil As String = ""

    Private Sub PageExportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadPageGrid()
    End Sub

    Public Sub LoadPageGrid()
        ' Both the grid and the dataset are cleared so a reload replaces the rows rather than
        ' appending to them, which keeps grid row x aligned with table row x.
        DtGridView1.Rows.Clear()
        da.Clear()
        sj = "select NoPol,Mobil from Tb_Mobil order by Mobil"
        df.LoadToDataSet(sj, da)
        For x As Integer = 0 To da.Tables(0).Rows.Count - 1
            DtGridView1.Rows.Add()
            DtGridView1.Rows(x).Cells("chmf2").Value = da.Tables(0).Rows(x).Item("NoPol")
            DtGridView1.Rows(x).Cells("chsf2").Value = da.Tables(0).Rows(x).Item("Mobil")
        Next
        ' When the box was unchecked, this raises its CheckedChanged handler, which ticks chxb2 on
        ' each row.
        _selectAllPagesCheckBox.Checked = True
    End Sub

    Public Sub ExportSelectedPages()
        ' Reset so a list from an earlier run cannot carry into this one.
        mbil = ""
        Dim i As Integer
        For i = 0 To DtGridView1.Rows.Count - 1
            If DtGridView1.Rows(i).Cells("chxb2").Value = True Then
                If mbil = "" Then
                    mbil = SqlText(DtGridView1.Rows(i).Cells("chsf2").Value)
                End If
                If (i > 0 And i < DtGridView1.Rows.Count) Then
                    mbil = mbil & "','" & SqlText(DtGridView1.Rows(i).Cells("chsf2").Value)
                End If
            End If
        Next
        ' An empty list means no row was ticked, so nothing is queried.
        If mbil = "" Then
            MsgBox("Tidak ada data mobil", MsgBoxStyle.Information)
            DtGridView1.Focus()
            Exit Sub
        End If

        DtGridView2.Rows.Clear()
        ds.Clear()
        ' mbil is wrapped in quotes here, so the ticked vehicles A and B give the filter Mobil in
        ' ('A','B').
        sj = "select Faktur,NoPol,Kirim,Harga,Pembayaran,Mobil,Supplier " & _
             "from Tb_FKirim " & _
             "where Mobil in ('" & mbil & "') " & _
             "order by Kirim,NoPol,Faktur"
        df.LoadToDataSet(sj, ds)
        ' The bar's maximum equals the invoice count, and the loop steps it once per row.
        prgPro.Maximum = ds.Tables(0).Rows.Count
        prgPro.Value = 0
        mf = AppSettings.CarData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex).Item("Mobil")
        ski = Format(AppSettings.StartDate, AppSettings.DateFormat)
        skr = Format(AppSettings.EndDate, AppSettings.DateFormat)
        For x As Integer = 0 To ds.Tables(0).Rows.Count - 1
            DtGridView2.Rows.Add()
            DtGridView2.Rows(x).Cells("chmf").Value = ds.Tables(0).Rows(x).Item("Faktur")
            DtGridView2.Rows(x).Cells("chsf").Value = ds.Tables(0).Rows(x).Item("NoPol")
            DtGridView2.Rows(x).Cells("chkol1").Value = ds.Tables(0).Rows(x).Item("Harga")
            ' LookupStatus reports through the shared StatusText and StatusCode, so both are read
            ' right after the call, before the next row overwrites them.
            AppSettings.LookupStatus(DtGridView2.Rows(x).Cells("chmf").Value, "", DtGridView2.Rows(x).Cells("chsf").Value, AppSettings.StartDate, AppSettings.EndDate)
            DtGridView2.Rows(x).Cells("chket").Value = AppSettings.StatusText
            DtGridView2.Rows(x).Cells("chsr").Value = AppSettings.StatusCode
            prgPro.Value = prgPro.Value + 1
            ' On the last row the bar is reset to zero, leaving it empty once loading ends.
            If ds.Tables(0).Rows.Count - 1 = x Then
                prgPro.Value = 0
            End If
        Next

        cbsua.Checked = True
        DtGridView2.Focus()
    End Sub

    Private Shared Function SqlText(ByVal value As Object) As String
        ' Concatenating with an empty string turns a null cell into an empty string, and doubling
        ' quotes lets the value sit inside a quoted literal; for example, O'Neil becomes O''Neil.
        Return CStr(value & "").Replace("'", "''")
    End Function

    Private Sub cmproses1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmproses1.Click
        Call ExportSelectedPages()
    End Sub

    Private Sub _selectAllPagesCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _selectAllPagesCheckBox.CheckedChanged
        For i = 0 To DtGridView1.Rows.Count - 1
            DtGridView1.Rows(i).Cells("chxb2").Value = _selectAllPagesCheckBox.Checked
        Next
    End Sub

    Private Sub cbsua_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbsua.CheckedChanged
        For i = 0 To DtGridView2.Rows.Count - 1
            DtGridView2.Rows(i).Cells("chxb").Value = cbsua.Checked
        Next
    End Sub

    Private Sub cmcetak_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmcetak.Click
        ' Nothing can be generated without loaded invoices.
        If DtGridView2.Rows.Count = 0 Then
            MsgBox("Tidak ada data faktur", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only selected index 1 proceeds, so the previous row is always row 0, and its NoPol is
        ' the plate being rebuilt.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex = 1 Then
            If MsgBox("Apakah ingin menghapus mobil " & AppSettings.CarData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex).Item("Mobil") & " sampai " & AppSettings.CarData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex - 1).Item("Mobil") & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim mb As String = SqlText(AppSettings.CarData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex - 1).Item("NoPol"))
                ' Old rows for this plate and vehicle list are deleted first, so running the
                ' generation twice does not duplicate them.
                sj = "delete from Rp_Biaya where NoPol='" & mb & "' and Mobil in ('" & mbil & "') "
                df.ExecuteCommand(sj)
                sj = "delete from Rp_SubBiaya where NoPol='" & mb & "' and Mobil in ('" & mbil & "') "
                df.ExecuteCommand(sj)
                For x As Integer = 0 To DtGridView2.Rows.Count - 1
                    ' The status code decides which column pair gets the invoice and status text:
                    ' Biaya Kirim fills the third and fourth values, Solar fills the fifth and
                    ' sixth, and rows with any other code are skipped.
                    Select Case DtGridView2.Rows(x).Cells("chsr").Value
                        Case "Biaya Kirim"
                            sj = "insert into Rp_SubBiaya values('" & mb & "','','" & SqlText(DtGridView2.Rows(x).Cells("chmf").Value) & "','" & SqlText(DtGridView2.Rows(x).Cells("chket").Value) & "','','','',0)"
                            df.ExecuteCommand(sj)
                        Case "Solar"
                            sj = "insert into Rp_SubBiaya values('" & mb & "','','','','" & SqlText(DtGridView2.Rows(x).Cells("chmf").Value) & "','" & SqlText(DtGridView2.Rows(x).Cells("chket").Value) & "','',0)"
                            df.ExecuteCommand(sj)
                    End Select
                Next
                MsgBox("Selesai generate", MsgBoxStyle.Information)
            End If
        Else
            MsgBox("Hanya mobil terakhir yang dapat di hapus", MsgBoxStyle.Critical)
        End If
    End Sub
End Class
