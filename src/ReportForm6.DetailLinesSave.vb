Imports DevExpress.XtraEditors

Partial Class ReportForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends one row of DetailGridView to a stored procedure. e is the row index passed to
    ''' GetRowCellValueAt for every cell read, so the caller runs this once for each row it wants
    ''' saved. The command is prepared, all parameters are added in a fixed order, and RunParam
    ''' executes it.
    ''' </summary>
    Public Sub AddRowParameters(ByVal e As Integer)
        ' PrepareCommand comes first and RunParam last, and every AddParam between them belongs to
        ' this call, so a new parameter must be inserted between those two calls.
        _command.PrepareCommand([Module].ut(Of String)(184490876UI), CommandKind.StoredProcedure)
        ' The first value comes from TotalLabel rather than the grid, so every row sent from the
        ' same form carries the same header number. ParseNumber turns the label text into the int
        ' value.
        _command.AddParam([Module].uq(Of String)(4232027328UI), SqlDataType.int, ParseNumber(GetControlText(TotalLabel)), ParamDirection.Input, True)
        ' Text cells go through ObjectToText and then TrimText, so a cell holding "  AB " is sent
        ' as "AB". The same column key is the one SaveDetails tests to decide which rows count in
        ' its sums.
        _command.AddParam([Module].up(Of String)(2851567492UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(275206629UI)))), ParamDirection.Input, True)
        ' Numeric cells are converted with ValueToNumber and sent as float. The other float
        ' parameters below follow the same pattern, each with its own column key.
        _command.AddParam([Module].us(Of String)(2366645719UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ut(Of String)(3525470112UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(3784291164UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(53431688UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(80375742UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(3376563597UI))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(1721657035UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(1409542244UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(155891443UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(2218380886UI))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(3981477949UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ur(Of String)(1110213504UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(2965393552UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(2464649211UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(4085349700UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(2277556694UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(570235134UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(1050921746UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(945001194UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(2863890983UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(2266004216UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(3120878179UI)))), ParamDirection.Input, True)
        ' The date cell is tested for Nothing first. When it is Nothing the parameter gets
        ' DBNull.Value, so the procedure receives NULL instead of a default date. Otherwise the
        ' value read through the second key is passed for the DateTime parameter.
        _command.AddParam([Module].uq(Of String)(440065444UI), SqlDataType.DateTime, ChooseIf(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(3566428078UI)) Is Nothing, DBNull.Value, GetRowCellValueAt(DetailGridView, e, [Module].ur(Of String)(2921359277UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(3366138190UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(3438585369UI)))), ParamDirection.Input, True)
        ' The same Nothing-to-DBNull rule applies here. The grid is read twice, once for the test
        ' and once for the value.
        _command.AddParam([Module].up(Of String)(4109320658UI), SqlDataType.DateTime, ChooseIf(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(437502474UI)) Is Nothing, DBNull.Value, GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(4195304661UI))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(2439276341UI), SqlDataType.DateTime, ChooseIf(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(919249180UI)) Is Nothing, DBNull.Value, GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(2759777234UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(2474925872UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(1410620078UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(2171506346UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(126193784UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1701954511UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(973218505UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(3470107113UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].ut(Of String)(2069299374UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(4098983696UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(3472261707UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(2226997616UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(238255690UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(2665513979UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(1844354054UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(2243360382UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ur(Of String)(3138835888UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(636970817UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ur(Of String)(3683195322UI))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(3158937720UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ut(Of String)(3718640659UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1852231556UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(3296606533UI))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(331325327UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(3321843190UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1867073950UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(3195857710UI))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(4161005468UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(4150815199UI))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(3276443467UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ut(Of String)(180626680UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(290426593UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ur(Of String)(3302737933UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(230633193UI), SqlDataType.DateTime, ChooseIf(GetRowCellValueAt(DetailGridView, e, [Module].us(Of String)(2246958337UI)) Is Nothing, DBNull.Value, GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(1230680737UI))), ParamDirection.Input, True)
        ' This parameter is declared as int, although its value comes through ValueToNumber, the
        ' converter the float parameters use.
        _command.AddParam([Module].us(Of String)(1315871694UI), SqlDataType.int, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(4125015480UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(3883760098UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(612420502UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(4123346398UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ur(Of String)(4085879505UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(867745898UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(3092605925UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(3745067749UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(837360428UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1061878464UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ur(Of String)(1289593704UI))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(874072669UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(641875198UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(3790696665UI), SqlDataType.varchar, TrimText(ObjectToText(GetRowCellValueAt(DetailGridView, e, [Module].uq(Of String)(636333957UI)))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(165784286UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ut(Of String)(540550346UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(3287789583UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].up(Of String)(4140331544UI))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(2499050251UI), SqlDataType.int, ValueToNumber(GetRowCellValueAt(DetailGridView, e, [Module].ut(Of String)(2176718025UI))), ParamDirection.Input, True)
        ' Executes the stored procedure with the parameters gathered above. No result is handed
        ' back to the caller.
        _command.RunParam()
    End Sub

    ''' <summary>
    ''' Saves the form's header data through one stored procedure, then runs two further statements
    ''' built as text. The first is built from header controls and the second from values gathered
    ''' over DetailGridView. The order is fixed: ComputeTotals, the procedure, then the two text
    ''' statements, all sent through the shared _command and the shared _sqlText field.
    ''' </summary>
    Public Sub SaveDetails(ByVal e As Integer)
        ' Runs before any value is read, so whatever it recalculates on the form is in place
        ' before the parameters below are gathered.
        ComputeTotals()
        _command.PrepareCommand([Module].up(Of String)(3502259362UI), CommandKind.StoredProcedure)
        ' Parameters are added in one long sequence between PrepareCommand and RunParam. Text-box
        ' values go through ParseNumber, editor values through ValueToNumber, and fixed values are
        ' passed as literals.
        _command.AddParam([Module].up(Of String)(3035511742UI), SqlDataType.int, ParseNumber(GetControlText(PriceTextBox)), ParamDirection.Input, True)
        ' The editor value is formatted with AppSettings.DateFormat and passed as text for a
        ' DateTime parameter.
        _command.AddParam([Module].ur(Of String)(3735295732UI), SqlDataType.DateTime, FormatValue(GetEditValue(OrderDateEdit), AppSettings.DateFormat), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(3664388325UI), SqlDataType.int, ParseNumber(GetControlText(TotalLabel)), ParamDirection.Input, True)
        ' Each id is taken from the control's edit value, not its display text, and converted with
        ' ValueToNumber before being sent as int.
        _command.AddParam([Module].ur(Of String)(1595286259UI), SqlDataType.int, ValueToNumber(GetEditValue(CategoryLookUp)), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(2950264131UI), SqlDataType.int, ValueToNumber(GetEditValue(CustomerEdit)), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(4113157972UI), SqlDataType.int, ValueToNumber(GetEditValue(CategoryEdit)), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(744679942UI), SqlDataType.int, ValueToNumber(GetEditValue(PeriodLookUp)), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(3690450682UI), SqlDataType.int, ValueToNumber(GetEditValue(CustomerLookUp)), ParamDirection.Input, True)
        ' Lookup and code text is trimmed before sending, unlike the numeric editors above, which
        ' send their edit values.
        _command.AddParam([Module].ut(Of String)(3781716445UI), SqlDataType.varchar, TrimText(GetControlText(CurrencyLookup)), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(243646068UI), SqlDataType.varchar, TrimText(GetControlText(CodeEdit)), ParamDirection.Input, True)
        ' These two int parameters are always sent the constant 15, whatever the form holds.
        _command.AddParam([Module].ur(Of String)(2482536476UI), SqlDataType.int, 15, ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(1047276971UI), SqlDataType.int, 15, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(3983941869UI), SqlDataType.float, ParseNumber(GetControlText(TaxTextBox)), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(734342980UI), SqlDataType.float, ParseNumber(GetControlText(DiscountTextBox)), ParamDirection.Input, True)
        ' SummaryView is read by fixed row index 0 through 4 rather than by a loop, so each
        ' parameter is tied to a row position. Rows 1, 2 and 4 read the same column key, so
        ' reordering rows in that view changes which value goes to which parameter.
        _command.AddParam([Module].us(Of String)(3966629783UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 0, [Module].ur(Of String)(2342197038UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(3353978098UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 1, [Module].up(Of String)(3421160935UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(2743407065UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 2, [Module].up(Of String)(3421160935UI))), ParamDirection.Input, True)
        ' Several float parameters are sent a literal 0 regardless of the form's state.
        _command.AddParam([Module].uq(Of String)(242068662UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(678859005UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 3, [Module].ut(Of String)(1952422104UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1338315858UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 4, [Module].up(Of String)(3421160935UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1713081918UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(2949016881UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(842571192UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(4134218914UI), SqlDataType.float, ParseNumber(GetControlText(AdjustBox)), ParamDirection.Input, True)
        ' This is a second pass over SummaryView rows 0 to 4 with different column keys. Rows 0
        ' and 3 share one key here.
        _command.AddParam([Module].ur(Of String)(2691813376UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 0, [Module].ur(Of String)(273958080UI))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(2722654658UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 1, [Module].up(Of String)(2561957957UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(3854882532UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 2, [Module].uq(Of String)(1902070240UI))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(540679334UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(2341252687UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 3, [Module].ur(Of String)(273958080UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(2837380098UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(SummaryView, 4, [Module].ut(Of String)(1345658062UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(970970995UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(3399529188UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1878201357UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(1414904373UI), SqlDataType.float, ParseNumber(GetControlText(FaxBox)), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(2602123276UI), SqlDataType.float, ParseNumber(GetControlText(RemarkBox)), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(4145649821UI), SqlDataType.float, ParseNumber(GetControlText(GrossBox)), ParamDirection.Input, True)
        ' Every parameter in this run is sent a literal 0, so none of them reflects anything on
        ' the form.
        _command.AddParam([Module].up(Of String)(3695399211UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(157151207UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(820744962UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(2251562587UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(3822724170UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(500874478UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(2076708440UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(2266510937UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(2587174926UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1698239524UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1668554736UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(551677753UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(208836017UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(143457784UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(1372117430UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(1604768854UI), SqlDataType.float, 0, ParamDirection.Input, True)
        ' DetailGridView2 is also read by fixed rows 0 to 4. In this block and the next, rows 1
        ' and 4 use the same column key.
        _command.AddParam([Module].ur(Of String)(1661828298UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 0, [Module].up(Of String)(2843969162UI))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(3037792527UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 1, [Module].us(Of String)(2888829981UI))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(3725208944UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 2, [Module].ut(Of String)(3616605783UI))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(712004845UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 3, [Module].ur(Of String)(1662772649UI))), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(2734679311UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 4, [Module].us(Of String)(2888829981UI))), ParamDirection.Input, True)
        ' PriceBox is parsed between the two DetailGridView2 blocks, which fixes its place in the
        ' parameter list.
        _command.AddParam([Module].us(Of String)(3931004323UI), SqlDataType.float, ParseNumber(GetControlText(PriceBox)), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(3160509793UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 0, [Module].uq(Of String)(4283867141UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(675403823UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 1, [Module].us(Of String)(1388785661UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(3727096021UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 2, [Module].ut(Of String)(1390211575UI))), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(1492490899UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 3, [Module].ur(Of String)(906072905UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1084142055UI), SqlDataType.float, ValueToNumber(GetRowCellValueAt(DetailGridView2, 4, [Module].us(Of String)(1388785661UI))), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(3024135911UI), SqlDataType.float, ParseNumber(GetControlText(NetBaseBox)), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(2965393552UI), SqlDataType.float, ParseNumber(GetControlText(PriceTextBox2)), ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(1288055508UI), SqlDataType.float, ParseNumber(GetControlText(AmountTextBox)), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(305667840UI), SqlDataType.float, ParseNumber(GetControlText(CodeBox)), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(1557189848UI), SqlDataType.float, ParseNumber(GetControlText(BalanceBox)), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(2028478402UI), SqlDataType.float, ParseNumber(GetControlText(DiscountBaseBox)), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(1347821824UI), SqlDataType.float, ParseNumber(GetControlText(AmountBox)), ParamDirection.Input, True)
        ' These values come from the form's fields rather than from controls, and are sent as they
        ' stand when this line runs.
        _command.AddParam([Module].us(Of String)(4123346398UI), SqlDataType.float, _fixedAmountA, ParamDirection.Input, True)
        ' An empty string is sent here as a constant, independent of any control.
        _command.AddParam([Module].ut(Of String)(2560942704UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(3497857854UI), SqlDataType.float, _fixedAmountB, ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(1171811789UI), SqlDataType.float, _discountTotal, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1061878464UI), SqlDataType.float, _fixedAmountD, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(4239968777UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(573500892UI), SqlDataType.float, 0, ParamDirection.Input, True)
        ' The logged-in user's id from AppSettings is sent with the header.
        _command.AddParam([Module].ut(Of String)(2072803713UI), SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' When the due-date picker is checked, its value is formatted with AppSettings.DateFormat.
        ' When it is unchecked, DBNull.Value is sent, so the procedure receives NULL rather than
        ' the date the picker displays.
        If GetPickerChecked(DueDatePicker) Then
            _command.AddParam([Module].up(Of String)(2136813614UI), SqlDataType.DateTime, FormatValue(GetPickerValue(DueDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _command.AddParam([Module].ur(Of String)(207991853UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' This run of empty strings and one zero are constants, sent whatever the form holds.
        _command.AddParam([Module].uq(Of String)(1502620138UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(3426632791UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(3295044943UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(1396335661UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParam([Module].us(Of String)(2369453265UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(889337828UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Both editors send their edit values as int, in the same way as the lookups near the top.
        _command.AddParam([Module].uq(Of String)(432795934UI), SqlDataType.int, ValueToNumber(GetEditValue(ContractEdit)), ParamDirection.Input, True)
        _command.AddParam([Module].ur(Of String)(3746489762UI), SqlDataType.int, ValueToNumber(GetEditValue(BranchLookup)), ParamDirection.Input, True)
        ' These two are sent as nvarchar, while the other text parameters are varchar.
        _command.AddParam([Module].ur(Of String)(2318104626UI), SqlDataType.nvarchar, TrimText(GetControlText(AddressBox)), ParamDirection.Input, True)
        _command.AddParam([Module].uq(Of String)(195057222UI), SqlDataType.nvarchar, TrimText(GetControlText(EmailBox)), ParamDirection.Input, True)
        _command.AddParam([Module].up(Of String)(3394566780UI), SqlDataType.varchar, TrimText(GetControlText(ResultCodeBox)), ParamDirection.Input, True)
        ' CompanyLookUp text is sent without TrimText, unlike the other text values.
        _command.AddParam([Module].up(Of String)(3256910906UI), SqlDataType.varchar, GetControlText(CompanyLookUp), ParamDirection.Input, True)
        ' GetServerName is given My.Computer, and its result is sent as text.
        _command.AddParam([Module].up(Of String)(4013630198UI), SqlDataType.varchar, GetServerName(My.Computer), ParamDirection.Input, True)
        ' The current local time is turned into text with AppSettings.DateFormat followed by an
        ' extra format piece. That text is passed for a DateTime parameter.
        _command.AddParam([Module].ut(Of String)(1676133919UI), SqlDataType.DateTime, DateTime.Now.ToString(ConcatText(AppSettings.DateFormat, [Module].us(Of String)(2510538745UI))), ParamDirection.Input, True)
        _command.AddParam([Module].ut(Of String)(1646449131UI), SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' Val reads only the leading numeric part of the label text, so "12abc" gives 12 and an
        ' empty label gives 0.
        _command.AddParam([Module].us(Of String)(4035686521UI), SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        ' Runs the header procedure. The two text statements below are sent only after it returns.
        _command.RunParam()

        ' Numbers for the three text boxes are taken with Val and written with InvariantCulture,
        ' so the decimal separator is always a dot: "2.5" stays "2.5" even under a comma culture.
        ' Text values have each single quote doubled before joining, so a'b becomes a''b.
        _sqlText = [Module].ut(Of String)(3002508314UI) & Val(PriceTextBox2.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & [Module].ut(Of String)(1668563513UI) & Val(DiscountTextBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & [Module].ur(Of String)(525615516UI) & Val(TaxTextBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & [Module].ur(Of String)(1888448971UI) & Val(CustomerEdit.EditValue) & [Module].up(Of String)(2798822149UI) & Val(CategoryEdit.EditValue) & [Module].us(Of String)(3097581013UI) & Val(PeriodLookUp.EditValue) & [Module].us(Of String)(874941808UI) & Val(CustomerLookUp.EditValue) & [Module].up(Of String)(3289519061UI) & Replace(Trim(CurrencyLookup.Text), "'", "''") & [Module].uq(Of String)(1262974940UI) & Replace(Trim(CodeEdit.Text), "'", "''") & [Module].uq(Of String)(3113285198UI) & AppSettings.UserId & [Module].ut(Of String)(3167627753UI) & Val(TotalLabel.Text)
        ' Execute sends the built text as it stands through the shared command.
        _command.Execute(_sqlText)

        ' Collects values from DetailGridView rows into one delimited string. A row counts when
        ' one of its cells is non-empty, and the value appended is read through another column
        ' key.
        Dim joined As String
        joined = ""
        For i As Integer = 0 To DetailGridView.RowCount - 1
            If DetailGridView.GetRowCellValue(i, [Module].ur(Of String)(4216568160UI)) <> "" Then
                ' The separator goes only between items. Rows holding A, B and C give "A", then
                ' A+sep+B, then A+sep+B+sep+C. Rows failing the test add nothing, so with no
                ' qualifying row the string stays empty.
                joined = If(joined <> "", joined & [Module].ur(Of String)(3998653919UI) & Replace(Convert.ToString(DetailGridView.GetRowCellValue(i, [Module].us(Of String)(819992442UI))), "'", "''"), Replace(Convert.ToString(DetailGridView.GetRowCellValue(i, [Module].ut(Of String)(167417966UI))), "'", "''"))
            End If
        Next

        ' These running totals are reset to zero here, so each call starts fresh.
        Dim sumA, sumB, sumC, sumD As Double
        sumA = 0
        sumB = 0
        sumC = 0
        sumD = 0
        For j As Integer = 0 To DetailGridView.RowCount - 1
            ' Only rows whose cell under this key is non-empty are summed. AddRowParameters sends
            ' the same cell as trimmed text.
            If DetailGridView.GetRowCellValue(j, [Module].up(Of String)(275206629UI)) <> "" Then
                ' Val turns each cell into a Double, so cells of "3" and "4.5" add 7.5, and
                ' non-numeric text adds 0.
                sumA += Val(DetailGridView.GetRowCellValue(j, [Module].ur(Of String)(2978757254UI)))
                sumB += Val(DetailGridView.GetRowCellValue(j, [Module].up(Of String)(3376563597UI)))
                sumC += Val(DetailGridView.GetRowCellValue(j, [Module].up(Of String)(4133282889UI)))
                sumD += Val(DetailGridView.GetRowCellValue(j, [Module].us(Of String)(3514185265UI)))
            End If
        Next

        ' The joined list and the four totals go into a second statement. The totals use
        ' InvariantCulture like the values above, and AmountLabel's number ends the text.
        _sqlText = [Module].us(Of String)(2658668264UI) & joined & [Module].uq(Of String)(250353573UI) & sumA.ToString(System.Globalization.CultureInfo.InvariantCulture) & [Module].ut(Of String)(154806088UI) & sumB.ToString(System.Globalization.CultureInfo.InvariantCulture) & [Module].ut(Of String)(147384891UI) & sumC.ToString(System.Globalization.CultureInfo.InvariantCulture) & [Module].ur(Of String)(2316492288UI) & sumD.ToString(System.Globalization.CultureInfo.InvariantCulture) & [Module].ur(Of String)(1134351923UI) & Val(AmountLabel.Text)
        ' This statement is sent last, right after the first text statement, with nothing checked
        ' between them.
        _command.Execute(_sqlText)
    End Sub

    ''' <summary>
    ''' Runs three count checks before changing anything, then statements built from label values,
    ''' and finally UpdateBalance. The first check that returns a count above zero shows its own
    ''' message and ends the method, so the later checks and all updates are skipped.
    ''' </summary>
    Public Sub ValidateAndSave()
        ' The first check combines AmountLabel's number with _monthFilterId, so its outcome also
        ' depends on that field's current value.
        _sqlText = ConcatStrings(New String() {[Module].ur(Of String)(271631748UI), NumberToText(ParseNumber(GetControlText(AmountLabel))), [Module].ut(Of String)(2753920157UI), IntToText(_monthFilterId), [Module].ut(Of String)(4089674178UI)})
        ' ExecuteScalar's result is turned into an int with ToInt, and any value above 0 stops the
        ' save.
        If ToInt(_command.ExecuteScalar(_sqlText)) > 0 Then
            ' The message box is informational. The Exit Sub after it skips every later statement,
            ' so nothing is written on this path.
            ShowMessageBox([Module].ut(Of String)(275240359UI), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        ' The second and third checks use only AmountLabel's number, each with its own query text.
        _sqlText = JoinThree([Module].up(Of String)(134799184UI), NumberToText(ParseNumber(GetControlText(AmountLabel))), [Module].us(Of String)(3430490020UI))
        If ToInt(_command.ExecuteScalar(_sqlText)) > 0 Then
            ShowMessageBox([Module].us(Of String)(2274774523UI), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        _sqlText = JoinThree([Module].ur(Of String)(2381744521UI), NumberToText(ParseNumber(GetControlText(AmountLabel))), [Module].ur(Of String)(3375590981UI))
        If ToInt(_command.ExecuteScalar(_sqlText)) > 0 Then
            ShowMessageBox([Module].ut(Of String)(1406959736UI), MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        ' This statement runs only when ActionCaption's trimmed text matches a fixed string
        ' through CompareText. Otherwise it is skipped and the method continues.
        If CompareText(TrimText(GetControlText(ActionCaption)), [Module].uq(Of String)(3870590887UI), False) = 0 Then
            _sqlText = JoinThree([Module].up(Of String)(362923683UI), NumberToText(ParseNumber(GetControlText(AmountLabel))), [Module].us(Of String)(3238147945UI))
            _command.Execute(_sqlText)
        End If

        ' The same pattern is driven by SecondResultLabel. Both conditional statements can run in
        ' one call.
        If CompareText(TrimText(GetControlText(SecondResultLabel)), [Module].ur(Of String)(1715471955UI), False) = 0 Then
            _sqlText = JoinThree([Module].uq(Of String)(3109890818UI), NumberToText(ParseNumber(GetControlText(AmountLabel))), [Module].ur(Of String)(139860560UI))
            _command.Execute(_sqlText)
        End If

        ' Runs on every call that gets past the three checks, built from TotalLabel's number.
        _sqlText = ConcatText([Module].ut(Of String)(3978321115UI), NumberToText(ParseNumber(GetControlText(TotalLabel))))
        _command.Execute(_sqlText)

        ' Sends the machine name, the current time formatted with AppSettings.DisplayDateFormat
        ' plus an extra format piece, the user name and AmountLabel's number. Quotes in the
        ' machine name and user name are doubled before joining.
        _sqlText = [Module].up(Of String)(1795157132UI) & Replace(Convert.ToString(GetServerName(My.Computer)), "'", "''") & [Module].us(Of String)(3294842587UI) & DateTime.Now.ToString(ConcatText(AppSettings.DisplayDateFormat, [Module].up(Of String)(494927694UI))) & [Module].uq(Of String)(1955994756UI) & Replace(Convert.ToString(AppSettings.UserName), "'", "''") & [Module].us(Of String)(1793830813UI) & Val(AmountLabel.Text)
        _command.Execute(_sqlText)

        ' Called last, after every statement above has been sent.
        UpdateBalance()
    End Sub

    ''' <summary>
    ''' Fills a lookup editor from a query. The first table of the result becomes the data source,
    ''' display and value members are set to fixed field names, and columns are generated. Then two
    ''' columns are hidden, one gets the caller's caption, and the popup is set to 300 wide.
    ''' </summary>
    Public Sub BindLookUp(ByVal e As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim ds As DataSet = CreateDataSet()
        _sqlText = query
        ' The query replaces _sqlText, which the other methods also overwrite, so the field holds
        ' this query after the call.
        _command.FillDataSet(_sqlText, ds)
        ' Only the first table of the filled DataSet is bound, and any further tables are ignored.
        SetLookUpDataSource(GetLookUpProperties(e), GetDataTableAt(GetDataTables(ds), 0))
        ' The display and value members are fixed field names, so each query passed in must return
        ' fields with those names.
        SetLookUpDisplayMember(GetLookUpProperties(e), [Module].us(Of String)(2456487191UI))
        SetLookUpValueMember(GetLookUpProperties(e), [Module].us(Of String)(1795399044UI))
        ' Columns are generated from the bound data before the calls below look them up by field
        ' name, so this call has to come after the data source is set.
        PopulateLookUpColumns(GetLookUpProperties(e))
        ' The two columns are hidden only after they have been generated. Columns not named here
        ' stay visible.
        SetColumnVisible(GetLookUpColumn(GetLookUpColumns(GetLookUpProperties(e)), [Module].ur(Of String)(883661922UI)), False)
        SetColumnVisible(GetLookUpColumn(GetLookUpColumns(GetLookUpProperties(e)), [Module].ut(Of String)(1480952281UI)), False)
        ' The caption passed by the caller is applied to this one column only.
        SetColumnCaption(GetLookUpColumn(GetLookUpColumns(GetLookUpProperties(e)), [Module].uq(Of String)(386497362UI)), caption)
        SetLookUpPopupWidth(GetLookUpProperties(e), 300)
    End Sub

End Class
