' Saves one master record with its detail rows, and switches the form between browse, new and edit
' states. SaveRecordParameters builds one stored-procedure call from the form's boxes, combos and
' lookups. ProcessRows then walks DetailGridView and inserts, updates or sends a command for each
' row, and ShowStatusSummary runs follow-up commands keyed by RecordIdBox. All database work goes
' through the shared _database object, and ad hoc statements pass through the shared _commandText
' field. _editMode holds the state: -1 after ResetControls, 1 after BeginNewRecord and 0 after
' EnterEditMode, and ConfirmClose reads it.
Imports DevExpress.XtraEditors

Partial Public Class RecordEditForm2
    Inherits Form

    ''' <summary>
    ''' Adds every parameter of the save procedure to _database and runs the call once at the end.
    ''' Numeric boxes go through CDbl, so each box this method reads must hold text that parses as a
    ''' number. An empty or non-numeric box throws InvalidCastException, and ExecuteNonQuery is
    ''' never reached. A type must also be chosen in TypeComboBox, because its SelectedIndex is used
    ''' as a row index further down.
    ''' </summary>
    Public Sub SaveRecordParameters()
        ' The three lookup-derived values stay blank strings unless LookUpEdit1 has a value.
        Dim _intid, _charcusno, _charcusnm As String
        ' CStr of a Nothing EditValue is an empty string, so no selection and an empty selection
        ' both take the Else branch.
        If CStr(LookUpEdit1.EditValue) <> "" Then
            ' The first value reads the same column that BindFirstRecord sets as LookUpEdit1's
            ' value and display member. The third value is a fixed string, not a column of the
            ' chosen row.
            _intid = LookUpEdit1.GetColumnValue([Module].us(Of String)(3082563242UI)).ToString
            _charcusno = LookUpEdit1.GetColumnValue([Module].ur(Of String)(2390450953UI)).ToString
            _charcusnm = [Module].ut(Of String)(844801869UI)
        Else
            _intid = ""
            _charcusno = ""
            _charcusnm = ""
        End If
        ' SetProcedure starts the call, and each SetParameter below adds to it until
        ' ExecuteNonQuery, so parameters are added in the order written.
        _database.SetProcedure([Module].up(Of String)(233845842UI), CommandKind.StoredProcedure)
        ' Taken from the focused row of MasterGridView, so the save applies to whichever master
        ' row has focus when it runs.
        _database.SetParameter([Module].ut(Of String)(2585033069UI), SqlDataType.int, MasterGridView.GetFocusedRowCellValue([Module].ut(Of String)(3128440461UI)), ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(1866319499UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' NoteTextBox is parsed with CDbl and then sent as an int parameter.
        _database.SetParameter([Module].us(Of String)(2646552855UI), SqlDataType.int, CDbl(NoteTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(2796382735UI), SqlDataType.varchar, Trim(NameTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(3139760962UI), SqlDataType.varchar, _categoryComboBox.Text, ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(962088901UI), SqlDataType.int, MasterGridView.GetFocusedRowCellValue([Module].us(Of String)(534988762UI)), ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(3716629757UI), SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(2362118651UI), SqlDataType.int, CDbl(LookUpEdit2.EditValue), ParamDirection.Input, True)
        ' Dates are passed as text formatted with AppSettings.DateFormat, not as DateTime values.
        _database.SetParameter([Module].us(Of String)(3559826768UI), SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(2788183024UI), SqlDataType.float, CDbl(TextBox11.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(2258856525UI), SqlDataType.DateTime, Format(DateTimePicker3.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(2290073402UI), SqlDataType.int, TypeComboBox.SelectedValue, ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(1180429615UI), SqlDataType.float, CDbl(RateTextBox.Text), ParamDirection.Input, True)

        ' Rows of _lookupData.Tables(0) are indexed by the combo's SelectedIndex, so that table's
        ' row order must match the order of TypeComboBox's items. A SelectedIndex of -1, as
        ' ResetControls leaves it, throws here.
        Dim TypeAngkutan As Object = _lookupData.Tables(0).Rows(TypeComboBox.SelectedIndex).Item([Module].us(Of String)(3488563261UI))

        ' TypeAngkutan is an Object compared to strings by late binding. The three branches decide
        ' which parameter slots get the four info boxes and which get zero. If no branch matches,
        ' none of these slots is added to the call.
        If TypeAngkutan = [Module].uq(Of String)(2963965967UI) Then
            ' In this branch the four info boxes feed the first group of slots, and the next four
            ' slots are sent as zero.
            _database.SetParameter([Module].us(Of String)(3570538404UI), SqlDataType.float, CDbl(PrimaryInfoBox.Text), ParamDirection.Input, True)
            _database.SetParameter([Module].ut(Of String)(2620312280UI), SqlDataType.float, CDbl(InfoBox2.Text), ParamDirection.Input, True)
            _database.SetParameter([Module].uq(Of String)(820744962UI), SqlDataType.float, CDbl(InfoBox3.Text), ParamDirection.Input, True)
            _database.SetParameter([Module].ut(Of String)(581362541UI), SqlDataType.float, CDbl(InfoBox4.Text), ParamDirection.Input, True)

            _database.SetParameter([Module].uq(Of String)(2314447152UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].ut(Of String)(3384686794UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].uq(Of String)(2076708440UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].ur(Of String)(2266510937UI), SqlDataType.float, 0, ParamDirection.Input, True)

        ElseIf TypeAngkutan = [Module].up(Of String)(598901941UI) Then
            ' Here the first four slots are zero and the info boxes feed a second group, so the
            ' same boxes land in different parameters depending on the type.
            _database.SetParameter([Module].uq(Of String)(1058483674UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].us(Of String)(248688712UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].us(Of String)(1221806316UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].uq(Of String)(1627030735UI), SqlDataType.float, 0, ParamDirection.Input, True)

            _database.SetParameter([Module].ur(Of String)(2572226576UI), SqlDataType.float, CDbl(PrimaryInfoBox.Text), ParamDirection.Input, True)
            _database.SetParameter([Module].us(Of String)(500874478UI), SqlDataType.float, CDbl(InfoBox2.Text), ParamDirection.Input, True)
            _database.SetParameter([Module].uq(Of String)(2076708440UI), SqlDataType.float, CDbl(InfoBox3.Text), ParamDirection.Input, True)
            _database.SetParameter([Module].uq(Of String)(3358471637UI), SqlDataType.float, CDbl(InfoBox4.Text), ParamDirection.Input, True)

        ElseIf TypeAngkutan = [Module].ut(Of String)(4188011621UI) Then
            ' This type sends zero for all eight slots and never reads the info boxes, so they
            ' need not hold numbers for it.
            _database.SetParameter([Module].ur(Of String)(767829442UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].ur(Of String)(1394209070UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].ur(Of String)(2617071626UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].up(Of String)(1532410120UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].ur(Of String)(2572226576UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].up(Of String)(3930410705UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].us(Of String)(2278985842UI), SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter([Module].up(Of String)(274656954UI), SqlDataType.float, 0, ParamDirection.Input, True)

        End If

        ' The five amount boxes are parsed and sent whatever the type.
        _database.SetParameter([Module].us(Of String)(195946115UI), SqlDataType.float, CDbl(AmountBox1.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(3871428071UI), SqlDataType.float, CDbl(AmountBox2.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(4196969821UI), SqlDataType.float, CDbl(AmountBox3.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(2223282629UI), SqlDataType.float, CDbl(AmountBox4.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(1557189848UI), SqlDataType.float, CDbl(AmountBox5.Text), ParamDirection.Input, True)
        ' From here on, blank strings, zeros and DBNull dates fill parameters that no control on
        ' the form supplies, so the procedure still receives its full list.
        _database.SetParameter([Module].up(Of String)(1543283818UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(1071126435UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(3769981573UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(2452570685UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(2811373946UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(713554897UI), SqlDataType.varchar, "", ParamDirection.Input, True)

        _database.SetParameter([Module].uq(Of String)(4113157972UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(1229708129UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(3607889640UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(2682734511UI), SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(854058617UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(1282101958UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(1889995557UI), SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(3813441694UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(346257229UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(1031912982UI), SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(2116958346UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(834302390UI), SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(4048453188UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(3475764846UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(392699437UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(27822271UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The three values prepared at the top of the method are sent here; they are blank when
        ' LookUpEdit1 was empty.
        _database.SetParameter([Module].us(Of String)(514381073UI), SqlDataType.varchar, _intid, ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(2698492924UI), SqlDataType.varchar, _charcusno, ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(580630265UI), SqlDataType.varchar, _charcusnm, ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(2005447333UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(1648839265UI), SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(4145580730UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(3065548992UI), SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        ' Free-text boxes are trimmed before sending, so leading and trailing spaces never reach
        ' the database.
        _database.SetParameter([Module].up(Of String)(1594968628UI), SqlDataType.varchar, Trim(RemarkBox1.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(2937666524UI), SqlDataType.varchar, Trim(RemarkBox2.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(4070603801UI), SqlDataType.varchar, Trim(RemarkBox3.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(3642540476UI), SqlDataType.varchar, Trim(TextBox17.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(2904802743UI), SqlDataType.varchar, Trim(RemarkBox4.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(2568896434UI), SqlDataType.varchar, Trim(RemarkBox5.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(71193082UI), SqlDataType.varchar, Trim(SummaryTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(2518242296UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(2893008356UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(3425472658UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(4041896865UI), SqlDataType.float, 0, ParamDirection.Input, True)
        ' The branch id comes from AppSettings, not from the form.
        _database.SetParameter([Module].ut(Of String)(2072803713UI), SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        ' Quantity and the number shown in CountLabel are parsed with CDbl before going into int
        ' parameters, so a non-numeric label text stops the save.
        _database.SetParameter([Module].us(Of String)(815003301UI), SqlDataType.int, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(2251493496UI), SqlDataType.int, CDbl(CountLabel.Text), ParamDirection.Input, True)
        ' Each split box is parsed on its own. ResetControls clears them all, so after a reset
        ' they must be filled again before saving.
        _database.SetParameter([Module].up(Of String)(1829980122UI), SqlDataType.float, CDbl(SplitBox1.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(3566419441UI), SqlDataType.float, CDbl(SplitBox2.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(4227980707UI), SqlDataType.float, CDbl(PrimarySplit.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(74841709UI), SqlDataType.float, CDbl(SplitBox3.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(2503399902UI), SqlDataType.float, CDbl(SplitBox4.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(3834115618UI), SqlDataType.float, CDbl(SplitBox5.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(2832047870UI), SqlDataType.float, CDbl(SplitBox6.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(3588767162UI), SqlDataType.float, CDbl(SplitBox7.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(1915881157UI), SqlDataType.float, CDbl(SplitBox8.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(412506421UI), SqlDataType.float, CDbl(PaidBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(1395430073UI), SqlDataType.float, CDbl(PaidBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].us(Of String)(1305868238UI), SqlDataType.float, CDbl(BaseAmount.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ur(Of String)(217573545UI), SqlDataType.float, CDbl(ChargeBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(240383639UI), SqlDataType.float, CDbl(FreightBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(2091527857UI), SqlDataType.float, CDbl(Insurance.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].up(Of String)(3277597769UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(682213937UI), SqlDataType.float, CDbl(OtherChargeBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].uq(Of String)(3933156748UI), SqlDataType.float, CDbl(AdjustmentBox.Text), ParamDirection.Input, True)
        _database.SetParameter([Module].ut(Of String)(2293753281UI), SqlDataType.varchar, CDbl(RecordIdBox.Text), ParamDirection.Input, True)
        ' Runs the assembled call once; nothing is returned to the form.
        _database.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Syncs DetailGridView with the database row by row, using RecordIdBox as the master id. A row
    ''' whose flag column is True goes to InsertGridRow when its key value is 0, or through the
    ''' update procedure when that value is above 0; a negative value does nothing. A row whose flag
    ''' is not True, but whose other numeric column is above 0, gets one command built from that
    ''' row's number. For example, flag True with key 0 inserts, and flag True with key 7 updates.
    ''' </summary>
    Public Sub ProcessRows()
        ' An empty grid runs no iteration, because the upper bound is then -1.
        For i As Integer = 0 To DetailGridView.RowCount - 1
            If DetailGridView.GetRowCellValue(i, [Module].ut(Of String)(1173047210UI)) = True Then
                ' The key cell must convert with CDbl. A non-numeric cell throws and stops the
                ' loop, and rows already processed stay written.
                Dim _value As Double = CDbl(DetailGridView.GetRowCellValue(i, [Module].ur(Of String)(2065456832UI)))
                If _value = 0 Then
                    ' New rows go to InsertGridRow with the grid row index i and the master id
                    ' converted through CDbl and then CInt, so a RecordIdBox text of 42 gives 42.
                    Call InsertGridRow(CInt(CDbl(RecordIdBox.Text)), i)
                ElseIf _value > 0 Then
                    ' Each updated row gets its own SetProcedure and ExecuteNonQuery pair on the
                    ' shared _database, so one call is sent per row.
                    _database.SetProcedure([Module].ut(Of String)(2668519341UI), CommandKind.StoredProcedure)
                    _database.SetParameter([Module].us(Of String)(3492173803UI), SqlDataType.int, CDbl(RecordIdBox.Text), ParamDirection.Input, True)
                    ' The entry id comes from AppSettings.DefaultEntryId, and the next numeric
                    ' parameter is a fixed 1.
                    _database.SetParameter([Module].up(Of String)(1114608678UI), SqlDataType.int, AppSettings.DefaultEntryId, ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(3608286784UI), SqlDataType.float, 1, ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(3259781585UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(2848481174UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    ' This cell value is passed as read from the grid, without conversion, while
                    ' several values below go through CDbl.
                    _database.SetParameter([Module].us(Of String)(2477025238UI), SqlDataType.float, DetailGridView.GetRowCellValue(i, [Module].uq(Of String)(3694999444UI)), ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(2264656323UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    ' The two integer columns are converted through CDbl, so a DBNull or
                    ' non-numeric cell throws for this row after earlier rows were already sent.
                    _database.SetParameter([Module].ur(Of String)(523289184UI), SqlDataType.int, CDbl(DetailGridView.GetRowCellValue(i, [Module].uq(Of String)(511140077UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(894152930UI), SqlDataType.int, CDbl(DetailGridView.GetRowCellValue(i, [Module].ur(Of String)(3467699588UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(1380642701UI), SqlDataType.int, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(2744463188UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(2618453607UI), SqlDataType.float, DetailGridView.GetRowCellValue(i, [Module].uq(Of String)(2464649211UI)), ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(3013600613UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(390238193UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(765004253UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(2631413356UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    ' The type comes from TypeComboBox.SelectedValue, so every updated row gets
                    ' the type selected on the form, not one stored in the row.
                    _database.SetParameter([Module].up(Of String)(1884927361UI), SqlDataType.int, TypeComboBox.SelectedValue, ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(1058483674UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(701875606UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(2617071626UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(581362541UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].us(Of String)(3822724170UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(2433316508UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(126501464UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(3358471637UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(2633401957UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].us(Of String)(152511381UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(1674638984UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(967229677UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(3395787870UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(433599084UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(3388366673UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    ' IIf evaluates both branches before choosing, so the second cell is read
                    ' whether or not the tested cell is Nothing. The result is a blank string or
                    ' that second cell's value.
                    _database.SetParameter([Module].ur(Of String)(2588556907UI), SqlDataType.varchar, IIf(DetailGridView.GetRowCellValue(i, [Module].uq(Of String)(2683082688UI)) Is Nothing, "", DetailGridView.GetRowCellValue(i, [Module].up(Of String)(275206629UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(1733148299UI), SqlDataType.varchar, IIf(DetailGridView.GetRowCellValue(i, [Module].us(Of String)(53431688UI)) Is Nothing, "", DetailGridView.GetRowCellValue(i, [Module].up(Of String)(2286940455UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(2124316689UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(2271489690UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(2201350879UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(281731487UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(4035644713UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(3744877424UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(4193170656UI), SqlDataType.float, CDbl(DetailGridView.GetRowCellValue(i, [Module].up(Of String)(2826583545UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].us(Of String)(3624672187UI), SqlDataType.float, CDbl(DetailGridView.GetRowCellValue(i, [Module].ut(Of String)(536615934UI))), ParamDirection.Input, True)
                    ' Same pattern for numbers: 0 when the tested cell is Nothing, otherwise the
                    ' grid value.
                    _database.SetParameter([Module].uq(Of String)(2635723071UI), SqlDataType.float, IIf(DetailGridView.GetRowCellValue(i, [Module].up(Of String)(530892047UI)) Is Nothing, 0, DetailGridView.GetRowCellValue(i, [Module].us(Of String)(2682165728UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].us(Of String)(1275940099UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(4108214005UI), SqlDataType.float, IIf(DetailGridView.GetRowCellValue(i, [Module].ur(Of String)(3555938616UI)) Is Nothing, 0, DetailGridView.GetRowCellValue(i, [Module].uq(Of String)(1290672888UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(3085400776UI), SqlDataType.float, IIf(DetailGridView.GetRowCellValue(i, [Module].uq(Of String)(1052934176UI)) Is Nothing, 0, DetailGridView.GetRowCellValue(i, [Module].us(Of String)(3794977626UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].us(Of String)(2903740349UI), SqlDataType.float, IIf(DetailGridView.GetRowCellValue(i, [Module].up(Of String)(4133282889UI)) Is Nothing, 0, DetailGridView.GetRowCellValue(i, [Module].ur(Of String)(483833876UI))), ParamDirection.Input, True)
                    _database.SetParameter([Module].uq(Of String)(759613094UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(654922652UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(1411641944UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].us(Of String)(470946339UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(2925080528UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(1145619564UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].ur(Of String)(598030934UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(261057563UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].us(Of String)(3456548343UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter([Module].ut(Of String)(1477430388UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].us(Of String)(2357337856UI), SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter([Module].up(Of String)(29845234UI), SqlDataType.int, 0, ParamDirection.Input, True)
                    ' The last parameter is parsed with CDbl, so that column must hold a number
                    ' for every updated row.
                    _database.SetParameter([Module].ur(Of String)(1545074551UI), SqlDataType.float, CDbl(DetailGridView.GetRowCellValue(i, [Module].us(Of String)(2144976282UI))), ParamDirection.Input, True)
                    _database.ExecuteNonQuery()

                End If
            ElseIf CDbl(DetailGridView.GetRowCellValue(i, [Module].up(Of String)(2111212101UI))) > 0 Then
                ' The statement is a fixed prefix plus the row's number rendered by
                ' CStr(CDbl(...)), so 7 becomes 7 and 7.5 becomes 7.5 in the current culture's
                ' format. It is kept in the shared _commandText before running.
                _commandText = [Module].uq(Of String)(1540099148UI) & CStr(CDbl(DetailGridView.GetRowCellValue(i, [Module].ut(Of String)(4224906958UI))))
                _database.ExecuteCommand(_commandText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Despite its name, this runs a chain of statements for the current record instead of
    ''' displaying anything. It sends two statements keyed by RecordIdBox, then a count-dependent
    ''' statement, then an extra one for a single category. RecordIdBox must hold a number, since
    ''' every statement parses it with CDbl.
    ''' </summary>
    Public Sub ShowStatusSummary()
        ' The first statement combines the record id with _currentId, which InitializeForm loads
        ' through GetIntegerValue. It ends with the same closing fragment used at the end of the
        ' category statement below.
        _commandText = [Module].up(Of String)(1023697086UI) & CStr(CDbl(RecordIdBox.Text)) & [Module].us(Of String)(2135775822UI) & CStr(_currentId) & [Module].us(Of String)(209275665UI)
        _database.ExecuteCommand(_commandText)
        _commandText = [Module].uq(Of String)(3994885425UI) & CStr(CDbl(RecordIdBox.Text))
        _database.ExecuteCommand(_commandText)

        ' count stays 0 when the category text matches none of the four cases; each case reads its
        ' number through GetIntegerValue with its own query.
        Dim count As Integer = 0
        Select Case _categoryComboBox.Text
            Case [Module].uq(Of String)(3022059889UI)
                count = GetIntegerValue([Module].up(Of String)(45041894UI))
            Case [Module].ur(Of String)(1607839186UI)
                count = GetIntegerValue([Module].uq(Of String)(1763895649UI))
            Case [Module].uq(Of String)(3050781495UI)
                count = GetIntegerValue([Module].ur(Of String)(165473135UI))
            Case [Module].up(Of String)(4028920627UI)
                count = GetIntegerValue([Module].us(Of String)(312825951UI))
        End Select

        ' _countFirst chooses the statement. When it is 0, as ResetControls leaves it, the
        ' statement embeds count and the record id: count 5 and record 42 give prefix, 5, middle
        ' fragment, 42. Any other value is sent alone after its own prefix, and count goes unused.
        If _countFirst = 0 Then
            _commandText = [Module].ur(Of String)(2684995646UI) & CStr(count) & [Module].uq(Of String)(1578469243UI) & CStr(CDbl(RecordIdBox.Text))
            _database.ExecuteCommand(_commandText)
        Else
            _commandText = [Module].ut(Of String)(2399503144UI) & CStr(_countFirst)
            _database.ExecuteCommand(_commandText)
        End If

        ' Only one category triggers this extra statement, built from _pageSize, _rowCountFirst
        ' and _rowCountSecond in that order.
        If _categoryComboBox.Text = [Module].us(Of String)(3159252209UI) Then
            _commandText = [Module].ut(Of String)(3703763157UI) & CStr(_pageSize) & [Module].ur(Of String)(3998653919UI) & CStr(_rowCountFirst) & [Module].up(Of String)(4206165420UI) & CStr(_rowCountSecond) & [Module].us(Of String)(209275665UI)
            _database.ExecuteCommand(_commandText)
        End If
    End Sub

    ''' <summary>
    ''' Builds the summary line from the trimmed name, the date in AppSettings.DisplayDateFormat and
    ''' AmountBox3 formatted with a fixed pattern; AmountBox3 must parse with CDbl.
    ''' SaveRecordParameters sends SummaryTextBox, so this has to run before the save for the
    ''' summary to match the current fields.
    ''' </summary>
    Public Sub SetSummaryText()
        SummaryTextBox.Text = [Module].ut(Of String)(3503399615UI) & Trim(NameTextBox.Text) & [Module].up(Of String)(1943686704UI) & Format(DatePicker.Value, AppSettings.DisplayDateFormat) & [Module].ut(Of String)(870754116UI) & Format(CDbl(AmountBox3.Text), [Module].ut(Of String)(289933544UI))
    End Sub

    ''' <summary>
    ''' Loads a LookUpEdit from a query: the first table of the result becomes the data source, one
    ''' column is the display member and another the value member. PopulateColumns creates one
    ''' column per table field, so it must run before the lines that hide, caption and size columns
    ''' by name. Every name used there has to exist in the query result. The query text is also left
    ''' in _commandText.
    ''' </summary>
    Public Sub InitializeLookUpEdit(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _commandText = query
        _database.FillDataSet(_commandText, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = [Module].us(Of String)(1901390199UI)
        lookUp.Properties.ValueMember = [Module].uq(Of String)(253142887UI)
        lookUp.Properties.PopulateColumns()
        ' Three columns are hidden from the popup but stay in the data source.
        lookUp.Properties.Columns([Module].ur(Of String)(1208103315UI)).Visible = False
        lookUp.Properties.Columns([Module].ur(Of String)(1513818954UI)).Visible = False
        lookUp.Properties.Columns([Module].ur(Of String)(4069480083UI)).Visible = False
        lookUp.Properties.Columns([Module].us(Of String)(1901390199UI)).Caption = caption
        ' The four widths add up to 400 + 100 + 100 + 100 = 700, matching the PopupWidth set
        ' below.
        lookUp.Properties.Columns([Module].ur(Of String)(3239627843UI)).Width = 400
        lookUp.Properties.Columns([Module].ur(Of String)(2497507910UI)).Width = 100
        lookUp.Properties.Columns([Module].ur(Of String)(342550087UI)).Width = 100
        lookUp.Properties.Columns([Module].ur(Of String)(1259697004UI)).Width = 100
        lookUp.Properties.PopupWidth = 700
    End Sub

    ''' <summary>
    ''' Fills the form's lookups and combos, loads _currentId, binds LookUpEdit1 and runs the detail
    ''' query. It then sets the same browse layout that ResetControls sets: grid usable, edit group
    ''' locked, and only the cancel button, Button2 and Button6 enabled.
    ''' </summary>
    Public Sub InitializeForm()
        ' LookUpEdit2 is filtered by AppSettings.BranchId, which sits between two fixed fragments
        ' of the query.
        InitializeLookUpEdit(LookUpEdit2, [Module].us(Of String)(2836087384UI) & CStr(AppSettings.BranchId) & [Module].ur(Of String)(164252420UI), [Module].up(Of String)(536880169UI))
        BindSecondComboBox(TypeComboBox, [Module].ur(Of String)(1261055901UI))
        ' _currentId is read once here and reused later by ShowStatusSummary.
        _currentId = GetIntegerValue([Module].ur(Of String)(40220229UI))
        FillComboItems(ItemComboBox, [Module].ur(Of String)(3967651602UI) & CStr(AppSettings.BranchId) & [Module].ut(Of String)(2677793643UI))
        BindFirstRecord()
        RunDetailQuery(AppSettings.DefaultFilter, [Module].us(Of String)(1933430291UI))
        _cancelButton.Enabled = True
        _editButton.Enabled = False
        Button5.Enabled = False
        _deleteButton.Enabled = False
        Button2.Enabled = True
        Button6.Enabled = True
        MasterGridControl.Enabled = True
        GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' Binds LookUpEdit1 to the query result only when at least one row comes back; an empty result
    ''' leaves any earlier data source in place. The same column serves as value and display member,
    ''' and SaveRecordParameters reads that column back as its first lookup value.
    ''' </summary>
    Public Sub BindFirstRecord()
        Dim ds As DataSet = New DataSet()
        _database.FillDataSet([Module].ur(Of String)(131729940UI), ds)
        If ds.Tables(0).Rows.Count > 0 Then
            LookUpEdit1.Properties.DataSource = ds.Tables(0)
            LookUpEdit1.Properties.ValueMember = [Module].us(Of String)(3082563242UI)
            LookUpEdit1.Properties.DisplayMember = [Module].us(Of String)(3082563242UI)
        End If
    End Sub

    ''' <summary>
    ''' Switches to new-record mode: locks the master grid, unlocks the edit group and Button5, sets
    ''' _editMode to 1 and loads default selections from AppSettings. ItemComboBox needs at least
    ''' one item, since index 0 is selected. The date comes from the server, and if that call
    ''' throws, the exception is dropped and DatePicker keeps its current value.
    ''' </summary>
    Public Sub BeginNewRecord()
        GroupBox1.Enabled = True
        MasterGridControl.Enabled = False
        _cancelButton.Enabled = False
        _editButton.Enabled = False
        Button5.Enabled = True
        _deleteButton.Enabled = False
        Button2.Enabled = True
        Button6.Enabled = True
        ItemComboBox.Enabled = True
        _editMode = 1
        ItemComboBox.SelectedIndex = 0
        _categoryComboBox.SelectedIndex = CInt(AppSettings.DefaultCategoryIndex)
        TypeComboBox.SelectedIndex = CInt(AppSettings.DefaultTypeIndex)
        LookUpEdit2.EditValue = [Module].ut(Of String)(4247170549UI)
        Try
            DatePicker.Value = AppSettings.GetServerDate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same control layout as BeginNewRecord but sets _editMode to 0. It leaves the loaded
    ''' values, category, type and date untouched, so the record being edited keeps its data; only
    ''' ItemComboBox goes back to its first item.
    ''' </summary>
    Public Sub EnterEditMode()
        GroupBox1.Enabled = True
        MasterGridControl.Enabled = False
        _cancelButton.Enabled = False
        _editButton.Enabled = False
        Button5.Enabled = True
        _deleteButton.Enabled = False
        Button2.Enabled = True
        Button6.Enabled = True
        ItemComboBox.Enabled = True
        ItemComboBox.SelectedIndex = 0
        _editMode = 0
    End Sub

    ''' <summary>
    ''' Returns the form to browse state: restores the button layout and empties every input box. It
    ''' also rebinds DetailGridControl to _resultTable after BuildDetailColumns, resets the status
    ''' labels and zeroes the counters. With _countFirst at 0, ShowStatusSummary takes its count
    ''' branch, and _editMode -1 lets ConfirmClose close without asking.
    ''' </summary>
    Public Sub ResetControls()
        GroupBox1.Enabled = False
        MasterGridControl.Enabled = True
        _cancelButton.Enabled = True
        _editButton.Enabled = False
        Button5.Enabled = False
        _deleteButton.Enabled = False
        Button2.Enabled = True
        Button6.Enabled = True
        ' Focus moves to the cancel button, which the line above the button group has just
        ' enabled.
        _cancelButton.Focus()
        ExtraBox1.Clear()
        ExtraBox2.Clear()
        SplitBox1.Clear()
        SplitBox2.Clear()
        PrimarySplit.Clear()
        SplitBox3.Clear()
        SplitBox4.Clear()
        SplitBox5.Clear()
        SplitBox6.Clear()
        SplitBox7.Clear()
        SplitBox8.Clear()
        PaidBox.Clear()
        ExtraBox3.Clear()
        LookUpEdit2.EditValue = 0
        CodeTextBox.Clear()
        NoteTextBox.Clear()
        NameTextBox.Clear()
        TextBox11.Clear()
        BaseAmount.Clear()
        RateTextBox.Clear()
        PrimaryInfoBox.Clear()
        InfoBox3.Clear()
        InfoBox2.Clear()
        InfoBox4.Clear()
        AmountBox1.Clear()
        AmountBox2.Clear()
        AmountBox3.Clear()
        AmountBox4.Clear()
        AmountBox5.Clear()
        ChargeBox.Clear()
        FreightBox.Clear()
        Insurance.Clear()
        RateTextBox.Clear()
        OtherChargeBox.Clear()
        AdjustmentBox.Clear()
        SummaryTextBox.Clear()
        RemarkBox1.Clear()
        RemarkBox2.Clear()
        RemarkBox3.Clear()
        TextBox17.Clear()
        RemarkBox4.Clear()
        RemarkBox5.Clear()
        LookUpEdit1.EditValue = ""
        BuildDetailColumns()
        DetailGridControl.DataSource = _resultTable
        StatusLabel1.Text = [Module].up(Of String)(1326126786UI)
        StatusLabel2.Text = [Module].us(Of String)(3591936502UI)
        StatusLabel3.Text = [Module].up(Of String)(857781897UI)
        _countFirst = 0
        _countSecond = 0
        _balanceId = 0
        _columnIndex = 0
        _countFifth = 0
        _countSixth = 0
        _countSeventh = 0
        ' An index of -1 leaves no type chosen, and SaveRecordParameters cannot run until one is
        ' picked again.
        TypeComboBox.SelectedIndex = -1
        ItemComboBox.Enabled = False
        _editMode = -1
    End Sub

    ''' <summary>
    ''' Reloads the detail query with AppSettings.DefaultFilter and then clears the form;
    ''' CancelChanges runs the same two steps with the same arguments.
    ''' </summary>
    Public Sub DiscardChanges()
        RunDetailQuery(AppSettings.DefaultFilter, [Module].uq(Of String)(1281148715UI))
        ResetControls()
    End Sub

    Public Sub CancelChanges()
        RunDetailQuery(AppSettings.DefaultFilter, [Module].uq(Of String)(1281148715UI))
        ResetControls()
    End Sub

    ''' <summary>
    ''' Clears the form without reloading the detail query first.
    ''' </summary>
    Public Sub ClearState()
        ResetControls()
    End Sub

    ''' <summary>
    ''' In browse state (_editMode -1) the form closes at once. In new or edit state the user must
    ''' answer Yes to close, and No keeps the form open with its unsaved fields.
    ''' </summary>
    Public Sub ConfirmClose()
        If _editMode = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox([Module].us(Of String)(2517734655UI), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
End Class
