''' <summary>
''' Lists the non-deleted rows of asbob_ruyhatlari for whichever calling form
''' AppSettings.FormName_flag names, and lets the user soft-delete one with the Delete key. On load
''' it copies a key and a header from that caller, stores a row count, then RefreshGrid builds the
''' query and binds the grid. After a delete it requeries, closes itself and has the caller reload
''' its catalog. The sh helper, the so SQL text and the dataset are shared by every method, and so
''' is rebuilt before each query.
''' </summary>
Public Class MainForm2
    Dim sh As New DataAccess3
    Dim so$
    Dim dataset_asbob As New DataSet
    ''' <summary>
    ''' Holds the count taken on load; RefreshGrid uses it as the flag filter value.
    ''' </summary>
    Dim asbob_idRow As Integer

    Public Sub RefreshGrid()
        ' Empties the rows from the previous load before the dataset is filled again.
        dataset_asbob.Clear()
        ' If the flag matches no case, so keeps whatever SQL it last held.
        Select Case AppSettings.FormName_flag
            Case "StanokFrm"
                ' Val then CStr turns the cell value into a number, so an empty or non-numeric
                ' value becomes 0 and "12abc" becomes 12.
                so = "select asbob_id,asbob_nomi,flag,asbob_prise,benzin_prise,probeg_prise,gruz_probeg_prise,stanokTarif_id from asbob_ruyhatlari where isDeleted='no' and stanokTarif_id=" & CStr(Val(My.Forms.StanokFrm.GridView1.GetFocusedRowCellValue("stanokTarif_id"))) & " and flag=" & CStr(asbob_idRow)
            Case "MaterialFrm", "poyezd_asbob_Page", "new_PoyezdFrm"
                so = "select asbob_id,asbob_nomi,flag,asbob_prise,benzin_prise,probeg_prise,gruz_probeg_prise,stanokTarif_id from asbob_ruyhatlari where isDeleted='no' and asbob_idFK=" & CStr(Val(_keyLabel.Text)) & " and flag=" & CStr(asbob_idRow)
        End Select
        sh.ByOadapter(so, dataset_asbob)
        ' Tables(0) requires the fill to have produced at least one table.
        Me._gridControl.DataSource = dataset_asbob.Tables(0).DefaultView
        Me._gridView.Columns("asbob_id").Visible = False
        Me._gridView.Columns("flag").Visible = False
        Me._gridView.Columns("stanokTarif_id").Visible = False
        Me._gridView.Columns("asbob_nomi").Caption = "ASBOB NOMI"
        Me._gridView.Columns("benzin_prise").Caption = "BENZIN NARXI"
        Me._gridView.Columns("probeg_prise").Caption = "HAQ NARXI"
        Me._gridView.Columns("asbob_prise").AppearanceCell.TextOptions.HAlignment = (DevExpress.Utils.HorzAlignment.Far)
        Me._gridView.Columns("asbob_prise").Caption = "ASBOB NARXI"
        Me._gridView.Columns("gruz_probeg_prise").Caption = "TONNALI HAQ"
        Me._gridView.OptionsView.ColumnAutoWidth = (False)
        ' Autowidth is turned off first so BestFitColumns can size each column to its content.
        Me._gridView.BestFitColumns()
        Me._gridView.Columns("asbob_nomi").SummaryItem.SummaryType = (DevExpress.Data.SummaryItemType.Count)
        Me._gridView.Columns("asbob_prise").SummaryItem.DisplayFormat = ("{0:n2}")
    End Sub

    ''' <summary>
    ''' The argument is pasted into the select list as raw SQL, so "count(asbob_id)" yields "select
    ''' count(asbob_id) as idRow from asbob_ruyhatlari". With no where clause this counts deleted
    ''' rows as well, and CInt converts the scalar.
    ''' </summary>
    Public Function CountRecords(Catalog_id As String) As Integer
        so = "select " & Catalog_id & " as idRow  from asbob_ruyhatlari"
        Return CInt(sh.ByOscoler(so))
    End Function

    Private Sub MainForm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The count must be set before any RefreshGrid call, because the grid query filters on it.
        asbob_idRow = CountRecords("count(asbob_id)")
        ' For any other flag value no fields are copied and the grid is never bound.
        Select Case AppSettings.FormName_flag
            Case "StanokFrm"
                Me._codeTextBox.Text = My.Forms.StanokFrm.Stanoklar_Header.Text
                RefreshGrid()
            Case "MaterialFrm"
                Me._keyLabel.Text = My.Forms.AltLabelSet.KeyLabel.Text
                Me._codeTextBox.Text = My.Forms.AltLabelSet.HeaderTextBox.Text
                RefreshGrid()
            Case "poyezd_asbob_Page"
                Me._keyLabel.Text = My.Forms.poyezdFrm.KeyLabel.Text
                Me._codeTextBox.Text = My.Forms.poyezdFrm.HeaderTextBox.Text
                RefreshGrid()
            Case "new_PoyezdFrm"
                Me._keyLabel.Text = My.Forms.AppSession.KeyLabel.Text
                Me._codeTextBox.Text = My.Forms.AppSession.HeaderTextBox.Text
                RefreshGrid()
        End Select
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles _gridView.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim cvc As MsgBoxResult
            cvc = MsgBox("ochirib tashlamoqchimisiz", MsgBoxStyle.YesNo)
            If cvc = MsgBoxResult.Yes Then
                so = "update asbob_ruyhatlari set isDeleted='yes' where asbob_id=" & CStr(Val(_gridView.GetFocusedRowCellValue("asbob_id")))
                sh.ByOnguery(so)

                so = String.Concat(New String() {"update asbob_ruyhatlari set isDeleted='yes' where asbob_id=", _
                     CStr(Val(_gridView.GetFocusedRowCellValue("asbob_id"))), _
                     " and asbob_prise=", _
                     CStr(Val(_gridView.GetFocusedRowCellValue("asbob_prise"))), _
                     " and flag=", _
                     CStr(Val(_keyLabel.Text))})
                sh.ByOnguery(so)

                ' This runs after the update, so the just-marked row no longer counts and the
                ' tariff is removed only when no remaining row references it.
                so = "delete from stanok_tarif where stanokTarif_id=" & CStr(Val(_gridView.GetFocusedRowCellValue("stanokTarif_id"))) & " and not exists (select 1 from asbob_ruyhatlari a where a.isDeleted='no' and a.stanokTarif_id=stanok_tarif.stanokTarif_id)"
                sh.ByOnguery(so)

                RefreshGrid()
                ' The grid is refreshed before the form closes, and each branch closes before
                ' asking its own caller to reload.
                Select Case AppSettings.FormName_flag
                    Case "StanokFrm"
                        Me.Close()
                        My.Forms.StanokFrm.LoadCatalogByFuelType("")
                    Case "MaterialFrm"
                        Me.Close()
                        My.Forms.AltLabelSet.LoadCatalog("", 0)
                    Case "poyezd_asbob_Page"
                        Me.Close()
                        My.Forms.poyezdFrm.LoadCatalog("", 0)
                    Case "new_PoyezdFrm"
                        Me.Close()
                        My.Forms.AppSession.LoadCatalog("", 0)
                End Select
            End If
        End If
    End Sub
End Class
