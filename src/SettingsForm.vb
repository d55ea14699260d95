Partial Public Class SettingsForm

    ''' <summary>
    ''' Holds the rows of the latest lookup; Cargar clears and refills it on each load.
    ''' </summary>
    Dim dsLista As New DataSet

    Dim Cls_Conexion As New DataAccess3

    ''' <summary>
    ''' Cargar fills codcliente, nombcliente and fecha from the calling form, and SaveRow reads them
    ''' later, so SaveRow relies on Cargar having run first.
    ''' </summary>
    Dim sSql As String,
        codcliente As String,
    nombcliente As String,
    fecha As String

    ''' <summary>
    ''' Picks the source form from AppSettings.SettingsCallerForm; for any other caller name the
    ''' three fields stay Nothing.
    ''' </summary>
    Private Sub Cargar(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case AppSettings.SettingsCallerForm
            Case "frmRecepcionDespachosXML"
                codcliente = My.Forms.BaseLabelSet.apgc.GetFocusedRowCellValue("Nombre Cliente")
                nombcliente = My.Forms.BaseLabelSet.apgc.GetFocusedRowCellValue("numpedido")
                fecha = My.Forms.BaseLabelSet.apbm.Text

            Case "frmRecepcionDespachosXMLFV"
                codcliente = My.Forms.AltLabelSet.anfn.GetFocusedRowCellValue("Cod. Cliente")
                nombcliente = My.Forms.AltLabelSet.anfn.GetFocusedRowCellValue("Nomb. Cliente")
                fecha = My.Forms.AltLabelSet.anee.Text

        End Select

        ' Clearing first keeps rows from an earlier load out of the table.
        dsLista.Clear()

        ' Val keeps only the leading number of fecha, so "12abc" gives 12 and non-numeric text
        ' gives 0; single quotes in codcliente are doubled.
        sSql = "Select top 1 * from XMLRecepcion Where Numxml = " & Val(fecha) & "" & Replace(codcliente, "'", "''")
        Cls_Conexion.FillDataSet(sSql, dsLista)

        ' With "top 1" the query returns at most one row, and each added grid row is filled from
        ' the dataset row with the same index.
        For i As Integer = 0 To dsLista.Tables(0).Rows.Count - 1
            _resultGrid.Rows.Add()
            _resultGrid.Rows(i).Cells("codcliente").Value = dsLista.Tables(0).Rows(i).Item("Cod. Cliente")
            _resultGrid.Rows(i).Cells("Cod. Cliente").Value = dsLista.Tables(0).Rows(i).Item("Cod. Cliente")
            _resultGrid.Rows(i).Cells("numpedido").Value = dsLista.Tables(0).Rows(i).Item("Num. Pedido")
            _resultGrid.Rows(i).Cells("codpedido").Value = dsLista.Tables(0).Rows(i).Item("codpedido")
            _resultGrid.Rows(i).Cells("Numpedido1").Value = dsLista.Tables(0).Rows(i).Item("Numpedido1")
        Next

    End Sub


    ''' <summary>
    ''' Builds the insert from the shared fields plus the trimmed Numpedido1 of grid row fila,
    ''' doubling single quotes in each text value.
    ''' </summary>
    Public Sub SaveRow(ByVal fila As Integer)

        sSql = "Insert into RutasAsignadasProsoft(fecha, codcliente, nombcliente, numpedido, codautoriz, status)" &
                " Values('" & Replace(codcliente, "'", "''") & "','" &
                Replace(nombcliente, "'", "''") & "','" & Replace(fecha, "'", "''") & "','" &
                Replace(Trim(_resultGrid.Rows(fila).Cells("Numpedido1").Value), "'", "''") & "','0')"

        Cls_Conexion.ExecuteNonQuery(sSql)

    End Sub


    ''' <summary>
    ''' Reads Numpedido1 and the numeric value of codcliente from grid row fila.
    ''' </summary>
    Public Sub UpdateRow(ByVal fila As Integer)

        sSql = "Insert into RutasAsignadasProsoft(fecha, codcliente, nombcliente, numpedido, codautoriz, status)" &
                " Values('" & Replace(Trim(_resultGrid.Rows(fila).Cells("Numpedido1").Value), "'", "''") & "','" &
                Val(_resultGrid.Rows(fila).Cells("codcliente").Value)

        Cls_Conexion.ExecuteNonQuery(sSql)

    End Sub

    ''' <summary>
    ''' Rows with a blank Numpedido1 are skipped; a Cliente cell whose Val is 0, including an empty
    ''' cell, goes to SaveRow, and any other value goes to UpdateRow.
    ''' </summary>
    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        For i As Integer = 0 To _resultGrid.Rows.Count - 1

            If Trim(_resultGrid.Rows(i).Cells("Numpedido1").Value) = "" Then

            Else
                If Val(_resultGrid.Rows(i).Cells("Cliente").Value) = 0 Then
                    SaveRow(i)
                Else
                    UpdateRow(i)
                End If
            End If
        Next

        ' The message shows after the loop whether or not any row was written.
        MsgBox("Registro Grabado satisfactoriamente", vbInformation)

    End Sub

    ''' <summary>
    ''' Closes the form without writing anything.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
