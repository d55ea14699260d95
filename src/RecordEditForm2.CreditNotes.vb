' Loads credit-note rows for the transaction chosen in ProductLookUp into _resultTable and shows
' them in ItemsGrid, with column visibility and captions set by AppSettings. When a grid cell
' changes, the form recomputes each checked row's Col_Total and rolls the checked rows into the
' subtotal, base, total and balance boxes. Status labels switch between read-only and read-write
' text, driven by the chosen currency or by the record's estado on Velmerix. Key handlers move
' focus on Enter, filter numeric input and open SearchForm. _resultTable, _commandText, _database,
' _editMode, _lookupData and AppSettings are the state shared by these handlers.
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ExtraChargeBox and OtherChargeBox are added into TotalBox only when the category is not
    ''' EXENTO; ChargeBox, HandlingBox and Insurance are added in both cases.
    ''' </summary>
    Friend ExtraChargeBox As System.Windows.Forms.TextBox
    Friend OtherChargeBox As System.Windows.Forms.TextBox
    Friend TotalBox As System.Windows.Forms.TextBox
    Friend ChargeBox As System.Windows.Forms.TextBox
    Friend RecordComboBox As System.Windows.Forms.ComboBox
    Friend CurrencyLabel As System.Windows.Forms.Label
    Friend RemarkTextBox As System.Windows.Forms.TextBox
    Friend RowCountLabel As System.Windows.Forms.Label
    Friend SelectedCountLabel As System.Windows.Forms.Label
    Friend BranchComboBox As System.Windows.Forms.ComboBox
    Friend PrefixBox As System.Windows.Forms.TextBox
    Friend CombinedBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Bound to _resultTable by ReloadItemsGrid, and read back as a DataTable in
    ''' OnCellValueChanged, so its DataSource must stay a DataTable.
    ''' </summary>
    Friend ItemsGrid As DevExpress.XtraGrid.GridControl
    Friend ItemsView As GridView
    ''' <summary>
    ''' Its EditValue is the transaction id used in the credit-note query, and its Col_Moneda column
    ''' feeds CurrencyLabel.
    ''' </summary>
    Friend ProductLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend FirstColumn As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' OnRemoveClick acts only on the focused row of this view and only when exactly one row is
    ''' selected.
    ''' </summary>
    Friend SearchView As GridView
    Friend HandlingBox As System.Windows.Forms.TextBox
    Friend DiscountBox As System.Windows.Forms.TextBox
    Friend BalanceBox As System.Windows.Forms.TextBox
    Friend WithholdingBox As System.Windows.Forms.TextBox
    Friend ServiceBox As System.Windows.Forms.TextBox
    Friend SubtotalBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Appends the queried credit notes to _resultTable rather than replacing it. It then rebinds
    ''' the grid, hides columns and locks editing, and updates the row count.
    ''' </summary>
    Public Sub ReloadItemsGrid()
        Dim ds As DataSet = CreateDataSet()
        BindReport()
        ' sWhere starts with "and" so it can follow the idtransaccion condition directly. "TODAS"
        ' means no branch filter, and single quotes are doubled so a branch name cannot end the
        ' literal.
        Dim sWhere As String = ""
        If BranchComboBox.Text <> "TODAS" Then
            sWhere = sWhere & "and idsucursal='" & Replace(BranchComboBox.Text, "'", "''") & "'"
        End If
        ' No Case Else exists, so any other database type leaves _commandText holding whatever the
        ' previous command was.
        Select Case AppSettings.DatabaseType
            Case "Velmerix"
                ' Val turns a missing or non-numeric EditValue into 0, so no lookup selection
                ' queries transaction 0.
                _commandText = "select * from col_notacreditos inner join compras on compras.idcompra=col_notacreditos.col_idcompra where col_notacreditos.col_idtransaccion=" & Val(ProductLookUp.EditValue) & " " & sWhere & "  group by col_notacreditos.no_nota"
            Case "SAE"
                _commandText = "select * from notascredito where idtransaccion=" & Val(ProductLookUp.EditValue) & " " & sWhere & "  order by no_nota"
        End Select
        _database.FillDataSet(_commandText, ds)

        ' New rows are written at index i, which starts at _resultTable's current row count, so
        ' that each Rows.Add creates the row at index i.
        Dim i As Integer = _resultTable.Rows.Count - 1
        i = i + 1
        Dim j As Integer
        Dim k As Integer
        ' With an empty result nothing is appended, but the grid is still rebound and the column
        ' setup below still runs.
        For j = 0 To ds.Tables(0).Rows.Count - 1
            _resultTable.Rows.Add()
            ' Each new row starts unchecked, so it is left out of the subtotal in
            ' OnCellValueChanged until the user ticks chkmostrar.
            _resultTable.Rows(i)("idcliente") = 0
            _resultTable.Rows(i)("chkmostrar") = False
            Select Case AppSettings.DatabaseType
                ' SAE rows get fixed defaults for fields that its query does not supply, so later
                ' code reading them finds values rather than nulls.
                Case "SAE"
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("idproveedor") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("montoflete") = ds.Tables(0).Rows(j)("montoflete")
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("Observaciones") = ""
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("cantidad") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("OC") = ""
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("sem") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("pltbilling") = 0
                    _resultTable.Rows(_resultTable.Rows.Count - 1)("pltmaint") = 0
                ' Each column is copied by the same name, so it must exist in both the query
                ' result and _resultTable or the DataRow indexer throws.
                Case "Velmerix"
                    _resultTable.Rows(i)("no_guia") = ds.Tables(0).Rows(j)("no_guia")
                    _resultTable.Rows(i)("desproducto") = ds.Tables(0).Rows(j)("desproducto")
                    _resultTable.Rows(i)("origen") = ds.Tables(0).Rows(j)("origen")
                    _resultTable.Rows(i)("plantel") = ds.Tables(0).Rows(j)("plantel")
                    _resultTable.Rows(i)("ubicacion") = ds.Tables(0).Rows(j)("ubicacion")
                    _resultTable.Rows(i)("organizacion") = ds.Tables(0).Rows(j)("organizacion")
                    _resultTable.Rows(i)("destino") = ds.Tables(0).Rows(j)("destino")
                    _resultTable.Rows(i)("grupo") = ds.Tables(0).Rows(j)("grupo")
                    _resultTable.Rows(i)("sku") = ds.Tables(0).Rows(j)("sku")
                    _resultTable.Rows(i)("bag_no") = ds.Tables(0).Rows(j)("bag_no")
                    _resultTable.Rows(i)("no_documento") = ds.Tables(0).Rows(j)("no_documento")
                    _resultTable.Rows(i)("TipoDocVenta") = ds.Tables(0).Rows(j)("TipoDocVenta")
                    _resultTable.Rows(i)("clan") = ds.Tables(0).Rows(j)("clan")
                    _resultTable.Rows(i)("cantidad") = ds.Tables(0).Rows(j)("cantidad")
                    _resultTable.Rows(i)("subclan") = ds.Tables(0).Rows(j)("subclan")
                    _resultTable.Rows(i)("ume") = ds.Tables(0).Rows(j)("ume")
                    _resultTable.Rows(i)("pltbilling") = ds.Tables(0).Rows(j)("pltbilling")
                    _resultTable.Rows(i)("DescProducto") = ds.Tables(0).Rows(j)("DescProducto")
                    _resultTable.Rows(i)("intercambio") = ds.Tables(0).Rows(j)("intercambio")
                    _resultTable.Rows(i)("AlmacenOri") = ds.Tables(0).Rows(j)("AlmacenOri")
                    _resultTable.Rows(i)("AlmacenDes") = ds.Tables(0).Rows(j)("AlmacenDes")
                    _resultTable.Rows(i)("ConsecutivoFact") = ds.Tables(0).Rows(j)("ConsecutivoFact")
                    _resultTable.Rows(i)("Observaciones") = ds.Tables(0).Rows(j)("Observaciones")
                    _resultTable.Rows(i)("modeloeq") = ds.Tables(0).Rows(j)("modeloeq")
                    _resultTable.Rows(i)("OC") = ds.Tables(0).Rows(j)("OC")
                    _resultTable.Rows(i)("sem") = ds.Tables(0).Rows(j)("sem")
                    _resultTable.Rows(i)("CreadoPor") = ds.Tables(0).Rows(j)("CreadoPor")
                    _resultTable.Rows(i)("pltmaint") = ds.Tables(0).Rows(j)("pltmaint")
                    _resultTable.Rows(i)("idorganizacion") = ds.Tables(0).Rows(j)("idorganizacion")
                    _resultTable.Rows(i)("FechaEntregaReal") = ds.Tables(0).Rows(j)("FechaEntregaReal")
                    _resultTable.Rows(i)("FechaSalida") = ds.Tables(0).Rows(j)("FechaSalida")
                    _resultTable.Rows(i)("FechaRecepcion") = ds.Tables(0).Rows(j)("FechaRecepcion")
                    _resultTable.Rows(i)("FechaEntrega") = ds.Tables(0).Rows(j)("FechaEntrega")
                    _resultTable.Rows(i)("FechaSalidaCliente") = ds.Tables(0).Rows(j)("FechaSalidaCliente")
                    _resultTable.Rows(i)("FechaEntregada") = ds.Tables(0).Rows(j)("FechaEntregada")
                    _resultTable.Rows(i)("FechaEnviada") = ds.Tables(0).Rows(j)("FechaEnviada")
                    _resultTable.Rows(i)("FechaFactura") = ds.Tables(0).Rows(j)("FechaFactura")
                    _resultTable.Rows(i)("FechaLimite") = ds.Tables(0).Rows(j)("FechaLimite")
                    _resultTable.Rows(i)("fechacita") = ds.Tables(0).Rows(j)("fechacita")
                    _resultTable.Rows(i)("pedido") = ds.Tables(0).Rows(j)("pedido")
                    _resultTable.Rows(i)("Moneda") = ds.Tables(0).Rows(j)("Moneda")
            End Select
            ' Columns copied for both database types, so both queries must return them.
            _resultTable.Rows(i)("idcompra") = ds.Tables(0).Rows(j)("idcompra")
            _resultTable.Rows(i)("sede") = ds.Tables(0).Rows(j)("sede")
            _resultTable.Rows(i)("fecha") = ds.Tables(0).Rows(j)("fecha")
            _resultTable.Rows(i)("notas") = ds.Tables(0).Rows(j)("notas")
            _resultTable.Rows(i)("no_remision") = ds.Tables(0).Rows(j)("no_remision")
            _resultTable.Rows(i)("seriearticulo") = ds.Tables(0).Rows(j)("seriearticulo")
            _resultTable.Rows(i)("serierastreo") = ds.Tables(0).Rows(j)("serierastreo")
            _resultTable.Rows(i)("bagid") = ds.Tables(0).Rows(j)("bagid")
            _resultTable.Rows(i)("descripcion") = ds.Tables(0).Rows(j)("descripcion")
            _resultTable.Rows(i)("brdrvs") = ds.Tables(0).Rows(j)("brdrvs")
            _resultTable.Rows(i)("cfp") = ds.Tables(0).Rows(j)("cfp")
            _resultTable.Rows(i)("UmeDes") = ds.Tables(0).Rows(j)("UmeDes")
            _resultTable.Rows(i)("SalidaBG") = ds.Tables(0).Rows(j)("SalidaBG")
            ' SalidaAG and DescuentoP start at 0. OnCellValueChanged can later fill SalidaAG from
            ' Costo, and both enter the Col_Total formula.
            _resultTable.Rows(i)("SalidaAG") = 0
            _resultTable.Rows(i)("DescuentoP") = 0
            ' Col_Total is montoflete + SalidaAG - DescuentoP, read through the grid view at row
            ' handle i and formatted to two decimals. For example, 150 + 0 - 0 gives "150.00".
            _resultTable.Rows(i)("Col_Total") = Format(Val(ItemsView.GetRowCellValue(i, "montoflete")) + Val(ItemsView.GetRowCellValue(i, "SalidaAG")) - Val(ItemsView.GetRowCellValue(i, "DescuentoP")), "0.00")
            i = i + 1
        Next
        ItemsGrid.DataSource = _resultTable
        ' Auto width is turned off so the widths from BestFitColumns are kept instead of being
        ' squeezed to the grid's width.
        ItemsView.OptionsView.ColumnAutoWidth = False
        ItemsView.BestFitColumns()
        ' Every column named here and below must exist in the bound table. The SAE block hides the
        ' fields that only the Velmerix query fills.
        ItemsView.Columns.Item("idcliente").Visible = False
        ItemsView.Columns.Item("idtransaccion").Visible = False
        ItemsView.Columns.Item("idproveedor").Visible = False
        ItemsView.Columns.Item("Garantia").Visible = False
        ItemsView.Columns.Item("chkImagen").Visible = False
        ItemsView.Columns.Item("serierastreo").Visible = False
        ItemsView.Columns.Item("bagid").Visible = False
        ItemsView.Columns.Item("idsucursal").Visible = False
        ItemsView.Columns.Item("brdrvs").Visible = False
        ItemsView.Columns.Item("idorganizacion").Visible = False
        ItemsView.Columns.Item("SalidaAG").Visible = False
        ItemsView.Columns.Item("DescuentoP").Visible = False
        If AppSettings.DatabaseType = "SAE" Then
            ItemsView.Columns.Item("pedido").Visible = False
            ItemsView.Columns.Item("plantel").Visible = False
            ItemsView.Columns.Item("TipoDocVenta").Visible = False
            ItemsView.Columns.Item("cantidad").Visible = False
            ItemsView.Columns.Item("grupo").Visible = False
            ItemsView.Columns.Item("sku").Visible = False
            ItemsView.Columns.Item("ume").Visible = False
            ItemsView.Columns.Item("DescProducto").Visible = False
            ItemsView.Columns.Item("modeloeq").Visible = False
            ItemsView.Columns.Item("ConsecutivoFact").Visible = False
            ItemsView.Columns.Item("FechaEntrega").Visible = False
            ItemsView.Columns.Item("intercambio").Visible = False
            ItemsView.Columns.Item("AlmacenOri").Visible = False
            ItemsView.Columns.Item("AlmacenDes").Visible = False
            ItemsView.Columns.Item("clan").Visible = False
            ItemsView.Columns.Item("subclan").Visible = False
            ItemsView.Columns.Item("OC").Visible = False
            ItemsView.Columns.Item("sem").Visible = False
            ItemsView.Columns.Item("CreadoPor").Visible = False
            ItemsView.Columns.Item("pltmaint").Visible = False
            ItemsView.Columns.Item("idorganizacion").Visible = False
        End If
        ' Captions come from settings, so these ten columns must exist even on SAE, where several
        ' of them are hidden.
        ItemsView.Columns.Item("plantel").Caption = AppSettings.ColumnCaption1
        ItemsView.Columns.Item("ubicacion").Caption = AppSettings.ColumnCaption2
        ItemsView.Columns.Item("organizacion").Caption = AppSettings.ColumnCaption3
        ItemsView.Columns.Item("bag_no").Caption = AppSettings.ColumnCaption4
        ItemsView.Columns.Item("no_documento").Caption = AppSettings.ColumnCaption5
        ItemsView.Columns.Item("clan").Caption = AppSettings.ColumnCaption6
        ItemsView.Columns.Item("TipoDocVenta").Caption = AppSettings.ColumnCaption7
        ItemsView.Columns.Item("subclan").Caption = AppSettings.ColumnCaption8
        ItemsView.Columns.Item("ume").Caption = AppSettings.ColumnCaption9
        ItemsView.Columns.Item("pltbilling").Caption = AppSettings.ColumnCaption10
        ' Every column is locked first. Costo is then the only one reopened for editing, and
        ' chkmostrar only gets its focus back.
        For k = 0 To ItemsView.Columns.Count - 1
            ItemsView.Columns.Item(k).OptionsColumn.AllowEdit = False
            ItemsView.Columns.Item(k).OptionsColumn.AllowFocus = False
        Next
        ItemsView.Columns.Item("Costo").OptionsColumn.AllowEdit = True
        ItemsView.Columns.Item("Costo").OptionsColumn.AllowFocus = True
        ItemsView.Columns.Item("chkmostrar").OptionsColumn.AllowFocus = True
        ' RowCount counts the rows the view shows, which can differ from _resultTable's row count
        ' when a filter is active.
        RowCountLabel.Text = CStr(ItemsView.RowCount)
    End Sub

    ''' <summary>
    ''' Repeats the currency check of OnProductValidating without rereading the currency. A currency
    ''' equal to AppSettings.DefaultCurrency gives read-write text, and any other non-empty currency
    ''' gives read-only text.
    ''' </summary>
    Private Sub ValidateSelection(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If CurrencyLabel.Text = "" Then
            MsgBox("Seleccione el pedido", MsgBoxStyle.Information)
        Else
            If AppSettings.DefaultCurrency = CurrencyLabel.Text Then
                Label10.Text = "*Lectura-Escritura*"
                StatusLabel.Text = "*Lectura-Escritura*"
            Else
                Label10.Text = "*Solo Lectura*"
                StatusLabel.Text = "*Solo Lectura*"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the loader from two switches: _editMode = 1 against any other value, and NewRecordFlag
    ''' "Si" against any other text. It then restores the saved grid layout and puts focus on the
    ''' first cell.
    ''' </summary>
    Private Sub ApplyModeAndRefresh(ByVal sender As Object, ByVal e As System.EventArgs)
        If _editMode = 1 Then
            If AppSettings.NewRecordFlag = "Si" Then
                LoadRecords()
            Else
                LoadResults()
            End If
        Else
            If AppSettings.NewRecordFlag = "Si" Then
                LoadRecordsWithTotals()
            Else
                ReloadItemsGrid()
            End If
        End If
        AppSettings.ApplyGridLayout(ItemsView, "chkImagen")
        ' Focusing row handle 0 needs at least one row, so an empty table skips the focus step.
        If _resultTable.Rows.Count > 0 Then
            ItemsView.Focus()
            ItemsGrid.Focus()
            ItemsView.FocusedRowHandle = 0
            ItemsView.FocusedColumn = FirstColumn
        End If
    End Sub

    ''' <summary>
    ''' Val then CInt turns non-numeric IdLabel text into 0 before it is passed to ProcessItem.
    ''' </summary>
    Private Sub OnAddClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ProcessItem(CInt(Val(IdLabel.Text)), True, True, "")
    End Sub

    Private Sub OnRemoveClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With zero or several rows selected, nothing happens and no message is shown. The id
        ' check compares the focused row's Col_idcotizacion with IdLabel's numeric value.
        If SearchView.SelectedRowsCount = 1 Then
            If SearchView.GetFocusedRowCellValue("Col_idcotizacion") = Val(IdLabel.Text) Then
                ProcessItem(CInt(Val(IdLabel.Text)), False, True, "")
            Else
                MsgBox("Sin permiso para eliminar esta cotizacion.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub OnNoOpClickOne(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnNoOpClickTwo(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Recomputes TotalBox and BalanceBox from the current box values. idGo is never changed, so
    ''' SelectedCountLabel is always reset to "0" here.
    ''' </summary>
    Public Sub RecalculateTotals2()
        Dim idGo As Integer = 0
        If _categoryComboBox.Text = "EXENTO" Then
            TotalBox.Text = Format(Val(BaseAmount.Text) + Val(ChargeBox.Text) + Val(HandlingBox.Text) + Val(Insurance.Text), "0.00")
        Else
            TotalBox.Text = Format(Val(BaseAmount.Text) + Val(ExtraChargeBox.Text) + Val(OtherChargeBox.Text) + Val(ChargeBox.Text) + Val(HandlingBox.Text) + Val(Insurance.Text), "0.00")
        End If
        ' Balance is Total - Discount - Paid - Withholding + Adjustment. For example, 100 - 10 -
        ' 50 - 5 + 0 gives 35. CStr is used rather than a "0.00" format, so the decimals shown
        ' follow the raw Double.
        BalanceBox.Text = CStr(Val(TotalBox.Text) - Val(DiscountBox.Text) - Val(PaidBox.Text) - Val(WithholdingBox.Text) + Val(AdjustmentBox.Text))
        SelectedCountLabel.Text = CStr(idGo)
    End Sub

    Private Sub OnSummaryClick(ByVal sender As Object, ByVal e As System.EventArgs)
        SetSummaryText()
    End Sub

    Private Sub OnSearchKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            ' F5 stores the trimmed remark in req.Notas for the record whose cod is IdLabel's
            ' numeric value, then ClearState resets the form.
            _commandText = "update req set Notas='" & Replace(Trim(RemarkTextBox.Text), "'", "''") & "' where cod=" & Val(IdLabel.Text)
            _database.ExecuteCommand(_commandText)
            ClearState()
        End If
    End Sub

    Private Sub OnEnterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            ' Enter is turned into a simulated Tab keystroke, so focus moves to the next control
            ' in tab order.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Acts only on Velmerix when the combo has a selection and _editMode is not -1. The combo's
    ''' SelectedIndex is used as the row index into _lookupData.Tables(0), so the combo items must
    ''' be in the same order as those rows.
    ''' </summary>
    Private Sub OnItemSelectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If AppSettings.DatabaseKind = "Velmerix" Then
            If Not RecordComboBox.SelectedIndex = -1 And Not _editMode = -1 Then
                Dim estado As Object = _lookupData.Tables(0).Rows(RecordComboBox.SelectedIndex)("estado")
                ' AUTORIZADO puts "AUTORIZADO" in Label10 and read-only text in StatusLabel. Any
                ' estado other than AUTORIZADO or ABIERTO leaves both labels as they were.
                If estado = "AUTORIZADO" Then
                    Label10.Text = "AUTORIZADO"
                    StatusLabel.Text = "*Solo Lectura*"
                ElseIf estado = "ABIERTO" Then
                    Label10.Text = "*Lectura-Escritura*"
                    StatusLabel.Text = "*Lectura-Escritura*"
                End If

                PrimaryInfoBox.Text = CStr(_lookupData.Tables(0).Rows(RecordComboBox.SelectedIndex)("cliente"))
                SecondaryInfoBox.Text = CStr(_lookupData.Tables(0).Rows(RecordComboBox.SelectedIndex)("moneda"))
            End If
        End If
    End Sub

    Private Sub OnFilterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            ' On Enter, an empty field is filled with "0.00" before focus moves on, so later Val
            ' calls read an explicit zero.
            If Trim(sender.Text) = "" Then
                sender.Text = "0.00"
            End If
            SendKeys.Send("{TAB}")
        End If
        ' Backspace always passes. Any other key that IsNumericKey rejects is swallowed by setting
        ' KeyChar to Chr(0). Enter also goes through this check after the Tab is sent.
        If Not e.KeyChar = Chr(8) Then
            If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In edit mode 1, a note number whose Val is 0 (empty or non-numeric) triggers ShowRemark.
    ''' CombinedBox is always rebuilt as prefix plus note, so "NC" and "15" give "NC15".
    ''' </summary>
    Private Sub OnBaseRateValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If _editMode = 1 Then
            If Val(NoteTextBox.Text) = 0 Then
                ShowRemark()
            End If
            CombinedBox.Text = PrefixBox.Text & NoteTextBox.Text
        End If
    End Sub

    Private Sub OnPopupFilter(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.PopupFilterEventArgs)

    End Sub

    Private Sub OnProductValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Reads the currency from the row currently selected in the lookup, then applies the same
        ' read-only or read-write rule as ValidateSelection.
        CurrencyLabel.Text = CStr(ProductLookUp.GetColumnValue("Col_Moneda"))
        If CurrencyLabel.Text = "" Then
            MsgBox("Seleccione el pedido", MsgBoxStyle.Information)
        Else
            If AppSettings.DefaultCurrency = CurrencyLabel.Text Then
                Label10.Text = "*Lectura-Escritura*"
                StatusLabel.Text = "*Lectura-Escritura*"
            Else
                Label10.Text = "*Solo Lectura*"
                StatusLabel.Text = "*Solo Lectura*"
            End If
        End If
    End Sub

    Private Sub OnLayoutClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Saved under the "chkImagen" key that ApplyModeAndRefresh passes to ApplyGridLayout, so
        ' both calls must use the same key.
        AppSettings.SaveGridLayout(ItemsView, "chkImagen", Me)
    End Sub

    ''' <summary>
    ''' Optionally spreads an edited Costo to every row with the same sku, then recomputes Col_Total
    ''' for the checked rows and rebuilds the subtotal, base, total, balance and selected count.
    ''' </summary>
    Private Sub OnCellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Dim selectedCount As Integer
        Dim subtotal As Double
        Dim table As DataTable
        Dim k As Integer
        ' AndAlso makes the confirmation appear only for the colCosto column. A Yes copies the
        ' focused row's Costo into SalidaAG of every visible row whose sku matches, which feeds
        ' the Col_Total formula below.
        If e.Column.Name = "colCosto" AndAlso MsgBox("Aplicar el valor a todos los registros con " & ItemsView.GetFocusedRowCellValue("sku") & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For rowIndex As Integer = 0 To ItemsView.RowCount - 1
                If ItemsView.GetRowCellValue(rowIndex, "sku") = ItemsView.GetFocusedRowCellValue("sku") Then
                    ItemsView.SetRowCellValue(rowIndex, "SalidaAG", ItemsView.GetFocusedRowCellValue("Costo"))
                End If
            Next
        End If
        ' A negative handle means no data row is focused, so the totals are left as they were.
        If ItemsView.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        ItemsView.GetFocusedRow()
        BaseAmount.Clear()
        selectedCount = 0
        subtotal = 0
        ' Totals are summed from the bound DataTable, not from the view, so checked rows hidden by
        ' a grid filter still count.
        table = CType(ItemsGrid.DataSource, DataTable)
        For k = 0 To table.Rows.Count - 1
            If table.Rows(k)("chkmostrar") = True Then
                Dim row As DataRow = table.Rows(k)
                ' For example, montoflete 150, SalidaAG 20 and DescuentoP 5 give a Col_Total of
                ' 165.
                row("Col_Total") = Val(Val(row("montoflete")) + Val(row("SalidaAG"))) - Val(row("DescuentoP"))
                row.EndEdit()
                ' AcceptChanges marks the row unchanged after Col_Total is rewritten, so these
                ' recalculated totals do not leave the row in a modified state.
                row.AcceptChanges()
                subtotal += Val(table.Rows(k)("Col_Total"))
                selectedCount = selectedCount + 1
            End If
        Next
        SubtotalBox.Text = Format(subtotal, "0.00")
        ' Base is subtotal + service + freight. For example, 165 + 10 + 0 gives "175.00". TotalBox
        ' and BalanceBox then follow the same formulas as RecalculateTotals2.
        BaseAmount.Text = Format(subtotal + Val(ServiceBox.Text) + Val(FreightBox.Text), "0.00")
        If _categoryComboBox.Text = "EXENTO" Then
            TotalBox.Text = Format(Val(BaseAmount.Text) + Val(ChargeBox.Text) + Val(HandlingBox.Text) + Val(Insurance.Text), "0.00")
        Else
            TotalBox.Text = Format(Val(BaseAmount.Text) + Val(ExtraChargeBox.Text) + Val(OtherChargeBox.Text) + Val(ChargeBox.Text) + Val(HandlingBox.Text) + Val(Insurance.Text), "0.00")
        End If
        BalanceBox.Text = CStr(Val(TotalBox.Text) - Val(DiscountBox.Text) - Val(PaidBox.Text) - Val(WithholdingBox.Text) + Val(AdjustmentBox.Text))
        SelectedCountLabel.Text = CStr(selectedCount)
        ' On Velmerix this refreshes the status labels as OnItemSelectionChanged does, except that
        ' AUTORIZADO shows "*Solo Lectura*" in both labels here. It then calls RecalculateAmounts.
        If AppSettings.DatabaseKind = "Velmerix" Then
            If Not RecordComboBox.SelectedIndex = -1 And Not _editMode = -1 Then
                Dim estado As Object = _lookupData.Tables(0).Rows(RecordComboBox.SelectedIndex)("estado")
                If estado = "AUTORIZADO" Then
                    Label10.Text = "*Solo Lectura*"
                    StatusLabel.Text = "*Solo Lectura*"
                ElseIf estado = "ABIERTO" Then
                    Label10.Text = "*Lectura-Escritura*"
                    StatusLabel.Text = "*Lectura-Escritura*"
                End If
                PrimaryInfoBox.Text = CStr(_lookupData.Tables(0).Rows(RecordComboBox.SelectedIndex)("cliente"))
                SecondaryInfoBox.Text = CStr(_lookupData.Tables(0).Rows(RecordComboBox.SelectedIndex)("moneda"))
                RecalculateAmounts()
            End If
        End If
    End Sub

    Private Sub OnLookupOpened(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Opens the lookup's dropdown as soon as this event fires, so the user sees the list
        ' without clicking the arrow.
        ProductLookUp.ShowPopup()
    End Sub

    Private Sub OnNavigateNextClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Both navigation buttons open the same modal search with context "vale", so they
        ' currently behave the same.
        AppSettings.SearchContext = "vale"
        My.Forms.SearchForm.ShowDialog()
    End Sub

    Private Sub OnNavigatePreviousClick(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.SearchContext = "vale"
        My.Forms.SearchForm.ShowDialog()
    End Sub

    Private Sub OnCodeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
        ' And binds tighter than Or in VB, so the test is three ranges: A–Z, a–z and 0–9. Any such
        ' key opens the modal search with that character as the starting text and context
        ' "codigo".
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.SearchInitial = CStr(e.KeyChar)
            AppSettings.SearchContext = "codigo"
            My.Forms.SearchForm.ShowDialog()
        End If
    End Sub

End Class
