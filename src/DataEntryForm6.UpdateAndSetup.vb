' Saves one header record and its grid lines through stored procedures, and prepares the lookups,
' combo boxes and grid that feed them. SaveRecord2 loads the lookup sources and the shared
' _cacheDataSet and then picks a start state from AppSettings.bwap. ResetForm rebuilds the grid
' and seeds its first row from that cache, so the cache must be filled first. SaveLines sends the
' header built from the form's controls, then sends each non-empty grid row through SaveRow or
' SaveDetailRow. All methods share _command and _commandText, and GroupLabel holds the numeric
' group number that the save and cleanup calls use as their key.
Partial Class DataEntryForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 by ResetForm and SaveRecord2, and to 0 by SetNewRecordState, which is the only one
    ''' of the three that also re-enables DatePicker.
    ''' </summary>
    Private _editMode As Integer
    Friend SecondaryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend KindCombo As System.Windows.Forms.ComboBox

#Region "Process Function"
    ''' <summary>
    ''' Builds the header call by adding parameters one by one and runs it, then walks the grid and
    ''' saves each row. Every CDbl on a text box needs numeric text: an empty or non-numeric box
    ''' throws before anything is executed.
    ''' </summary>
    Sub SaveLines()
        _command.SetCommand(nc.bucu, CommandKind.StoredProcedure)
        ' CDbl normalises the code text, so "0042" is sent as 42. A non-numeric code throws here.
        _command.AddParameter(nc.bouy, SqlDataType.int, CDbl(CodeBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.boux, SqlDataType.varchar, Trim(FilterLookUp.Text), ParamDirection.Input, True)
        ' The date is passed as text in the AppSettings.DbDateFormat format, even though the parameter
        ' type is DateTime.
        _command.AddParameter(nc.bouw, SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
        _command.AddParameter(nc.bouv, SqlDataType.varchar, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.bouu, SqlDataType.varchar, nc.boud, ParamDirection.Input, True)
        _command.AddParameter(nc.bout, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.bous, SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.bour, SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.bouq, SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.boup, SqlDataType.int, 0, ParamDirection.Input, True)
        ' EditValue is the lookup's value member, not its displayed text. SecondaryLookUp on the
        ' next line sends its displayed text instead.
        _command.AddParameter(nc.bouo, SqlDataType.varchar, Trim(CStr(_customerLookUp.EditValue)), ParamDirection.Input, True)
        _command.AddParameter(nc.boun, SqlDataType.varchar, Trim(SecondaryLookUp.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.boum, SqlDataType.varchar, FilterCombo.Text, ParamDirection.Input, True)
        _command.AddParameter(nc.boul, SqlDataType.varchar, Trim(RemarkBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.bouk, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.boui, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.bouj, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.bouh, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.boug, SqlDataType.float, CDbl(CreatedBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.boue, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.boud, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.bouc, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.boub, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.boua, SqlDataType.varchar, KindCombo.Text, ParamDirection.Input, True)
        _command.AddParameter(nc.bouz, SqlDataType.varchar, TypeCombo.Text, ParamDirection.Input, True)
        _command.AddParameter(nc.bouy, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.bouw, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.bouv, SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Ties the header to the current branch from the application settings rather than to any
        ' form input.
        _command.AddParameter(nc.bout, SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        _command.AddParameter(nc.bous, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.bour, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.bouq, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.boup, SqlDataType.varchar, Trim(NoteBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.bouo, SqlDataType.float, CDbl(AmountBox2.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.boun, SqlDataType.float, CDbl(FilterBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.boum, SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.boul, SqlDataType.float, CDbl(CategoryBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.bouk, SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.boui, SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter(nc.bouh, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.boug, SqlDataType.float, CDbl(ReferenceBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.bouf, SqlDataType.float, CDbl(DiscountBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.boue, SqlDataType.float, CDbl(AmountBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.boud, SqlDataType.float, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        ' The value is built by joining the constant nc.boqn with AppSettings.bwaj, with no
        ' separator between them.
        _command.AddParameter(nc.bouc, SqlDataType.varchar, nc.boqn & AppSettings.bwaj, ParamDirection.Input, True)
        _command.AddParameter(nc.boub, SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter(nc.bouw, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.boux, SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter(nc.boua, SqlDataType.float, CDbl(UpdatedBox.Text), ParamDirection.Input, True)
        _command.AddParameter(nc.bouz, SqlDataType.float, CDbl(OwnerBox.Text), ParamDirection.Input, True)
        ' AppSettings.bvzr is sent here and again two lines below under a different parameter
        ' name.
        _command.AddParameter(nc.bouy, SqlDataType.int, AppSettings.bvzr, ParamDirection.Input, True)
        _command.AddParameter(nc.boux, SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter(nc.bouw, SqlDataType.int, AppSettings.bvzr, ParamDirection.Input, True)
        ' Only three TypeCombo values add extra parameters, and each places CreatedBox under a
        ' different name. With AppSettings.bwfn, for example, CreatedBox goes under nc.boum while
        ' nc.bouq and nc.bouf get 0. Any other text adds nothing here.
        Select Case TypeCombo.Text
            Case AppSettings.bwaq
                _command.AddParameter(nc.bouh, SqlDataType.float, 0, ParamDirection.Input, True)
                _command.AddParameter(nc.boug, SqlDataType.float, CDbl(CreatedBox.Text), ParamDirection.Input, True)
                _command.AddParameter(nc.bouf, SqlDataType.float, 0, ParamDirection.Input, True)
            Case AppSettings.bway
                _command.AddParameter(nc.boug, SqlDataType.float, CDbl(CreatedBox.Text), ParamDirection.Input, True)
                _command.AddParameter(nc.bouf, SqlDataType.float, 0, ParamDirection.Input, True)
                _command.AddParameter(nc.bouj, SqlDataType.float, 0, ParamDirection.Input, True)
            Case AppSettings.bwfn
                _command.AddParameter(nc.bouq, SqlDataType.float, 0, ParamDirection.Input, True)
                _command.AddParameter(nc.bouf, SqlDataType.float, 0, ParamDirection.Input, True)
                _command.AddParameter(nc.boum, SqlDataType.float, CDbl(CreatedBox.Text), ParamDirection.Input, True)
        End Select
        ' The group number is the key that links the header to the rows saved below. "15" in
        ' GroupLabel is sent as 15.
        _command.AddParameter(nc.bovc, SqlDataType.int, CDbl(GroupLabel.Text), ParamDirection.Input, True)
        ' The header must be executed before the loop, because SaveRow and SaveDetailRow
        ' reconfigure the same shared _command with SetCommand.
        _command.ExecuteCommand()
        ' RowCount counts only the rows the view currently shows, so rows hidden by a filter are
        ' not saved.
        For rowIndex = 0 To MainGridView.RowCount - 1
            ' Rows whose nc.bovg cell is empty are skipped entirely and produce no call.
            If MainGridView.GetRowCellValue(rowIndex, nc.bovg) <> "" Then
                ' A positive nc.bovo value sends the row to SaveDetailRow with the group number. A
                ' value of 3 takes that path, while 0 or a negative value takes SaveRow.
                If MainGridView.GetRowCellValue(rowIndex, nc.bovo) > 0 Then
                    SaveDetailRow(rowIndex, CInt(CDbl(GroupLabel.Text)))
                Else
                    SaveRow(rowIndex)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sends one grid row to stored procedure nc.bshg, keyed by the group number in GroupLabel.
    ''' Numeric cells go through CDbl, which returns 0 for Nothing but throws on text that is not a
    ''' number.
    ''' </summary>
    Sub SaveRow(ByVal rowIndex As Integer)
        _command.SetCommand(nc.bshg, CommandKind.StoredProcedure)
        _command.AddParameter(nc.bout, SqlDataType.int, CDbl(GroupLabel.Text), ParamDirection.Input, True)
        ' Trim on the converted cell gives an empty string when the cell holds Nothing, so text
        ' parameters are never sent as Nothing.
        _command.AddParameter(nc.boty, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bovk))), ParamDirection.Input, True)
        _command.AddParameter(nc.bown, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovo)), ParamDirection.Input, True)
        ' IIf evaluates both branches, so the cell is read twice. A missing note is sent as an
        ' empty string.
        _command.AddParameter(nc.boul, SqlDataType.varchar, IIf(MainGridView.GetRowCellValue(rowIndex, nc.bovs) Is Nothing, "", MainGridView.GetRowCellValue(rowIndex, nc.bovs)), ParamDirection.Input, True)
        _command.AddParameter(nc.bouj, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovl)), ParamDirection.Input, True)
        _command.AddParameter(nc.bouk, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovx)), ParamDirection.Input, True)
        _command.AddParameter(nc.boum, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovc)), ParamDirection.Input, True)
        _command.AddParameter(nc.bobl, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovm)), ParamDirection.Input, True)
        _command.AddParameter(nc.bonq, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.boyl)), ParamDirection.Input, True)
        _command.AddParameter(nc.bows, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bota)), ParamDirection.Input, True)
        _command.AddParameter(nc.bopa, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovb)), ParamDirection.Input, True)
        _command.AddParameter(nc.bots, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bovi))), ParamDirection.Input, True)
        _command.AddParameter(nc.bouc, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bovj))), ParamDirection.Input, True)
        ' A missing date cell is sent as DBNull.Value so the procedure receives SQL NULL rather
        ' than a default date.
        _command.AddParameter(nc.boqn, SqlDataType.DateTime, IIf(MainGridView.GetRowCellValue(rowIndex, nc.bovh) Is Nothing, DBNull.Value, MainGridView.GetRowCellValue(rowIndex, nc.bovh)), ParamDirection.Input, True)
        _command.AddParameter(nc.bomg, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bowf))), ParamDirection.Input, True)
        _command.AddParameter(nc.bojm, SqlDataType.DateTime, IIf(MainGridView.GetRowCellValue(rowIndex, nc.bovq) Is Nothing, DBNull.Value, MainGridView.GetRowCellValue(rowIndex, nc.bovq)), ParamDirection.Input, True)
        _command.AddParameter(nc.bonv, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bpb))), ParamDirection.Input, True)
        _command.AddParameter(nc.boqo, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bpa))), ParamDirection.Input, True)
        _command.AddParameter(nc.bpe, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bpc))), ParamDirection.Input, True)
        _command.AddParameter(nc.bqk, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.boza))), ParamDirection.Input, True)
        _command.AddParameter(nc.bmw, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bpf))), ParamDirection.Input, True)
        _command.AddParameter(nc.bfh, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.boze))), ParamDirection.Input, True)
        _command.AddParameter(nc.bpi, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bphi)), ParamDirection.Input, True)
        _command.AddParameter(nc.bbz, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.boyd)), ParamDirection.Input, True)
        _command.AddParameter(nc.bsh, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.boyq)), ParamDirection.Input, True)
        _command.AddParameter(nc.bil, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bpl)), ParamDirection.Input, True)
        _command.AddParameter(nc.bol, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bpk)), ParamDirection.Input, True)
        _command.AddParameter(nc.bpj, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bohg)), ParamDirection.Input, True)
        _command.AddParameter(nc.bci, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bpm)), ParamDirection.Input, True)
        _command.AddParameter(nc.bfv, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bpn)), ParamDirection.Input, True)
        _command.AddParameter(nc.bxe, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bpo)), ParamDirection.Input, True)
        _command.AddParameter(nc.bpg, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovw)), ParamDirection.Input, True)
        _command.AddParameter(nc.bnk, SqlDataType.DateTime, IIf(MainGridView.GetRowCellValue(rowIndex, nc.bpd) Is Nothing, DBNull.Value, MainGridView.GetRowCellValue(rowIndex, nc.bpd)), ParamDirection.Input, True)
        _command.AddParameter(nc.bmh, SqlDataType.int, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.boxu)), ParamDirection.Input, True)
        _command.AddParameter(nc.bke, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bose)), ParamDirection.Input, True)
        _command.AddParameter(nc.bol, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovt)), ParamDirection.Input, True)
        _command.AddParameter(nc.bpl, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bphg)), ParamDirection.Input, True)
        _command.AddParameter(nc.bjo, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bovv)), ParamDirection.Input, True)
        _command.AddParameter(nc.bkv, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.bphe)), ParamDirection.Input, True)
        _command.AddParameter(nc.bhv, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bpug))), ParamDirection.Input, True)
        _command.AddParameter(nc.bvx, SqlDataType.varchar, Trim(CStr(MainGridView.GetRowCellValue(rowIndex, nc.bpad))), ParamDirection.Input, True)
        _command.AddParameter(nc.bol, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.boqk)), ParamDirection.Input, True)
        _command.AddParameter(nc.boxz, SqlDataType.float, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.boyr)), ParamDirection.Input, True)
        ' The same nc.boyr cell is also sent on the previous line. Here it is declared as int,
        ' after going through CDbl.
        _command.AddParameter(nc.bpr, SqlDataType.int, CDbl(MainGridView.GetRowCellValue(rowIndex, nc.boyr)), ParamDirection.Input, True)
        _command.ExecuteCommand()
    End Sub
#End Region

#Region "Logic Function"
    ''' <summary>
    ''' Runs two commands, each built by appending the group number to a fixed prefix. With
    ''' GroupLabel "15", the first statement is nc.bcnm &amp; "15". Non-numeric GroupLabel text
    ''' throws before either command runs.
    ''' </summary>
    Sub RunCleanupCommands()
        ' CStr(CDbl(...)) re-formats the label, so "015" is appended as "15".
        _commandText = nc.bcnm & CStr(CDbl(GroupLabel.Text))
        _command.ExecuteNonQuery(_commandText)
        _commandText = nc.bahj & CStr(CDbl(GroupLabel.Text))
        _command.ExecuteNonQuery(_commandText)
    End Sub
    ''' <summary>
    ''' Binds a lookup to the first table returned by the query, showing nc.bftw and storing
    ''' nc.bftp. The query must return a table whose columns include nc.bftw, nc.bftp and nc.bjbp.
    ''' </summary>
    Sub SetupLookUp(ByVal lookUp As DevExpress.XtraEditors.LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As DataSet = New DataSet()
        _commandText = query
        ' Writes the query into the shared _commandText, overwriting whatever an earlier call left
        ' there.
        _command.FillDataSet(_commandText, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = nc.bftw
        lookUp.Properties.ValueMember = nc.bftp
        ' PopulateColumns builds the popup columns from the bound table, so it must run after
        ' DataSource is set and before the captions below are assigned.
        lookUp.Properties.PopulateColumns()
        ' Only the nc.bjbp and nc.bftp columns get captions. Other returned columns keep the
        ' captions that PopulateColumns produced.
        lookUp.Properties.Columns(nc.bjbp).Caption = caption
        lookUp.Properties.Columns(nc.bftp).Caption = nc.boqn
        lookUp.Properties.PopupWidth = 500
    End Sub
    ''' <summary>
    ''' Works like SetupLookUp, but displays nc.bbzb, stores nc.boyl, captions only the nc.boyl
    ''' column and uses a narrower popup.
    ''' </summary>
    Sub SetupSecondaryLookUp(ByVal lookUp As DevExpress.XtraEditors.LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As DataSet = New DataSet()
        _commandText = query
        _command.FillDataSet(_commandText, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = nc.bbzb
        lookUp.Properties.ValueMember = nc.boyl
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns(nc.boyl).Caption = caption
        lookUp.Properties.PopupWidth = 300
    End Sub
    ''' <summary>
    ''' Fills the grid's repository lookup from nc.bcnm, which RunCleanupCommands also uses as a
    ''' command prefix. Grid cells store nc.bofa and show nc.bbzb.
    ''' </summary>
    Sub SetupGridLookUp()
        Dim data As DataSet = New DataSet()
        _commandText = nc.bcnm
        _command.FillDataSet(_commandText, data)
        ' Only the first returned table is used; any further tables from the query are ignored.
        LookUpRepository.DataSource = data.Tables(0)
        LookUpRepository.ValueMember = nc.bofa
        LookUpRepository.DisplayMember = nc.bbzb
    End Sub
    ''' <summary>
    ''' Puts the form into header-entry mode with a fresh one-row grid and today's date. It needs
    ''' _cacheDataSet to have been filled with at least one row.
    ''' </summary>
    Sub ResetForm()
        FilterGroup.Enabled = True
        DetailGrid.Enabled = False
        ResetButton.Enabled = False
        ApplyButton.Enabled = False
        OkButton.Enabled = True
        ClearButton.Enabled = False
        _editButton.Enabled = True
        CancelButton.Enabled = True
        ' Mode 1 is also what SaveRecord2 sets, while SetNewRecordState sets 0.
        _editMode = 1
        DatePicker.Value = Now
        ' The grid is rebuilt before the cell is seeded below, because BuildGridColumns creates
        ' the single row and focuses row 0.
        BuildGridColumns()
        ' Index 0 needs each combo to hold at least one item, otherwise setting it throws.
        KindCombo.SelectedIndex = 0
        TypeCombo.SelectedIndex = 0
        ' When this setting equals nc.borx, the customer lookup is locked to AppSettings.bwfa so
        ' the user cannot pick another customer.
        If CStr(AppSettings.bwes) = nc.borx Then
            _customerLookUp.Enabled = False
            _customerLookUp.EditValue = AppSettings.bwfa
        End If
        If CStr(AppSettings.bwet) = nc.bpsx Then
            SecondaryLookUp.Enabled = False
            SecondaryLookUp.EditValue = AppSettings.bweu
        End If
        ' Seeds the focused row's nc.bslc cell with nc.bofa from the first cached row. An empty
        ' cache table makes Rows(0) throw.
        MainGridView.SetRowCellValue(MainGridView.FocusedRowHandle, nc.bslc, _cacheDataSet.Tables(0).Rows(0)(nc.bofa))
        MainGridView.FocusedColumn = ColumnDate
        ' The date is shown as today but cannot be changed in this mode.
        DatePicker.Enabled = False
    End Sub
    ''' <summary>
    ''' Uses the same button layout as ResetForm but sets mode 0 and leaves the date editable.
    ''' Unlike ResetForm, it does not rebuild the grid or change the combos.
    ''' </summary>
    Sub SetNewRecordState()
        FilterGroup.Enabled = True
        DetailGrid.Enabled = False
        ResetButton.Enabled = False
        ApplyButton.Enabled = False
        OkButton.Enabled = True
        ClearButton.Enabled = False
        _editButton.Enabled = True
        CancelButton.Enabled = True
        ' This is the only place in the class that sets mode 0.
        _editMode = 0
        DatePicker.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads all lookup sources and the row cache, then follows one of two start paths chosen by
    ''' AppSettings.bwap. Any other value leaves the form in the browse state set above.
    ''' </summary>
    Sub SaveRecord2()
        FromDatePicker2.CustomFormat = AppSettings.PeriodStartDate
        FromDatePicker.CustomFormat = AppSettings.PeriodEndDate
        ' The grid repository is loaded first, so grid lookups already have a source before any
        ' rows are searched.
        SetupGridLookUp()
        OkButton.Enabled = True
        CancelButton.Enabled = True
        ' OkButton and CancelButton are also set above. The later assignments in this block decide
        ' their final state: OkButton ends disabled and CancelButton enabled.
        _editMode = 1
        ResetButton.Enabled = True
        ApplyButton.Enabled = False
        OkButton.Enabled = False
        ClearButton.Enabled = False
        _editButton.Enabled = False
        CancelButton.Enabled = True
        DetailGrid.Enabled = True
        FilterGroup.Enabled = False
        ' Selects the first customer after binding, so EditValue is not empty when SaveLines reads
        ' it, provided the query returned rows.
        SetupLookUp(_customerLookUp, nc.bowo, nc.bttb)
        _customerLookUp.ItemIndex = 0
        SetupLookUp(SecondaryLookUp, nc.bvhv, nc.bpuq)
        SetupSecondaryLookUp(FilterLookUp, nc.boha, nc.boqn)
        FillComboBox(FilterCombo, nc.bshi)
        _commandText = nc.bcox
        ' The cache is filled before the branch below, because ResetForm reads its first row and
        ' may be reached from it.
        _command.FillDataSet(_commandText, _cacheDataSet)
        Select Case AppSettings.bwap
            Case nc.bwva
                ' PerformClick raises the reset button's Click event, so its handler runs before
                ' the values below are copied.
                ResetButton.PerformClick()
                ' Copies the number from form ciqz. CStr(CDbl(...)) turns "007" into "7", and
                ' non-numeric text throws.
                SearchCaptionLabel.Text = CStr(CDbl(My.Forms.ciqz.acug.Text))
                FilterLookUp.Text = My.Forms.ciqz.acyu.Text
                DatePicker.Text = My.Forms.ciqz.aczm.Text
                CodeBox.Focus()
                ' A group of 0 is passed here, while the other branch passes the group of the row
                ' focused in ciqz.
                SearchDetails(AppSettings.DefaultFilter, CInt(CDbl(SearchCaptionLabel.Text)), 0)
            Case nc.bwvb
                SearchCaptionLabel.Text = CStr(CDbl(My.Forms.ciqz.acug.Text))
                ' The group number is taken from the row focused in ciqz's grid, so a row must be
                ' focused there.
                GroupLabel.Text = CStr(CDbl(My.Forms.ciqz.acwu.GetFocusedRowCellValue(nc.bfgs)))
                SearchDetails(AppSettings.DefaultFilter, CInt(CDbl(SearchCaptionLabel.Text)), CInt(CDbl(GroupLabel.Text)))
                RefreshEditors()
                ' Runs after the search and editor refresh, so the form ends in mode 0 with the
                ' date editable.
                SetNewRecordState()
        End Select
        ' Fills the note from ciqz only when it is still empty, so a note already present is kept.
        If NoteBox.Text = "" Then NoteBox.Text = My.Forms.ciqz.acvd.Text
    End Sub
    ''' <summary>
    ''' Loads the query's first column as suggestions and attaches them to the editor's inner text
    ''' box. Zero rows give an empty suggestion list.
    ''' </summary>
    Sub SetupAutoComplete(ByVal query As String, ByVal editor As DevExpress.XtraEditors.TextEdit)
        Dim suggestions As AutoCompleteStringCollection = New AutoCompleteStringCollection()
        Dim data As DataSet = New DataSet()
        _commandText = query
        _command.FillDataSet(_commandText, data)
        ' CStr throws on a DBNull cell, so the first column must not contain nulls.
        For rowIndex = 0 To data.Tables(0).Rows.Count - 1
            suggestions.Add(CStr(data.Tables(0).Rows(rowIndex)(0)))
        Next
        ' CustomSource must be set for the custom collection assigned below to be used.
        editor.MaskBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        editor.MaskBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        editor.MaskBox.AutoCompleteCustomSource = suggestions
    End Sub
    ''' <summary>
    ''' Creates a new table bound to the grid, with 17 typed columns and one blank row. Every call
    ''' discards the earlier table and its rows.
    ''' </summary>
    Sub BuildGridColumns()
        _gridTable = New DataTable()
        ' Default values fill the blank row added below: 0 for numbers, "" for text and DBNull for
        ' dates.
        _gridTable.Columns.Add(nc.bbws, GetType(Integer)).DefaultValue = 0
        _gridTable.Columns.Add(nc.bxel, GetType(Integer)).DefaultValue = 0
        _gridTable.Columns.Add(nc.bomt, GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add(nc.bsxg, GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add(nc.bota, GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add(nc.bqck, GetType(Double)).DefaultValue = 0.0
        _gridTable.Columns.Add(nc.bsty, GetType(Double)).DefaultValue = 0.0
        _gridTable.Columns.Add(nc.bovc, GetType(Double)).DefaultValue = 0.0
        _gridTable.Columns.Add(nc.bovm, GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add(nc.bple, GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add(nc.bmc, GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add(nc.bwje, GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add(nc.bovh, GetType(Date)).DefaultValue = DBNull.Value
        _gridTable.Columns.Add(nc.bowf, GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add(nc.bovq, GetType(Date)).DefaultValue = DBNull.Value
        _gridTable.Columns.Add(nc.bqyx, GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add(nc.bslc, GetType(String)).DefaultValue = ""
        ' An empty object array adds a row made only of the column defaults, giving the user one
        ' row to type into.
        _gridTable.Rows.Add(New Object() {})
        MainGrid.DataSource = _gridTable
        MainGridView.OptionsView.ShowGroupPanel = False
        ' Cell text is centred for four columns named by constants that are not among the columns
        ' added above.
        MainGridView.Columns(nc.bjnj).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        MainGridView.Columns(nc.bsic).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        MainGridView.Columns(nc.blfo).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        MainGridView.Columns(nc.bste).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ' Focuses the new row so callers such as ResetForm can write into it through
        ' FocusedRowHandle.
        MainGridView.FocusedRowHandle = 0
    End Sub
    ''' <summary>
    ''' Returns the form to browse mode, clears the header inputs and unbinds the grid. The button
    ''' and group states are the reverse of ResetForm.
    ''' </summary>
    Sub ClearInputs()
        FilterGroup.Enabled = False
        DetailGrid.Enabled = True
        ResetButton.Enabled = True
        ApplyButton.Enabled = False
        OkButton.Enabled = False
        ClearButton.Enabled = False
        _editButton.Enabled = True
        CancelButton.Enabled = True
        ResetButton.Focus()
        ' GroupLabel and SearchCaptionLabel are reset to constants because later calls pass them
        ' through CDbl.
        GroupLabel.Text = nc.bfhr
        CodeBox.Clear()
        AmountBox2.Clear()
        SecondaryLookUp.EditValue = ""
        CreatedBox.Clear()
        OwnerBox.Clear()
        UpdatedBox.Clear()
        ReferenceBox.Clear()
        DiscountBox.Clear()
        QuantityBox.Clear()
        AmountBox.Clear()
        CategoryBox.Clear()
        FilterBox.Clear()
        RemarkBox.Clear()
        SearchCaptionLabel.Text = nc.bfgi
        DatePicker.Enabled = False
        ' Unbinding clears the grid until BuildGridColumns binds a new table.
        MainGrid.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' The search runs before clearing, because ClearInputs overwrites SearchCaptionLabel, which
    ''' supplies the search number.
    ''' </summary>
    Sub RefreshAndClear()
        ' A group of 0 is passed, matching the first start path in SaveRecord2.
        SearchDetails(AppSettings.DefaultFilter, CInt(CDbl(SearchCaptionLabel.Text)), 0)
        ClearInputs()
    End Sub
    ''' <summary>
    ''' Does the same as ClearInputs, with no search first.
    ''' </summary>
    Sub ResetInputs()
        ClearInputs()
    End Sub
#End Region
End Class
