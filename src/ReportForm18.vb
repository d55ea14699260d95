' Queries shipment orders matching the form's filter boxes and date range and shows one grid row
' per order, followed by a bold totals row, and can export the grid to an Excel file. RunSearch
' drives the flow: it refills the shared DsPedidos dataset, makes a second transport lookup for
' each order, derives a remainder from it, then sums the grid. ExportarExcel reads whatever the
' grid holds at that moment, so it reflects the last search and includes its totals row.
' LoadComboItems is a standalone helper that fills any combo box from a query. Pressing Enter in
' the filter fields moves focus the way Tab does.
Partial Public Class ReportForm18

    ''' <summary>
    ''' Shared result set of the order query; RunSearch clears it at the start of each search so
    ''' rows never accumulate across searches.
    ''' </summary>
    Private DsPedidos As DataSet = New DataSet
    Private Conexion As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' Holds the most recent SQL text; LoadComboItems and RunSearch both overwrite it before each
    ''' database call.
    ''' </summary>
    Private Consulta As String
    Private Bandera As Boolean = False

    Private Sub ReportForm18_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Adds the "SELECCIONE" placeholder first, so data items start at index 1, then adds the
    ''' second column (index 1) of each result row. Existing items are not cleared, so calling it
    ''' twice on the same combo duplicates them. An empty result leaves only the placeholder.
    ''' </summary>
    Public Sub LoadComboItems(ByVal cmb As ComboBox, ByVal Ssql As String)
        Dim Ds As New DataSet
        Ds.Clear()

        Consulta = Ssql
        Conexion.CargarDataSet(Consulta, Ds)

        cmb.Items.Add("SELECCIONE")
        For i As Integer = 0 To CInt(Ds.Tables(0).Rows.Count) - 1
            cmb.Items.Add(Ds.Tables(0).Rows(i).Item(1))
        Next

        Ds.Dispose()
    End Sub

    Public Sub RunSearch()
        DsPedidos.Clear()
        Dim Codigo As String = ""
        ' Val turns blank or non-numeric text into 0, and 0 means "no filter". Str puts a leading
        ' space before positive numbers, so "42" becomes " and a.Ref_GuiaSalida =  42". Each
        ' fragment starts with " and" so it can be appended directly to the WHERE clause.
        If Val(CodeToTextBox.Text) <> 0 Then Codigo = Codigo & " and a.Ref_GuiaSalida = " & Str(Val(CodeToTextBox.Text))
        If Val(CodeFromTextBox.Text) <> 0 Then Codigo = Codigo & " and c.Id_Pedidos = " & Str(Val(CodeFromTextBox.Text))

        ' The two left joins on Ubicaciones read locations 18 (alias uub) and 2 (alias ub) for
        ' each order's herramientasid. Text filters are trimmed and have single quotes doubled
        ' before going into the LIKE patterns. Both dates are formatted with
        ' AppSettings.cFormatoFechaMy and the range is inclusive at both ends.
        Consulta = "Select c.herramientasid, ub.Id_Ubicacion, a.Ref_DocumentoSalida, c.Hoja_Ruta, a.Ref_GuiaSalida, b.RazonSocial, uub.Id_Ubicacion, uub.Ubicacion, c.Peso, c.Volumen, c.Dto1, e.abreviatura, c.Estado, c.Base_imponible, c.Cantidad, c.TotalBultos " & _
                " from Zentaza_Salidas a" & _
                " inner Join Empresas_Clientes b" & _
                " On a.AuxPedido = b.Coddelcliente And a.Id_Empresa = " & CStr(AppSettings.IdEmpresa) & _
                " inner join Zentaza_Pedidos c" & _
                " On a.AuxPedido = c.Id_Pedidos And c.Id_Empresa2 = 5" & _
                " inner join Fennelix_UsuariosWeb d" & _
                " On c.Usuario = d.Id_Usuario and b.Id_Empresa = d.Id_Empresa Left Join Ubicaciones uub" & _
                " On c.herramientasid = uub.Id_Herramienta And uub.Id_Ubicacion = 18 Left join Ubicaciones ub On c.herramientasid = ub.Id_Herramienta And ub.Id_Ubicacion = 2 " & _
                " inner join empresas e on a.id_empresa = e.id_empresa" & _
                " Where c.ubicacion LIKE '%" & Trim(CodeTextBox.Text).Replace("'", "''") & "%' and uub.ubicacion LIKE '%" & Trim(NameTextBox.Text).Replace("'", "''") & "%' " & Codigo & _
                " and a.Ref_FechaSalida >= '" & Format(DateFromPicker.Value, AppSettings.cFormatoFechaMy) & "' and a.Ref_FechaSalida <= '" & Format(DateToPicker.Value, AppSettings.cFormatoFechaMy) & _
                "' ORDER by Ref_DocumentoSalida"
        Conexion.CargarDataSet(Consulta, DsPedidos)

        ' Clearing the grid also removes the previous search's totals row before new rows are
        ' added.
        ResultsGrid.Rows.Clear()

        For I As Integer = 0 To DsPedidos.Tables(0).Rows.Count - 1
            Dim WTransporte As Double = 0
            ' Runs one extra query per order, with Ref_DocumentoSalida inserted unquoted as a
            ' number. The looked-up value is then added to zero and reformatted with
            ' AppSettings.cFormatoNumerico2.
            Consulta = "Select TransporteCamb From " & AppSettings.cTablaTransporte & " Where Ref_DocumentoSalida = " & DsPedidos.Tables(0).Rows(I).Item("Ref_DocumentoSalida") & ""

            WTransporte = CDbl(Format(WTransporte + Conexion.DLookUp(Consulta), AppSettings.cFormatoNumerico2))

            ' Remainder is the order's Dto1 minus its transport amount. For example, Dto1 10 and
            ' transport 4 give 6.
            Dim Restante As Double = CDbl(Format(DsPedidos.Tables(0).Rows(I).Item("Dto1") - WTransporte, AppSettings.cFormatoNumerico2))

            With ResultsGrid
                .Rows.Add()
                ' Rows.Count is read after Add, so this column holds a 1-based running number. The
                ' grid's column names do not match the data: "TotalCajas" receives Dto1, "Dto1"
                ' receives the transport amount, and "TotalHL" receives the remainder.
                .Item("Id_Pendientes", .Rows.Count - 1).Value = .Rows.Count
                .Item("idempresa", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Id_Ubicacion")
                .Item("DesEmpresa", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Ref_DocumentoSalida")
                .Item("Ubicacion", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Ubicacion")
                .Item("CentroId", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Id_Ubicacion")
                .Item("Centro", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("abreviatura")
                .Item("Pedido", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Ref_DocumentoSalida")
                .Item("RazonSocial", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("RazonSocial")
                .Item("HojaRuta", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Hoja_Ruta")
                .Item("Estado", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Estado")
                .Item("Guia", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Ref_GuiaSalida")
                .Item("Base_imponible", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Base_imponible")
                .Item("Peso", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Peso")
                .Item("Volumen", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Volumen")
                .Item("Cantidad", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Cantidad")
                .Item("TotalCajas", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Dto1")
                .Item("TotalBultos", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("TotalBultos")
                .Item("CantBultos", .Rows.Count - 1).Value = DsPedidos.Tables(0).Rows(I).Item("Ref_GuiaSalida")
                .Item("Dto1", .Rows.Count - 1).Value = WTransporte
                .Item("TotalHL", .Rows.Count - 1).Value = Restante
            End With
        Next

        ' Blank row that will hold the totals. The summing loop stops at Count - 2 so it excludes
        ' this row; with 3 orders, Count is 4 and i runs 0 to 2.
        ResultsGrid.Rows.Add()

        Dim SumaBase As Double = 0
        Dim SumaPeso As Double = 0
        Dim SumaCajas As Double = 0
        Dim SumaBultos As Double = 0
        Dim SumaTransporte As Double = 0
        Dim SumaHL As Double = 0

        For i As Integer = 0 To CInt(ResultsGrid.Rows.Count) - 2
            ' Sums go through Val on each cell's value, so every column is summed as the number
            ' Val reads from it.
            SumaBase = SumaBase + Val(ResultsGrid.Rows(i).Cells("Base_imponible").Value)
            SumaPeso = SumaPeso + Val(ResultsGrid.Rows(i).Cells("Peso").Value)
            SumaCajas = SumaCajas + Val(ResultsGrid.Rows(i).Cells("TotalCajas").Value)
            SumaBultos = SumaBultos + Val(ResultsGrid.Rows(i).Cells("TotalBultos").Value)
            SumaTransporte = SumaTransporte + Val(ResultsGrid.Rows(i).Cells("Dto1").Value)
            SumaHL = SumaHL + Val(ResultsGrid.Rows(i).Cells("TotalHL").Value)
        Next

        ' Each total is written into the last row with a bold 9-point font. Peso uses Tahoma; the
        ' other totals use Verdana.
        ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("Base_imponible").Value = SumaBase
        With ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("Base_imponible").Style
            .Font = New Font("Verdana", 9, FontStyle.Bold)
        End With

        ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("Peso").Value = SumaPeso
        With ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("Peso").Style
            .Font = New Font("Tahoma", 9, FontStyle.Bold)
        End With

        ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("TotalCajas").Value = SumaCajas
        With ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("TotalCajas").Style
            .Font = New Font("Verdana", 9, FontStyle.Bold)
        End With

        ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("TotalBultos").Value = SumaBultos
        With ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("TotalBultos").Style
            .Font = New Font("Verdana", 9, FontStyle.Bold)
        End With

        ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("Dto1").Value = SumaTransporte
        With ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("Dto1").Style
            .Font = New Font("Verdana", 9, FontStyle.Bold)
        End With

        ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("TotalHL").Value = SumaHL
        With ResultsGrid.Rows(CInt(ResultsGrid.Rows.Count) - 1).Cells("TotalHL").Style
            .Font = New Font("Verdana", 9, FontStyle.Bold)
        End With

        ' Widths are fitted after the totals are written, so the totals row is measured too.
        ResultsGrid.AutoResizeColumns()
        ResultsGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

    End Sub

    Private Sub Buscar(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        RunSearch()
    End Sub

    ''' <summary>
    ''' Character 13 is Enter. Sending Tab moves focus to the next control instead of leaving the
    ''' key in the field.
    ''' </summary>
    Private Sub dtp_Desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateToPicker.KeyPress, DateFromPicker.KeyPress, CodeTextBox.KeyPress, NameTextBox.KeyPress, CodeToTextBox.KeyPress, CodeFromTextBox.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub tbNroGE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodeTextBox.TextChanged, NameTextBox.TextChanged, CodeToTextBox.TextChanged, CodeFromTextBox.TextChanged

    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the shown columns and rows of the list, totals row included, to an Excel workbook the
    ''' user names.
    ''' </summary>
    Public Sub ExportarExcel()
        ' Table columns take each visible grid column's Name, with its HeaderText as the caption,
        ' in the order of the grid's Columns collection. Every cell is copied by that column's
        ' index, so hidden columns are left out.
        Dim table As New DataTable
        Dim shown = ResultsGrid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).ToList()
        For Each column In shown
            table.Columns.Add(column.Name).Caption = column.HeaderText
        Next
        For Each row As DataGridViewRow In ResultsGrid.Rows
            table.Rows.Add(shown.Select(Function(c) row.Cells(c.Index).Value).ToArray())
        Next
        ' Cancelling the dialog returns before anything is written. The table is built either way.
        Using dialog As New SaveFileDialog With {.Filter = "Excel|*.xls"}
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            ' A temporary DevExpress grid bound to the table is created only to use its XLS
            ' export, and it is disposed right after the file is written.
            Using grid As New DevExpress.XtraGrid.GridControl With {.DataSource = table}
                CType(grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView).ExportToXls(dialog.FileName)
            End Using
        End Using
    End Sub

    Private Sub ExpandedList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        ExportarExcel()
    End Sub

End Class
