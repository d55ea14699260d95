' Partial form code that lays out a secondary grid's columns, fills combo boxes from queries run
' through _database, and saves one record through a stored procedure. Before saving, the code
' derives a series id, serial number and voucher number from the two category combo boxes, then
' splits the rate, extra, share and fee fields into an A set or a B set according to the lookup
' row chosen in ComboBox4. LoadDefaultLookup binds ComboBox4 to LookupDataSet, and SaveReport
' later reads that same table by the combo's selected index, so the lookup must be loaded before
' saving. After the main insert, SaveReport hands one entry number to SaveRecord, PostAdjustments
' and ExportGridRows in that order. PostAdjustments writes its rows through InsertEntry, which
' reads the shared _entryId field. The _sqlText field is overwritten by each loader and by the
' save, so it only holds the most recent query.
Partial Public Class RecordEditorForm8
    Inherits Form

    ''' <summary>
    ''' Hides, renames and aligns the columns of GridSecondary by name, so every named column must
    ''' already exist (for example after the grid's data source is bound). A missing name makes that
    ''' line throw and skips every setting after it. Columns not named here keep their current
    ''' settings.
    ''' </summary>
    Public Sub InitializeColumns()
        GridSecondary.Columns("Column1").Visible = False
        GridSecondary.Columns("Column2").Visible = False
        GridSecondary.Columns("Column3").Visible = False
        GridSecondary.Columns("Column4").HeaderText = "Header1"
        ' Only the alignment of Column5 is set; its header and visibility are left as they are.
        GridSecondary.Columns("Column5").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridSecondary.Columns("Column6").Visible = False
        GridSecondary.Columns("Column7").Visible = False
        GridSecondary.Columns("Column8").HeaderText = "Header2"
        GridSecondary.Columns("Column9").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridSecondary.Columns("Column10").Visible = False
        GridSecondary.Columns("Column11").HeaderText = "Header3"
        GridSecondary.Columns("Column11").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridSecondary.Columns("Column12").Visible = False
        GridSecondary.Columns("Column13").HeaderText = "Header4"
        GridSecondary.Columns("Column14").Visible = False
        GridSecondary.Columns("Column15").HeaderText = "Header5"
        GridSecondary.Columns("Column16").Visible = False
        GridSecondary.Columns("Column17").Visible = False
        GridSecondary.Columns("Column18").Visible = False
        GridSecondary.Columns("Column19").Visible = False
        GridSecondary.Columns("Column20").Visible = False
        GridSecondary.Columns("Column21").Visible = False
        GridSecondary.Columns("Column22").HeaderText = "Header6"
        GridSecondary.Columns("Column22").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridSecondary.Columns("Column23").Visible = False
        GridSecondary.Columns("Column24").HeaderText = "Header7"
        GridSecondary.Columns("Column25").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        GridSecondary.Columns("Column26").Visible = False
        GridSecondary.Columns("Column27").Visible = False
        GridSecondary.Columns("Column28").Visible = False
        GridSecondary.Columns("Column29").Visible = False
        ' From here on, several columns are right-aligned rather than centred, while the centred
        ' ones above keep MiddleCenter.
        GridSecondary.Columns("Column30").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridSecondary.Columns("Column31").Visible = False
        GridSecondary.Columns("Column32").Visible = False
        GridSecondary.Columns("Column33").Visible = False
        GridSecondary.Columns("Column34").Visible = False
        GridSecondary.Columns("Column35").Visible = False
        GridSecondary.Columns("Column36").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridSecondary.Columns("Column37").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridSecondary.Columns("Column38").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridSecondary.Columns("Column39").Visible = False
        GridSecondary.Columns("Column40").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridSecondary.Columns("Column41").HeaderText = "Header8"
        GridSecondary.Columns("Column42").HeaderText = "Type1"
        GridSecondary.Columns("Column43").HeaderText = "Header9"
        GridSecondary.Columns("Column44").HeaderText = "Header10"
        GridSecondary.Columns("Column45").HeaderText = "Header11"
        GridSecondary.Columns("Column46").Visible = False
        GridSecondary.Columns("Column47").Visible = False
        GridSecondary.Columns("Column48").Visible = False
        GridSecondary.Columns("Column49").Visible = False
        GridSecondary.Columns("Column50").Visible = False
        GridSecondary.Columns("Column51").Visible = False
        GridSecondary.Columns("Column52").Visible = False
        GridSecondary.Columns("Column53").Visible = False
        GridSecondary.Columns("Column54").Visible = False
        GridSecondary.Columns("Column55").Visible = False
        GridSecondary.Columns("Column56").Visible = False
        GridSecondary.Columns("Column57").Visible = False
        GridSecondary.Columns("Column58").Visible = False
        GridSecondary.Columns("Column59").Visible = False
        ' Column60 gets both an alignment and a header. The two property settings are independent,
        ' so their order does not matter.
        GridSecondary.Columns("Column60").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridSecondary.Columns("Column61").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GridSecondary.Columns("Column60").HeaderText = "Header12"
        GridSecondary.Columns("Column62").HeaderText = "Header13"
        GridSecondary.Columns("Column63").Visible = False
        GridSecondary.Columns("Column64").Visible = False
        GridSecondary.Columns("Column65").Visible = False
        GridSecondary.Columns("Column66").Visible = False
        GridSecondary.Columns("Column67").Visible = False
        GridSecondary.Columns("Column68").Visible = False
        GridSecondary.Columns("Column69").Visible = False
        GridSecondary.Columns("Column70").Visible = False
        GridSecondary.Columns("Column71").Visible = False
        GridSecondary.Columns("Column72").Visible = False
        GridSecondary.Columns("Column73").Visible = False
        GridSecondary.Columns("Column74").Visible = False
        GridSecondary.Columns("Column75").Visible = False
        GridSecondary.Columns("Column76").Visible = False
        GridSecondary.Columns("Column77").Visible = False
        GridSecondary.Columns("Column78").Visible = False
        GridSecondary.Columns("Column79").Visible = False
        GridSecondary.Columns("Column80").Visible = False
        GridSecondary.Columns("Column81").Visible = False
        GridSecondary.Columns("Column82").Visible = False
        GridSecondary.Columns("Column83").Visible = False
        GridSecondary.Columns("Column84").Visible = False
        GridSecondary.Columns("Column85").Visible = False
        GridSecondary.Columns("Column86").Visible = False
        GridSecondary.Columns("Column87").Visible = False
        GridSecondary.Columns("Column88").Visible = False
        GridSecondary.Columns("Column89").Visible = False
        GridSecondary.Columns("Column90").Visible = False
        GridSecondary.Columns("Column91").Visible = False
        GridSecondary.Columns("Column92").Visible = False
        GridSecondary.Columns("Column93").Visible = False
        GridSecondary.Columns("Column94").Visible = False
        GridSecondary.Columns("Column95").Visible = False
        GridSecondary.Columns("Column96").Visible = False
        GridSecondary.Columns("Column97").Visible = False
        GridSecondary.Columns("Column98").Visible = False
        GridSecondary.Columns("Column99").Visible = False
        GridSecondary.Columns("Column100").Visible = False
        ' Set after the visibility changes. DisplayedCells sizes each column to the cells
        ' currently on screen, so widths can change again as the user scrolls to rows with longer
        ' content.
        GridSecondary.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
    End Sub

    ''' <summary>
    ''' Despite the parameter name, targetTable is run as the complete SQL text. The first column of
    ''' the first result table becomes the combo's value and the second becomes its display text, so
    ''' the query must return at least two columns. If the query returns no table or fewer than two
    ''' columns, the Tables(0) or Columns(1) lookup throws before the combo is bound.
    ''' </summary>
    Public Sub BindComboBox(ByVal targetCombo As System.Windows.Forms.ComboBox, ByVal targetTable As String)

        '''''''' load the DataSet''''''''''
        Dim result As DataSet = New DataSet()
        result.Clear()
        ' Stored in the shared _sqlText field, which other methods in this class also overwrite
        ' before their own queries.
        _sqlText = targetTable
        _database.loadDataSet(_sqlText, result)

        With targetCombo

            ' Binding to the DefaultView means any sort or filter later applied to that view
            ' changes the order of items in the combo.
            .DataSource = result.Tables(0).DefaultView
            .ValueMember = result.Tables(0).Columns(0).ColumnName

            .DisplayMember = result.Tables(0).Columns(1).ColumnName

        End With
    End Sub

    ''' <summary>
    ''' Reloads the item-type lookup into the form-level LookupDataSet and binds ComboBox4 to it,
    ''' using typeID as the value and typeName as the text. SaveReport later indexes this table by
    ''' ComboBox4.SelectedIndex, so the lookup must be loaded first.
    ''' </summary>
    Public Sub LoadDefaultLookup()
        ' DataSet.Clear empties the rows of every table already in LookupDataSet but keeps the
        ' tables, so a repeated call starts from empty rows instead of adding to the old ones.
        LookupDataSet.Clear()
        _sqlText = "select typeCode,typeName,typeID,accHeadName,accHeadID,accSubCSID from Stock_ItemType "
        _database.loadDataSet(_sqlText, LookupDataSet)

        With ComboBox4

            ' Rows in the table line up with combo positions only while this default view stays
            ' unsorted and unfiltered, which the row lookup in SaveReport depends on.
            .DataSource = LookupDataSet.Tables(0).DefaultView
            .ValueMember = "typeID"

            .DisplayMember = "typeName"

        End With

    End Sub

    ''' <summary>
    ''' Saves the current form as one record. The method first reads a record id, then picks a
    ''' voucher series, then splits the amount fields by item type. It then runs Procedure1 with 76
    ''' parameters, shows the voucher number and finally runs the follow-up steps that use the new
    ''' entry number. An unsupported option in ComboBox2 exits before anything is written.
    ''' </summary>
    Public Sub SaveReport()
        Dim recordId As Integer = 0
        ' Single quotes in _documentNo are doubled so the value cannot end the SQL string literal
        ' early. For example, O'Neil becomes O''Neil. The company id comes from AppSettings.
        _sqlText = "SqlPart1" & Replace(_documentNo, "'", "''") & "SqlPart2" & CStr(AppSettings.CompanyId)
        ' CInt converts the scalar to an integer, so the query must return a number or a value
        ' that converts to one.
        recordId = CInt(_database.executeScalar(_sqlText))
        Dim seriesId As Integer = 0
        Dim serialNo As Integer = 0
        Dim voucherNo As String = Nothing

        ' Each supported pair of category and option selects a key. That key gives a series id
        ' from CountMatches and a prefix from LookupValue, and CountItems then gives a serial
        ' number for that series. If _categoryComboBox matches no case here, nothing is validated
        ' and the save goes on with seriesId and serialNo at 0 and voucherNo as Nothing.
        Select Case _categoryComboBox.Text
            Case "Category1"
                Select Case ComboBox2.Text
                    Case "Option1"
                        seriesId = CountMatches("Key1")
                        Dim prefix As String = LookupValue("Key2")
                        serialNo = CountItems(seriesId)
                        ' The voucher number is the prefix followed by the serial number in
                        ' decimal form. For example, prefix "AB" with serial 17 gives "AB17".
                        voucherNo = prefix & CStr(serialNo)
                    Case "Option2"
                        seriesId = CountMatches("Key3")
                        Dim prefix As String = LookupValue("Key4")
                        serialNo = CountItems(seriesId)
                        voucherNo = prefix & CStr(serialNo)
                    ' Any other option under this category shows a message, returns focus to
                    ' ComboBox2 and leaves before any database write.
                    Case Else
                        MsgBox("Message1", MsgBoxStyle.Information)
                        ComboBox2.Focus()
                        Exit Sub
                End Select
            Case "Category2"
                Select Case ComboBox2.Text
                    Case "Option3"
                        seriesId = CountMatches("Key5")
                        Dim prefix As String = LookupValue("Key6")
                        serialNo = CountItems(seriesId)
                        voucherNo = prefix & CStr(serialNo)
                    Case "Option4"
                        seriesId = CountMatches("Key7")
                        ' Under this option the same key is used for both the series count and the
                        ' prefix lookup, unlike the two Category1 options, which use separate
                        ' keys.
                        Dim prefix As String = LookupValue("Key7")
                        serialNo = CountItems(seriesId)
                        voucherNo = prefix & CStr(serialNo)
                    Case Else
                        MsgBox("Message1", MsgBoxStyle.Information)
                        ComboBox2.Focus()
                        Exit Sub
                End Select
            Case "Category3"
                ' Category3 accepts only one option, so a plain If takes the place of a Select
                ' Case.
                If ComboBox2.Text = "Option5" Then
                    seriesId = CountMatches("Key8")
                    Dim prefix As String = LookupValue("Key8")
                    serialNo = CountItems(seriesId)
                    voucherNo = prefix & CStr(serialNo)
                Else
                    MsgBox("Message1", MsgBoxStyle.Information)
                    ComboBox2.Focus()
                    Exit Sub
                End If
            Case "Category4"
                Select Case ComboBox2.Text
                    Case "Option1"
                        seriesId = CountMatches("Key9")
                        Dim prefix As String = LookupValue("Key9")
                        serialNo = CountItems(seriesId)
                        voucherNo = prefix & CStr(serialNo)
                    Case "Option4"
                        seriesId = CountMatches("Key10")
                        Dim prefix As String = LookupValue("Key10")
                        serialNo = CountItems(seriesId)
                        voucherNo = prefix & CStr(serialNo)
                    Case Else
                        ' This category shows Message2 instead of Message1 when the option is not
                        ' accepted.
                        MsgBox("Message2", MsgBoxStyle.Information)
                        ComboBox2.Focus()
                        Exit Sub
                End Select
        End Select

        ' Reads the selected lookup row by position. The value is compared as an Object (late
        ' bound) in the If chain below, so its type decides how the comparisons to the type
        ' strings behave. If nothing is selected, SelectedIndex is -1 and the row access throws.
        Dim typeValue As Object = LookupDataSet.Tables(0).Rows(ComboBox4.SelectedIndex)("TypeField")
        ' The eight values start at 0. Any type not listed below, including Type5 and Type6,
        ' therefore sends zeros for all of them.
        Dim ratioA As Double = 0
        Dim extraA As Double = 0
        Dim ratioB As Double = 0
        Dim extraB As Double = 0
        Dim shareA As Double = 0
        Dim feeA As Double = 0
        Dim shareB As Double = 0
        Dim feeB As Double = 0

        ' Type1 and Type3 fill only the B set, while Type2 and Type4 fill only the A set, so at
        ' most one set of four values is ever non-zero.
        If typeValue = "Type1" Then
            ratioA = 0
            extraA = 0
            ' Val reads the leading number and ignores the rest, so "12.346kg" gives 12.346.
            ' Format then rounds it to "12.35", and CDbl turns it back into 12.35. Format and CDbl
            ' both use the current culture, so the round trip keeps the same decimal separator.
            ' The different patterns used in this chain ("0.00", "#0.00", "##0.00") all keep
            ' exactly two decimals.
            ratioB = CDbl(Format(Val(RatioBox.Text), "0.00"))
            ' Unlike the ratio and share values, the extra and fee values are passed through Val
            ' without rounding.
            extraB = Val(ExtraBox.Text)
            shareA = 0
            feeA = 0
            shareB = CDbl(Format(Val(ShareBox.Text), "#0.00"))
            feeB = Val(FeeBox.Text)
        ElseIf typeValue = "Type2" Then
            ratioA = CDbl(Format(Val(RatioBox.Text), "##0.00"))
            extraA = Val(ExtraBox.Text)
            ratioB = 0
            extraB = 0
            shareA = CDbl(Format(Val(ShareBox.Text), "###0.00"))
            feeA = Val(FeeBox.Text)
            shareB = 0
            feeB = 0
        ElseIf typeValue = "Type3" Then
            ratioA = 0
            extraA = 0
            ratioB = CDbl(Format(Val(RatioBox.Text), "0.00"))
            extraB = Val(ExtraBox.Text)
            shareA = 0
            feeA = 0
            shareB = CDbl(Format(Val(ShareBox.Text), "0.00"))
            feeB = Val(FeeBox.Text)
        ElseIf typeValue = "Type4" Then
            ratioA = CDbl(Format(Val(RatioBox.Text), "0.00"))
            extraA = Val(ExtraBox.Text)
            ratioB = 0
            extraB = 0
            shareA = CDbl(Format(Val(ShareBox.Text), "#0.00"))
            feeA = Val(FeeBox.Text)
            shareB = 0
            feeB = 0
        ElseIf typeValue = "Type5" OrElse typeValue = "Type6" Then
            ratioA = 0
            extraA = 0
            ratioB = 0
            extraB = 0
            shareA = 0
            feeA = 0
            shareB = 0
            feeB = 0
        End If

        ' Every parameter is added in the order the procedure expects. The A and B sets are sent
        ' as the B set in SaveParam16 to 19, followed by the A set in SaveParam20 to 23.
        _database.setCommand("Procedure1", CommandKind.StoredProcedure)
        _database.addParameter("@SaveParam1", SqlDataType.int, recordId, ParamDirection.Input, True)
        _database.addParameter("@SaveParam2", SqlDataType.varchar, _categoryComboBox.Text, ParamDirection.Input, True)
        _database.addParameter("@SaveParam3", SqlDataType.varchar, CategoryCombo.Text, ParamDirection.Input, True)
        _database.addParameter("@SaveParam4", SqlDataType.varchar, ComboBox2.Text, ParamDirection.Input, True)
        _database.addParameter("@SaveParam5", SqlDataType.int, serialNo, ParamDirection.Input, True)
        _database.addParameter("@SaveParam6", SqlDataType.varchar, voucherNo, ParamDirection.Input, True)
        _database.addParameter("@SaveParam7", SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        ' The label texts are passed as they are for int parameters, so they must hold text that
        ' converts to an integer.
        _database.addParameter("@SaveParam8", SqlDataType.int, LabelField3.Text, ParamDirection.Input, True)
        _database.addParameter("@SaveParam9", SqlDataType.int, LabelField11.Text, ParamDirection.Input, True)
        _database.addParameter("@SaveParam10", SqlDataType.varchar, Trim(CustomerBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam11", SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)
        _database.addParameter("@SaveParam12", SqlDataType.float, Val(DaysBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam13", SqlDataType.DateTime, DatePicker1.Text, ParamDirection.Input, True)
        ' This is the bound typeID of the selected lookup row, not its position, so it stays
        ' correct even when typeID values are not sequential.
        _database.addParameter("@SaveParam14", SqlDataType.int, ComboBox4.SelectedValue, ParamDirection.Input, True)
        _database.addParameter("@SaveParam15", SqlDataType.float, Val(BaseBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam16", SqlDataType.float, ratioB, ParamDirection.Input, True)
        _database.addParameter("@SaveParam17", SqlDataType.float, extraB, ParamDirection.Input, True)
        _database.addParameter("@SaveParam18", SqlDataType.float, shareB, ParamDirection.Input, True)
        _database.addParameter("@SaveParam19", SqlDataType.float, feeB, ParamDirection.Input, True)
        _database.addParameter("@SaveParam20", SqlDataType.float, ratioA, ParamDirection.Input, True)
        _database.addParameter("@SaveParam21", SqlDataType.float, extraA, ParamDirection.Input, True)
        _database.addParameter("@SaveParam22", SqlDataType.float, shareA, ParamDirection.Input, True)
        _database.addParameter("@SaveParam23", SqlDataType.float, feeA, ParamDirection.Input, True)
        _database.addParameter("@SaveParam24", SqlDataType.float, Val(DecimalBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam25", SqlDataType.float, Val(GrandBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam26", SqlDataType.int, Val(LabelField20.Text), ParamDirection.Input, True)
        ' Val returns a Double, so a fractional label value is passed to this int parameter and
        ' converted there.
        _database.addParameter("@SaveParam27", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam28", SqlDataType.float, Val(FinalBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam29", SqlDataType.float, Val(RateBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam30", SqlDataType.float, Val(SubtotalBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam31", SqlDataType.float, Val(TextBox17.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam32", SqlDataType.float, Val(MarginBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam33", SqlDataType.float, Val(AdjustmentBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam34", SqlDataType.float, Val(ProfitBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam35", SqlDataType.float, Val(BrandBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam36", SqlDataType.float, Val(TaxBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam37", SqlDataType.float, Val(TextBox14.Text), ParamDirection.Input, True)
        ' SaveParam37 and SaveParam38 both receive TextBox14, and SaveParam25 and SaveParam39 both
        ' receive GrandBox, so each pair always carries the same value.
        _database.addParameter("@SaveParam38", SqlDataType.float, Val(TextBox14.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam39", SqlDataType.float, Val(GrandBox.Text), ParamDirection.Input, True)
        ' SaveParam40 and SaveParam47 pass the string "0" to float parameters, while SaveParam49
        ' to 70 pass the numeric 0.
        _database.addParameter("@SaveParam40", SqlDataType.float, "0", ParamDirection.Input, True)
        _database.addParameter("@SaveParam41", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.addParameter("@SaveParam42", SqlDataType.varchar, RemarkBox.Text, ParamDirection.Input, True)
        _database.addParameter("@SaveParam43", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.addParameter("@SaveParam44", SqlDataType.varchar, "Value1", ParamDirection.Input, True)
        _database.addParameter("@SaveParam45", SqlDataType.int, seriesId, ParamDirection.Input, True)
        _database.addParameter("@SaveParam46", SqlDataType.varchar, Trim(NoteBox.Text), ParamDirection.Input, True)
        _database.addParameter("@SaveParam47", SqlDataType.float, "0", ParamDirection.Input, True)
        _database.addParameter("@SaveParam48", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.addParameter("@SaveParam49", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam50", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam51", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam52", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam53", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam54", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam55", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam56", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam57", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam58", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam59", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam60", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam61", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam62", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam63", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam64", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam65", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam66", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam67", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam68", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam69", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam70", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam71", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.addParameter("@SaveParam72", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.addParameter("@SaveParam73", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The timestamp is sent as text in yyyy-MM-dd HH:mm:ss form. InsertEntry uses slashes
        ' instead, so the two stored timestamps are built from differently formatted strings.
        _database.addParameter("@SaveParam74", SqlDataType.DateTime, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ParamDirection.Input, True)
        _database.addParameter("@SaveParam75", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _database.addParameter("@SaveParam76", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        ' All parameters above apply only to this one execution. The follow-up steps below start
        ' their own commands through _database.
        _database.executeCommand()

        ' The message appears once the main insert has run and before the follow-up steps, so it
        ' is still shown if a later step throws.
        MsgBox("Message3" & voucherNo & "Message4", MsgBoxStyle.Information)

        ' One entry number is taken for the series and passed to all three follow-up calls, so
        ' these calls must run after the main insert and in this order.
        Dim entryNo As Integer = CountPending(seriesId)
        SaveRecord(_documentNo, _documentType, seriesId, entryNo)
        ' PostAdjustments only writes rows for "Mode1", so with "Mode3" none of its branches match
        ' and it calls InsertEntry for nothing.
        PostAdjustments("Mode3", entryNo)
        ExportGridRows(entryNo)
    End Sub

    ''' <summary>
    ''' Writes adjustment entries through InsertEntry according to postMode and the type shown in
    ''' LabelField35. Only "Mode1" produces entries. "Mode2" and any other mode do nothing. Each
    ''' entry passes the same amount as both debit and credit, and uses the integer value of
    ''' LabelField11 as the reference.
    ''' </summary>
    Public Sub PostAdjustments(ByVal postMode As String, ByVal entryNo As Integer)
        Select Case postMode
            Case "Mode1"
                Select Case LabelField35.Text
                    Case "Type1"
                        ' Zero, negative or blank amounts are skipped because Val of an empty or
                        ' non-numeric text is 0.
                        If Val(ExtraBox.Text) > 0 Then
                            InsertEntry(entryNo, CInt(AppSettings.AccountCodeC), CInt(Val(LabelField11.Text)), Val(ExtraBox.Text), Val(ExtraBox.Text), "Narration1")
                        End If
                    ' Example for Type7: with ExtraBox "250", FeeBox "40" and DetailLabel
                    ' "Detail1", two entries are written. The first is 250 to AccountCodeA and the
                    ' second is 40 to AccountCodeB. With any other DetailLabel text only the 250
                    ' entry is written.
                    Case "Type7"
                        If Val(ExtraBox.Text) > 0 Then
                            InsertEntry(entryNo, CInt(AppSettings.AccountCodeA), CInt(Val(LabelField11.Text)), Val(ExtraBox.Text), Val(ExtraBox.Text), "Narration2")
                        End If
                        If DetailLabel.Text = "Detail1" AndAlso Val(FeeBox.Text) > 0 Then
                            InsertEntry(entryNo, CInt(AppSettings.AccountCodeB), CInt(Val(LabelField11.Text)), Val(FeeBox.Text), Val(FeeBox.Text), "Narration3")
                        End If
                End Select
            Case "Mode2"
        End Select
    End Sub

    ''' <summary>
    ''' Runs Procedure2 once to write a single entry line for the entry number. The line carries the
    ''' given account, reference, debit and credit, plus values from the form (dates, note, customer
    ''' and start date) and the shared _entryId. A message is then shown for every line written.
    ''' </summary>
    Public Sub InsertEntry(ByVal entryNo As Integer, ByVal accountId As Integer, ByVal referenceId As Integer, ByVal debitAmount As Double, ByVal creditAmount As Double, ByVal narration As String)
        ' The related count is read once, before the command is built, and is sent twice: as an
        ' int in EntryParam4 and as the varchar EntryParam13. It also appears in the closing
        ' message.
        Dim relatedCount As Integer = CountRelated(_entryId)
        _database.setCommand("Procedure2", CommandKind.StoredProcedure)
        ' EntryParam1 and EntryParam2 both take the end date, so the entry's two date fields
        ' always match.
        _database.addParameter("@EntryParam1", SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        _database.addParameter("@EntryParam2", SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        _database.addParameter("@EntryParam3", SqlDataType.int, _entryId, ParamDirection.Input, True)
        _database.addParameter("@EntryParam4", SqlDataType.int, relatedCount, ParamDirection.Input, True)
        _database.addParameter("@EntryParam5", SqlDataType.int, entryNo, ParamDirection.Input, True)
        _database.addParameter("@EntryParam6", SqlDataType.float, debitAmount, ParamDirection.Input, True)
        _database.addParameter("@EntryParam7", SqlDataType.int, accountId, ParamDirection.Input, True)
        _database.addParameter("@EntryParam8", SqlDataType.float, creditAmount, ParamDirection.Input, True)
        _database.addParameter("@EntryParam9", SqlDataType.int, referenceId, ParamDirection.Input, True)
        _database.addParameter("@EntryParam10", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.addParameter("@EntryParam11", SqlDataType.varchar, narration, ParamDirection.Input, True)
        _database.addParameter("@EntryParam12", SqlDataType.varchar, Trim(NoteBox.Text), ParamDirection.Input, True)
        _database.addParameter("@EntryParam13", SqlDataType.varchar, relatedCount, ParamDirection.Input, True)
        _database.addParameter("@EntryParam14", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.addParameter("@EntryParam15", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.addParameter("@EntryParam16", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.addParameter("@EntryParam17", SqlDataType.DateTime, DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss"), ParamDirection.Input, True)
        _database.addParameter("@EntryParam18", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' The description joins two fixed texts with the trimmed customer name and the start date
        ' as displayed by the picker, so its format follows the picker's display format.
        _database.addParameter("@EntryParam19", SqlDataType.varchar, "Text1" & Trim(CustomerBox.Text) & "Text2" & _startDatePicker.Text, ParamDirection.Input, True)
        _database.addParameter("@EntryParam20", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.addParameter("@EntryParam21", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _database.addParameter("@EntryParam22", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.executeCommand()

        ' Because this runs for every entry, one save under Type7 can show up to two of these
        ' messages after the main save message.
        MsgBox("Message5" & narration & "Message6" & relatedCount, MsgBoxStyle.Information)
    End Sub

End Class
