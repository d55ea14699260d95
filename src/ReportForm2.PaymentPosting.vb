Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class ReportForm2
    Inherits Form

    ''' <summary>
    ''' Posts the rows of DetailGrid to the database for the cuno looked up from CurrentLabel, then
    ''' refreshes AmountLabel. It first works out cuno, pay, deduction and i and writes a header
    ''' through SaveRecord. Then, according to TypeComboBox and ReportComboBox, it reads a masterid
    ''' with GetValue and walks every grid row. For each row it runs stored procedures and
    ''' statements held in the shared _query field, folds detail rows from _detailsData or
    ''' _detailData into one text, and writes that text against an id it has just read. Each row's
    ''' piece is also collected into all, which is written after the loop.
    ''' </summary>
    Public Sub RunExport()
        Dim cond As String = ""
        ' Builds the date condition from AppSettings.StartDate and AppSettings.EndDate, both
        ' formatted with DateFormat, with fixed text pieces between them. Only the i lookup that
        ' runs when _mode is 1 reads cond.
        cond = JoinAll(New String() {Txt.Two(Of String)(2900152587UI), FormatAs(AppSettings.StartDate, AppSettings.DateFormat), Txt.Three(Of String)(1598280578UI), FormatAs(AppSettings.EndDate, AppSettings.DateFormat), Txt.One(Of String)(644330261UI)})
        ' All three stay 0 when TypeComboBox shows text that matches neither case below.
        ' SaveRecord then receives cuno 0, pay 0 and deduction 0.
        Dim cuno, pay, deduction As Integer
        ' Both cases find cuno with the same kind of query built from CurrentLabel's number. They
        ' differ only in which label feeds pay and which feeds deduction; the second case swaps
        ' them.
        Select Case TextOf(TypeComboBox)
            Case Txt.Five(Of String)(3924379199UI)
                ' NumberOf reads CurrentLabel as a number, and NumText turns it back into text so
                ' it can be appended to the fixed query piece. GetValue returns one value, which
                ' ToInt converts into cuno.
                _query = Join2(Txt.Four(Of String)(51781228UI), NumText(NumberOf(TextOf(CurrentLabel))))
                cuno = ToInt(_dataAccess.GetValue(_query))
                ' In this case pay comes from QuantityLabel and deduction from CurrentLabel. IntOf
                ' converts the label text, so a QuantityLabel showing 40 gives pay 40.
                pay = IntOf(TextOf(QuantityLabel))
                deduction = IntOf(TextOf(CurrentLabel))
            Case Txt.Three(Of String)(2988477128UI)
                ' This query uses a different leading piece from the first case, but
                ' CurrentLabel's number still supplies the value that cuno is looked up by.
                _query = Join2(Txt.Two(Of String)(1490940847UI), NumText(NumberOf(TextOf(CurrentLabel))))
                cuno = ToInt(_dataAccess.GetValue(_query))
                ' Here the roles are reversed: pay is taken from CurrentLabel and deduction from
                ' QuantityLabel.
                pay = IntOf(TextOf(CurrentLabel))
                deduction = IntOf(TextOf(QuantityLabel))
        End Select
        ' i starts at 0 and keeps that value when _mode is neither 0 nor 1. It is later passed to
        ' SaveRecord and placed into most of the masterid queries.
        Dim i As Integer = 0
        Select Case _mode
            Case 0
                ' In mode 0, i comes from NotesTextBox. NumberOf parses the text, RoundOf rounds
                ' it, Fix drops any fraction toward zero, and CInt makes it an Integer. If RoundOf
                ' returns 7.0, i is 7.
                i = CInt(Fix(RoundOf(NumberOf(TextOf(NotesTextBox)))))
            Case 1
                ' In mode 1, i is read from the database instead. The query joins cuno, the date
                ' condition cond and the company id between fixed pieces.
                _query = JoinAll(New String() {Txt.Four(Of String)(664432913UI), IntToString(cuno), Txt.Three(Of String)(2446904579UI), cond, Txt.Five(Of String)(3121036818UI), IntToString(AppSettings.CompanyId)})
                i = ToInt(_dataAccess.GetValue(_query))
                ' The value read is increased by one, so a stored 12 makes i 13. If ToInt yields
                ' 0, i becomes 1.
                i = i + 1
        End Select

        ' SaveRecord's last argument is taken from the grid only when the grid has rows. An empty
        ' grid passes 0 instead, so row 0 is never read from an empty row collection.
        If RowCount(GridRows(DetailGrid)) = 0 Then
            SaveRecord(cuno, pay, deduction, i, 0)
        Else
            ' Only row 0 is consulted here, through its cell under key 798936432. That cell passes
            ' through CellData and ToInt before reaching SaveRecord.
            SaveRecord(cuno, pay, deduction, i, ToInt(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), 0)), Txt.Two(Of String)(798936432UI)))))
        End If

        ' This second Select chooses how the rows are posted. If the text matches neither case, no
        ' row is posted and control goes straight to the AmountLabel refresh at the end of the
        ' method.
        Select Case TextOf(TypeComboBox)
            Case Txt.Three(Of String)(893312705UI)
                ' Reads masterid with one query built from cuno, i, the company id, the machine
                ' name and the user name. The two names go through EscapeSql before they are
                ' joined, and the numbers go through IntToString. Every stored procedure call for
                ' every row in this case receives this same masterid.
                _query = JoinAll(New String() {Txt.Five(Of String)(2132401491UI), IntToString(cuno), Txt.One(Of String)(1077409193UI), IntToString(i), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(2162686784UI), EscapeSql(ComputerName(My.Computer)), Txt.Three(Of String)(3349103146UI), EscapeSql(AppSettings.UserName), Txt.Five(Of String)(477316574UI)})
                Dim masterid As Integer = ToInt(_dataAccess.GetValue(_query))
                Dim i23r As Integer
                ' all collects one piece of text per grid row and is written in one statement
                ' after the loop. With an empty grid the loop body never runs, and all is still
                ' empty when that final write happens.
                Dim all As String = ""

                ' Walks the grid rows by index from 0 to RowCount minus 1. The index also decides
                ' whether a row's piece starts all or is appended to it after a separator.
                For i23r = 0 To RowCount(GridRows(DetailGrid)) - 1
                    Dim daysd As Double
                    ' daysd is the difference of two numeric cells of the row, keys 2796594234 and
                    ' 59920577. The difference is formatted with a fixed format text and parsed
                    ' back, so it keeps only the precision that format shows. Cells reading 12 and
                    ' 5 give 7, which passes the test below; 5 and 5 give 0, which skips the
                    ' block.
                    daysd = ParseNumber(FormatAs(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(2796594234UI)))) - ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(59920577UI)))), Txt.Four(Of String)(630989048UI)))
                    ' Only a positive daysd runs the five stored procedure checks and the three
                    ' detail blocks inside this If. The cancelled and expired blocks after End If
                    ' run for every row whatever daysd is.
                    If daysd > 0 Then
                        ' The cell under key 2898218005 goes through ToNumber, is rounded and
                        ' truncated to an Integer, and is handed to HasPendingItem. A Select Case
                        ' on a Boolean with only a True case acts as an If with no Else.
                        Select Case HasPendingItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(2898218005UI))))))))
                            Case True
                                With _dataAccess
                                    ' SetCommand names the procedure and marks it as a stored
                                    ' procedure, the AddParam calls follow, and RunCommand
                                    ' executes it. The slots are two ints, masterid, cuno,
                                    ' PhoneTextBox's number, daysd as float, an int slot filled
                                    ' from a Txt piece, and two varchar values.
                                    .SetCommand(Txt.Two(Of String)(3123770871UI), CommandKind.StoredProcedure)
                                    ' In this call the first slot gets a literal 0 and the second
                                    ' slot the row cell under key 30375966. The approved call
                                    ' below reverses that order.
                                    .AddParam(Txt.Five(Of String)(648179645UI), SqlDataType.int, 0, ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(3076737838UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(30375966UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(1775679901UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(2214034658UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    ' PhoneTextBox's text is parsed by NumberOf and sent as an int
                                    ' parameter. Each procedure call in this method that has this
                                    ' slot reads the same text box.
                                    .AddParam(Txt.Three(Of String)(1032638701UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)
                                    ' daysd is sent as the float parameter, so the procedure gets
                                    ' the same formatted and parsed difference that passed the
                                    ' positive test.
                                    .AddParam(Txt.Two(Of String)(167707451UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2397184131UI), SqlDataType.int, Txt.Five(Of String)(844635106UI), ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(3465072816UI), SqlDataType.varchar, Txt.Three(Of String)(2752620218UI), ParamDirection.Input, True)
                                    ' The last varchar slot of the pending call is an empty
                                    ' string, and so is the one before it.
                                    .AddParam(Txt.Two(Of String)(3635177253UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()
                                End With
                        End Select
                        ' The approved check reads a different cell, key 3732693066, and rounds
                        ' and truncates it before calling HasApprovedItem.
                        Select Case HasApprovedItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(3732693066UI))))))))
                            Case True
                                With _dataAccess
                                    ' The approved call puts the row cell under key 488819925 in
                                    ' the first slot and the literal 0 in the second.
                                    .SetCommand(Txt.Four(Of String)(2801606423UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.Three(Of String)(718700267UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(488819925UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(4135189946UI), SqlDataType.int, 0, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2964038942UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(1568340004UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(1032638701UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)
                                    ' The float slot again carries daysd. Every call inside the
                                    ' positive-difference block gets a value above zero here.
                                    .AddParam(Txt.Three(Of String)(3013490807UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2397184131UI), SqlDataType.int, Txt.Three(Of String)(3843872852UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(909774645UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(2783793693UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()
                                End With
                        End Select
                        ' The delivered check reads cell key 4048926000. When HasDeliveredItem
                        ' returns True, the procedure named by Txt.Five(2896776005) runs.
                        Select Case HasDeliveredItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(4048926000UI))))))))
                            Case True
                                With _dataAccess
                                    ' This procedure name is used again by the cancelled check
                                    ' below. The delivered call sends 0 in the first slot and cell
                                    ' 1057716746 in the second.
                                    .SetCommand(Txt.Five(Of String)(2896776005UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.Two(Of String)(2886032159UI), SqlDataType.int, 0, ParamDirection.Input, True)
                                    ' The row cell under key 1057716746 is passed as an object
                                    ' straight from CellData. The parameter declared as int
                                    ' receives it as it stands.
                                    .AddParam(Txt.One(Of String)(4166308133UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(2612364489UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(2214034658UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(3315532505UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(535008585UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(2873658090UI), SqlDataType.int, Txt.Five(Of String)(844635106UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(4236353363UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(3635177253UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()
                                End With
                        End Select
                        ' The cancelled check reads the same key, 2898218005, as the pending
                        ' check, so both decisions start from the same rounded number.
                        Select Case HasCancelledItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(2898218005UI))))))))
                            Case True
                                With _dataAccess
                                    ' This is the same procedure as the delivered call, but the
                                    ' cell under key 1057716746 moves to the first slot and 0 to
                                    ' the second. Its first varchar slot gets the Txt constant
                                    ' 710500556 instead of an empty string.
                                    .SetCommand(Txt.Five(Of String)(2896776005UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.One(Of String)(2525026840UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(3076737838UI), SqlDataType.int, 0, ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(1775679901UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2836196233UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(3315532505UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(3013490807UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(326781452UI), SqlDataType.int, Txt.Four(Of String)(3591936502UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(909774645UI), SqlDataType.varchar, Txt.Three(Of String)(710500556UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(4073372585UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()
                                End With
                        End Select
                        ' The expired check also reads key 2898218005. Its procedure receives the
                        ' cell under key 798936432, the same cell that supplied SaveRecord's last
                        ' argument for row 0.
                        Select Case HasExpiredItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(2898218005UI))))))))
                            Case True
                                With _dataAccess
                                    ' The five checks are independent Selects, so any combination
                                    ' of them, including none, can run for one row.
                                    .SetCommand(Txt.Three(Of String)(3164425379UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.Five(Of String)(648179645UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(798936432UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(3573448576UI), SqlDataType.int, 0, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2964038942UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(1568340004UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(1032638701UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(880993219UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(3264120868UI), SqlDataType.int, Txt.Two(Of String)(4285114660UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(286576807UI), SqlDataType.varchar, Txt.Three(Of String)(2254027101UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(3635177253UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()
                                End With
                        End Select

                        ' From here the row's detail records are changed with plain statement text
                        ' instead of stored procedures. This pending block tests the cell under
                        ' key 280834782, not the key the stored procedure checks used.
                        Select Case HasPendingItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(280834782UI))))))))
                            Case True
                                ' The statement holds daysd twice through NumText, plus the
                                ' company id. The cell under key 30375966 is then appended with
                                ' ConcatObjects, and AsText turns the combined object into the
                                ' text that Execute runs.
                                _query = AsText(ConcatObjects(JoinAll(New String() {Txt.One(Of String)(572576154UI), NumText(daysd), Txt.One(Of String)(3589116360UI), NumText(daysd), Txt.Five(Of String)(3466346292UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(2687129384UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(30375966UI)))))
                                _dataAccess.Execute(_query)
                                ' Reads imgid from a query built from the company id,
                                ' QuantityLabel's number and cells 108817373 and 1057716746. The
                                ' folded details are written to this id below, so it must be read
                                ' before that write.
                                _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.One(Of String)(3143566461UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(3498312339UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Three(Of String)(1911666123UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(108817373UI)))), Txt.Five(Of String)(3128686217UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI)))))
                                Dim imgid As Integer = ToInt(_dataAccess.GetValue(_query))
                                Dim details As String = ""

                                ' _detailsData is emptied before each Fill so that table 0 holds
                                ' only the rows fetched for this block of this grid row.
                                ClearDataSet(_detailsData)
                                _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Five(Of String)(3061895444UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(590913756UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(798936432UI)))), Txt.Four(Of String)(1653959474UI)))
                                ' Fill loads, into table 0 of _detailsData, the rows selected by
                                ' the company id and this grid row's cell under key 798936432. The
                                ' loop below reads them.
                                _dataAccess.Fill(_query, _detailsData)
                                Dim few As Integer
                                ' Walks every fetched row. An empty result leaves details as an
                                ' empty string, and the write after the loop still runs with it.
                                For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailsData), 0))) - 1
                                    ' details grows by one piece per fetched row. For row 0 the
                                    ' piece starts the text, and its shape depends on whether cell
                                    ' 3012648861 differs from 0. Each later row Join2s details
                                    ' with a separator first, and its shape depends on cell
                                    ' 3291219458. Three fetched rows give piece0, sep, piece1,
                                    ' sep, piece2.
                                    details = If(few <> 0, If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Four(Of String)(3291219458UI)), 0, False), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.Five(Of String)(855973161UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Five(Of String)(1850150249UI))), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Three(Of String)(46024517UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(98078920UI))), Txt.Four(Of String)(1841299821UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.Two(Of String)(690196315UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Four(Of String)(1841299821UI)))), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(3012648861UI)), 0, False), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(3565589399UI)), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.Five(Of String)(668590131UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(98078920UI))), Txt.Four(Of String)(1841299821UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(1392041492UI)), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.Five(Of String)(293824071UI)))))
                                Next
                                ' Writes the folded details in one statement tied to the company
                                ' id and imgid. Both ids pass through IntToString.
                                _query = JoinAll(New String() {Txt.Three(Of String)(4036727246UI), details, Txt.Three(Of String)(1225493095UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(2142640012UI), IntToString(imgid)})
                                _dataAccess.Execute(_query)
                        End Select

                        ' The approved block tests cell 2898218005, the key the stored procedure
                        ' pending check used, rather than the key its own approved check used.
                        Select Case HasApprovedItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(2898218005UI))))))))
                            Case True
                                ' The statement appends cells 108817373 and 30375966, separated by
                                ' a fixed piece, after daysd twice and the company id.
                                _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Two(Of String)(2658422686UI), NumText(daysd), Txt.Two(Of String)(477304079UI), NumText(daysd), Txt.Five(Of String)(3466346292UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(1527866591UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(108817373UI)))), Txt.One(Of String)(631859294UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(30375966UI)))))
                                _dataAccess.Execute(_query)

                                ' imgid2 is read from the company id, QuantityLabel's number and
                                ' cells 2644135273 and 1160402128. It is declared inside this Case
                                ' block, so the later blocks can each declare their own imgid2.
                                _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Three(Of String)(979570856UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(909023740UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Four(Of String)(1527866591UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(2644135273UI)))), Txt.One(Of String)(745565876UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1160402128UI)))))
                                Dim imgid2 As Integer = ToInt(_dataAccess.GetValue(_query))
                                Dim details As String = ""

                                ' The dataset is emptied again so this fold sees only the rows
                                ' fetched for cell 1160402128.
                                ClearDataSet(_detailsData)
                                _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.One(Of String)(3461273651UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(3283163497UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1160402128UI)))), Txt.One(Of String)(1875476333UI)))
                                _dataAccess.Fill(_query, _detailsData)
                                Dim few As Integer
                                For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailsData), 0))) - 1
                                    ' This fold has the same shape as the pending one. The
                                    ' later-row choice tests cell 1369025288 against 0, and the
                                    ' row-0 choice tests cell 98078920.
                                    details = If(few <> 0, If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1369025288UI)), 0, False), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.Two(Of String)(690196315UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Four(Of String)(2125759779UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Five(Of String)(1093196932UI))), Txt.Four(Of String)(2814417425UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1369025288UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.Four(Of String)(3300976227UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(1392041492UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Two(Of String)(3253722709UI)))), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(98078920UI)), 0, False), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Four(Of String)(2125759779UI)), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Two(Of String)(2897114641UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(3012648861UI))), Txt.One(Of String)(815185978UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Five(Of String)(1850150249UI)), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Five(Of String)(293824071UI)))))
                                Next
                                ' Uses the same leading piece as the pending write, but different
                                ' pieces around the company id and imgid2.
                                _query = JoinAll(New String() {Txt.Three(Of String)(4036727246UI), details, Txt.Five(Of String)(2926460793UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(341363825UI), IntToString(imgid2)})
                                _dataAccess.Execute(_query)
                        End Select

                        ' The delivered block tests cell key 1635847184. The cancelled block after
                        ' End If tests the same key.
                        Select Case HasDeliveredItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1635847184UI))))))))
                            Case True
                                ' The statement appends cells 3732693066 and 798936432 after daysd
                                ' twice and the company id.
                                _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.One(Of String)(1564306940UI), NumText(daysd), Txt.Five(Of String)(445954221UI), NumText(daysd), Txt.Five(Of String)(3466346292UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(1911666123UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(3732693066UI)))), Txt.One(Of String)(2017455169UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(798936432UI)))))
                                _dataAccess.Execute(_query)
                                ' The id lookup here is the only one that reads cell 1367483493,
                                ' paired with cell 798936432.
                                _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Five(Of String)(1637043174UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(3498312339UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Two(Of String)(1935077311UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(1367483493UI)))), Txt.Four(Of String)(2500984195UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(798936432UI)))))
                                Dim imgid2 As Integer = ToInt(_dataAccess.GetValue(_query))
                                Dim details As String = ""

                                ClearDataSet(_detailsData)
                                ' This fill is keyed by cell 30375966, the cell the pending update
                                ' used.
                                _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Five(Of String)(1043356191UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(3344766UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(30375966UI)))), Txt.Four(Of String)(1653959474UI)))
                                _dataAccess.Fill(_query, _detailsData)
                                Dim few As Integer
                                For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailsData), 0))) - 1
                                    ' Unlike the other folds, this one has no test against 0. Row
                                    ' 0 uses cells 3565589399, 1539494082 and 98078920. Each later
                                    ' row Join2s details with a separator and then appends
                                    ' 3565589399, 1539494082 and 1369025288.
                                    details = If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.Two(Of String)(690196315UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.One(Of String)(1571905270UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1369025288UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(3565589399UI)), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Three(Of String)(46024517UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(98078920UI))), Txt.Five(Of String)(293824071UI))))
                                Next

                                ' Writes the delivered details against imgid2. The leading piece
                                ' here differs from the pending and approved writes.
                                _query = JoinAll(New String() {Txt.Five(Of String)(3698256504UI), details, Txt.One(Of String)(2995049828UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(2290829390UI), IntToString(imgid2)})
                                _dataAccess.Execute(_query)
                        End Select
                    End If

                    ' This block is outside the positive-difference test, so it runs whenever
                    ' HasCancelledItem is True for cell 1635847184. Its statement still embeds
                    ' daysd, which can be zero or negative: cells 3 and 5 give -2.
                    Select Case HasCancelledItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1635847184UI))))))))
                        Case True
                            ' The statement holds daysd twice and the company id, then cells
                            ' 108817373 and 1160402128.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Two(Of String)(1707467838UI), NumText(daysd), Txt.Three(Of String)(359939867UI), NumText(daysd), Txt.Three(Of String)(4186210746UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(4283813880UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(108817373UI)))), Txt.One(Of String)(3323093980UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1160402128UI)))))
                            _dataAccess.Execute(_query)

                            ' The id lookup combines QuantityLabel's number with cells 108817373
                            ' and 1160402128, the same pair the update above used.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Five(Of String)(1637043174UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(3979605243UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Two(Of String)(1935077311UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(108817373UI)))), Txt.Three(Of String)(2538045751UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1160402128UI)))))
                            Dim imgid2 As Integer = ToInt(_dataAccess.GetValue(_query))
                            Dim details As String = ""

                            ClearDataSet(_detailsData)
                            ' This fill is keyed by cell 488819925 and uses a trailing piece of
                            ' its own.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Two(Of String)(3490508178UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(1201602697UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(488819925UI)))), Txt.Two(Of String)(2394884255UI)))
                            _dataAccess.Fill(_query, _detailsData)
                            Dim few As Integer
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailsData), 0))) - 1
                                ' The later-row choice tests cell 1369025288 and the row-0 choice
                                ' tests cell 3012648861. Each branch joins its own cells and
                                ' pieces.
                                details = If(few <> 0, If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1369025288UI)), 0, False), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.Four(Of String)(3300976227UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(1392041492UI))), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.Three(Of String)(46024517UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1369025288UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.Three(Of String)(3729560535UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Five(Of String)(1850150249UI))), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Five(Of String)(293824071UI)))), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(3012648861UI)), 0, False), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Four(Of String)(2125759779UI)), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.Three(Of String)(46024517UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Five(Of String)(2952184838UI))), Txt.Five(Of String)(293824071UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(1392041492UI)), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.Two(Of String)(3253722709UI)))))
                            Next

                            ' The leading piece 3113635880 is also used by the final write in the
                            ' ReportComboBox case keyed Txt.One(3741432158).
                            _query = JoinAll(New String() {Txt.Four(Of String)(3113635880UI), details, Txt.One(Of String)(2995049828UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(1314930812UI), IntToString(imgid2)})
                            _dataAccess.Execute(_query)
                    End Select
                    ' This block is also outside the positive test. It reads cell 280834782, as
                    ' the pending update block does, and passes it to HasExpiredItem.
                    Select Case HasExpiredItem(CInt(Fix(RoundOf(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(280834782UI))))))))
                        Case True
                            ' The statement appends cells 2375449674 and 798936432 after daysd
                            ' twice and the company id.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Four(Of String)(1708801437UI), NumText(daysd), Txt.Five(Of String)(355046752UI), NumText(daysd), Txt.Five(Of String)(3466346292UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(1527866591UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(2375449674UI)))), Txt.One(Of String)(1060534434UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(798936432UI)))))
                            _dataAccess.Execute(_query)

                            ' imgid2 for the expired block is looked up with cells 2644135273 and
                            ' 1057716746.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.One(Of String)(3143566461UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(909023740UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Four(Of String)(1527866591UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(2644135273UI)))), Txt.Four(Of String)(2500984195UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI)))))
                            Dim imgid2 As Integer = ToInt(_dataAccess.GetValue(_query))
                            Dim details As String = ""

                            ClearDataSet(_detailsData)
                            ' Refills _detailsData for cell 1160402128 before this block's fold.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Three(Of String)(1471415334UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(631859294UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1160402128UI)))), Txt.One(Of String)(1875476333UI)))
                            _dataAccess.Fill(_query, _detailsData)
                            Dim few As Integer
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailsData), 0))) - 1
                                ' The expired fold tests cell 1369025288 for later rows and cell
                                ' 3012648861 for row 0, like the cancelled fold, but joins
                                ' different cells.
                                details = If(few <> 0, If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1369025288UI)), 0, False), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.One(Of String)(4097748564UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(1392041492UI))), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.One(Of String)(1571905270UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Five(Of String)(2952184838UI))), Txt.One(Of String)(815185978UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(details, Txt.Five(Of String)(855973161UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Four(Of String)(2125759779UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Three(Of String)(3714612185UI)))), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(3012648861UI)), 0, False), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Five(Of String)(1850150249UI)), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.One(Of String)(1571905270UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Three(Of String)(98078920UI))), Txt.Four(Of String)(1841299821UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.One(Of String)(1392041492UI)), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailsData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Two(Of String)(3253722709UI)))))
                            Next
                            ' Writes the expired details against imgid2 with trailing piece
                            ' 2142640012, the same piece the pending write uses.
                            _query = JoinAll(New String() {Txt.Two(Of String)(3878457206UI), details, Txt.Four(Of String)(3708474835UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(2142640012UI), IntToString(imgid2)})
                            _dataAccess.Execute(_query)
                    End Select

                    ' Builds the row's piece of all after every block for that row has run. Row 0
                    ' starts all with cells 3653876764 and 734168381. Each later row Join2s a
                    ' separator and appends cells 22954769 and 3171360294, so two rows give
                    ' row0text, sep, row1text.
                    all = If(i23r <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(all, Txt.Two(Of String)(690196315UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(22954769UI)))), Txt.Five(Of String)(2731656566UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(3171360294UI)))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(3653876764UI))), Txt.Two(Of String)(958322744UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(734168381UI)))), Txt.Three(Of String)(3714612185UI))))
                Next
                ' After the loop, alim is read from cuno, the company id, the escaped machine name
                ' and the escaped user name. It names the record that receives all.
                _query = JoinAll(New String() {Txt.One(Of String)(693881066UI), IntToString(cuno), Txt.One(Of String)(2759782905UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(1514809312UI), EscapeSql(ComputerName(My.Computer)), Txt.Three(Of String)(3349103146UI), EscapeSql(AppSettings.UserName), Txt.Three(Of String)(1982146832UI)})
                Dim alim As Integer = ToInt(_dataAccess.GetValue(_query))
                ' Writes all against alim. Because this runs after the loop, all holds every row's
                ' piece in grid order.
                _query = JoinAll(New String() {Txt.One(Of String)(863071623UI), all, Txt.Three(Of String)(1225493095UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(1314930812UI), IntToString(alim)})
                _dataAccess.Execute(_query)

            ' The second posting mode branches again, on ReportComboBox. Each of its seven cases
            ' follows one pattern with different procedures, cell keys and pieces: masterid, then
            ' per row a procedure, updates, an id and a detail fold, then a final write of all.
            ' Text matching no case posts nothing.
            Case Txt.Four(Of String)(3596324866UI)
                Select Case TextOf(ReportComboBox)
                    Case Txt.Two(Of String)(1619939442UI)
                        ' masterid for this report comes from cuno, i, the company id and the
                        ' escaped machine and user names. The pieces between them differ from the
                        ' first mode's query.
                        _query = JoinAll(New String() {Txt.Two(Of String)(4157666117UI), IntToString(cuno), Txt.Two(Of String)(2519294852UI), IntToString(i), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(2993251566UI), EscapeSql(ComputerName(My.Computer)), Txt.Two(Of String)(193507170UI), EscapeSql(AppSettings.UserName), Txt.One(Of String)(644330261UI)})
                        Dim masterid As Integer = ToInt(_dataAccess.GetValue(_query))

                        Dim all As String = ""

                        ' i2 is the grid row index for this case only.
                        Dim i2 As Integer

                        For i2 = 0 To RowCount(GridRows(DetailGrid)) - 1
                            Dim daysw As Double

                            ' daysw is worked out like daysd: the difference of cells 2979747612
                            ' and 168513461, passed through format text 2593578110 and
                            ' ParseNumber.
                            daysw = ParseNumber(FormatAs(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Three(Of String)(2979747612UI)))) - ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Three(Of String)(168513461UI)))), Txt.Three(Of String)(2593578110UI)))

                            ' Only the stored procedure depends on a positive daysw here. The
                            ' update after End If runs for every row.
                            If daysw > 0 Then

                                With _dataAccess

                                    ' This procedure has seven slots and no literal 0: cell
                                    ' 1160402128, masterid, cuno, PhoneTextBox's number, daysw, a
                                    ' varchar constant and an empty varchar.
                                    .SetCommand(Txt.One(Of String)(1568106105UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.Three(Of String)(1149300273UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Three(Of String)(1160402128UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(3893060731UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(1568340004UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(1032638701UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)

                                    .AddParam(Txt.Four(Of String)(880993219UI), SqlDataType.float, daysw, ParamDirection.Input, True)
                                    ' The varchar slot carries Txt.One(1333094611), a constant
                                    ' fixed for this case.
                                    .AddParam(Txt.Two(Of String)(286576807UI), SqlDataType.varchar, Txt.One(Of String)(1333094611UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(2022234667UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()

                                End With

                            End If
                            ' Runs for every row, even when daysw is 0 or negative. The statement
                            ' embeds daysw twice and appends cell 1160402128, and unlike the first
                            ' mode's updates it holds no company id.
                            _query = AsText(ConcatObjects(JoinAll(New String() {Txt.Three(Of String)(493023945UI), NumText(daysw), Txt.Three(Of String)(2662930118UI), NumText(daysw), Txt.One(Of String)(928892560UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Three(Of String)(1160402128UI)))))
                            _dataAccess.Execute(_query)
                            ' imgid2 comes from the company id, QuantityLabel's number and cells
                            ' 108817373 and 1160402128.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Four(Of String)(2056456354UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(84767053UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Two(Of String)(1935077311UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Four(Of String)(108817373UI)))), Txt.Five(Of String)(3128686217UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Three(Of String)(1160402128UI)))))

                            Dim imgid2 As Integer = ToInt(_dataAccess.GetValue(_query))

                            ' This branch fills _detailData, a different dataset field from the
                            ' _detailsData used by the first mode. Emptying it first keeps an
                            ' earlier row's results out of table 0.
                            ClearDataSet(_detailData)
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Four(Of String)(1083338750UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(3491461421UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Three(Of String)(1160402128UI)))), Txt.Two(Of String)(1909277592UI)))
                            ' Fill loads the rows selected by the company id and cell 1160402128
                            ' into table 0 of _detailData.
                            _dataAccess.Fill(_query, _detailData)

                            Dim filter As String = ""
                            Dim few As Integer

                            ' filter folds the fetched rows the way details did, with one extra
                            ' test against _accessLevel placed first.
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailData), 0))) - 1
                                ' For each fetched row whose cell 1280579962 differs from
                                ' _accessLevel, the shape depends on whether cell 1369025288
                                ' differs from 0. Rows whose cell equals _accessLevel take a third
                                ' pair of shapes. In every pair, row 0 starts filter afresh and
                                ' later rows Join2 filter with a separator first.
                                filter = If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1280579962UI)), _accessLevel, False), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1369025288UI)), 0, False), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Five(Of String)(855973161UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1093196932UI))), Txt.Three(Of String)(46024517UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1369025288UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI)), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1093196932UI))), Txt.Five(Of String)(668590131UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(3291219458UI))), Txt.One(Of String)(815185978UI)))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Two(Of String)(690196315UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.Two(Of String)(4178877838UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1093196932UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI)), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Three(Of String)(3714612185UI))))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Four(Of String)(3300976227UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.One(Of String)(815185978UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1850150249UI)), Txt.Two(Of String)(4178877838UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.Two(Of String)(3253722709UI)))))
                            Next
                            ' Writes filter against imgid2 and the company id. An empty result
                            ' leaves filter empty, and this statement still runs.
                            _query = JoinAll(New String() {Txt.Five(Of String)(3698256504UI), filter, Txt.Three(Of String)(1225493095UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(1060051690UI), IntToString(imgid2)})
                            _dataAccess.Execute(_query)
                            ' Adds this row's piece to all. Row 0 uses cells 3315359951 and
                            ' 734168381; later rows add a separator and cells 22954769 and
                            ' 504125800.
                            all = If(i2 <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(all, Txt.Three(Of String)(3729560535UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Five(Of String)(22954769UI)))), Txt.Five(Of String)(2731656566UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Three(Of String)(504125800UI)))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.Three(Of String)(3315359951UI))), Txt.One(Of String)(3634263373UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i2)), Txt.One(Of String)(734168381UI)))), Txt.Three(Of String)(3714612185UI))))
                        Next
                        ' imgidzss is read after the loop from cuno, the company id and the
                        ' escaped machine and user names.
                        _query = JoinAll(New String() {Txt.Five(Of String)(1876374583UI), IntToString(cuno), Txt.Four(Of String)(2134454278UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(3165241070UI), EscapeSql(ComputerName(My.Computer)), Txt.One(Of String)(65004483UI), EscapeSql(AppSettings.UserName), Txt.Two(Of String)(4205212208UI)})
                        Dim imgidzss As Integer = ToInt(_dataAccess.GetValue(_query))
                        ' Writes all against imgidzss. The leading piece 3698256504 is the same
                        ' one this case's per-row filter write uses.
                        _query = JoinAll(New String() {Txt.Five(Of String)(3698256504UI), all, Txt.Four(Of String)(3708474835UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(2142640012UI), IntToString(imgidzss)})
                        _dataAccess.Execute(_query)

                    Case Txt.One(Of String)(3741432158UI)
                        ' This masterid query starts with the same piece, 693881066, as the first
                        ' mode's final lookup, but places i after cuno.
                        _query = JoinAll(New String() {Txt.One(Of String)(693881066UI), IntToString(cuno), Txt.Two(Of String)(2519294852UI), IntToString(i), Txt.Five(Of String)(3121036818UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(1834128485UI), EscapeSql(ComputerName(My.Computer)), Txt.Five(Of String)(3180634596UI), EscapeSql(AppSettings.UserName), Txt.Five(Of String)(477316574UI)})
                        Dim masterid As Integer = ToInt(_dataAccess.GetValue(_query))
                        Dim all As String = ""
                        Dim i23r As Integer
                        ' imgid23t is declared outside the loop and overwritten for each row
                        ' before it is used.
                        Dim imgid23t As Integer

                        For i23r = 0 To RowCount(GridRows(DetailGrid)) - 1
                            Dim daysd As Double

                            ' The difference uses cells 4272416385 and 595988710, with the same
                            ' format text as the first mode's daysd.
                            daysd = ParseNumber(FormatAs(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(4272416385UI)))) - ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(595988710UI)))), Txt.Four(Of String)(630989048UI)))
                            If daysd > 0 Then

                                With _dataAccess

                                    ' The next case calls the same procedure. This call passes
                                    ' cell 1057716746, where the next case passes cell 30375966.
                                    .SetCommand(Txt.Two(Of String)(2043817428UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.One(Of String)(3966106690UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(1775679901UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2836196233UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(1032638701UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)

                                    .AddParam(Txt.One(Of String)(2708353524UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    ' The varchar slot receives Txt.One(3741432158), the same
                                    ' piece that selected this Case.
                                    .AddParam(Txt.Five(Of String)(909774645UI), SqlDataType.varchar, Txt.One(Of String)(3741432158UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(4224936035UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()

                                End With

                            End If
                            ' Runs for every row and appends cell 1057716746. Like the case above,
                            ' the statement holds daysd twice and no company id.
                            _query = AsText(ConcatObjects(JoinAll(New String() {Txt.Five(Of String)(3481188686UI), NumText(daysd), Txt.Three(Of String)(2662930118UI), NumText(daysd), Txt.Three(Of String)(2403510601UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI)))))
                            _dataAccess.Execute(_query)
                            ' imgid23t comes from the company id, QuantityLabel's number and cells
                            ' 108817373 and 1057716746.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Three(Of String)(979570856UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(520166191UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Two(Of String)(1935077311UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(108817373UI)))), Txt.One(Of String)(745565876UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI)))))
                            imgid23t = ToInt(_dataAccess.GetValue(_query))
                            ClearDataSet(_detailData)
                            ' Fills _detailData for cell 1160402128 after it has been emptied.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Two(Of String)(2741363084UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(1865370001UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1160402128UI)))), Txt.Four(Of String)(1653959474UI)))
                            _dataAccess.Fill(_query, _detailData)

                            Dim filter As String = ""
                            Dim few As Integer
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailData), 0))) - 1
                                ' Here the _accessLevel test reads cell 3627543052, and the zero
                                ' test reads cell 98078920. The row-0 and later-row shapes follow
                                ' the same scheme as the case above.
                                filter = If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(3627543052UI)), _accessLevel, False), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(98078920UI)), 0, False), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Five(Of String)(855973161UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Three(Of String)(46024517UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3012648861UI))), Txt.Two(Of String)(3253722709UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(2125759779UI)), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1093196932UI))), Txt.Three(Of String)(46024517UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(3291219458UI))), Txt.Three(Of String)(3714612185UI)))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Three(Of String)(3729560535UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Five(Of String)(293824071UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1850150249UI)), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Three(Of String)(3714612185UI))))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Three(Of String)(3729560535UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(2125759779UI))), Txt.Two(Of String)(4178877838UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Four(Of String)(1841299821UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI)), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.One(Of String)(815185978UI)))))
                            Next
                            ' Writes this row's filter against imgid23t. The statement runs once
                            ' per grid row.
                            _query = JoinAll(New String() {Txt.Five(Of String)(3698256504UI), filter, Txt.Three(Of String)(1225493095UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(341363825UI), IntToString(imgid23t)})
                            _dataAccess.Execute(_query)
                            ' Row 0 starts all with cells 3812140531 and 734168381. Later rows add
                            ' a separator and cells 22954769 and 734168381.
                            all = If(i23r <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(all, Txt.Four(Of String)(3300976227UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(22954769UI)))), Txt.Two(Of String)(958322744UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(734168381UI)))), Txt.Two(Of String)(3253722709UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(3812140531UI))), Txt.One(Of String)(3634263373UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(734168381UI)))), Txt.Four(Of String)(1841299821UI))))
                        Next

                        ' allim is looked up after the loop from cuno, the company id and the
                        ' escaped names.
                        _query = JoinAll(New String() {Txt.Five(Of String)(1876374583UI), IntToString(cuno), Txt.One(Of String)(2759782905UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(3380450918UI), EscapeSql(ComputerName(My.Computer)), Txt.Five(Of String)(3180634596UI), EscapeSql(AppSettings.UserName), Txt.One(Of String)(644330261UI)})
                        Dim allim As Integer = ToInt(_dataAccess.GetValue(_query))
                        ' Writes all against allim with leading piece 3113635880.
                        _query = JoinAll(New String() {Txt.Four(Of String)(3113635880UI), all, Txt.Two(Of String)(152036971UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(2142640012UI), IntToString(allim)})
                        _dataAccess.Execute(_query)

                    ' This case and the next three declare daysd, all and their id variables
                    ' before the loop, so those variables are reassigned on each row.
                    Case Txt.Five(Of String)(1603423974UI)

                        ' The masterid query begins with piece 4157666117. The ReportComboBox case
                        ' keyed Txt.Two(1619939442) uses the same piece.
                        _query = JoinAll(New String() {Txt.Two(Of String)(4157666117UI), IntToString(cuno), Txt.Two(Of String)(2519294852UI), IntToString(i), Txt.Five(Of String)(3121036818UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(370216186UI), EscapeSql(ComputerName(My.Computer)), Txt.Three(Of String)(3349103146UI), EscapeSql(AppSettings.UserName), Txt.Three(Of String)(1982146832UI)})
                        Dim masterid As Integer = ToInt(_dataAccess.GetValue(_query))
                        Dim daysd As Double
                        Dim all As String
                        all = ""

                        Dim i1, imgid1 As Integer

                        For i1 = 0 To RowCount(GridRows(DetailGrid)) - 1

                            ' The difference uses cells 3786340812 and 276941217 and format text
                            ' 2593578110.
                            daysd = ParseNumber(FormatAs(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Two(Of String)(3786340812UI)))) - ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Four(Of String)(276941217UI)))), Txt.Three(Of String)(2593578110UI)))
                            If daysd > 0 Then

                                With _dataAccess

                                    ' Same procedure as the case above, here given cell 30375966
                                    ' in its first slot.
                                    .SetCommand(Txt.Two(Of String)(2043817428UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.One(Of String)(3966106690UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(30375966UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(2612364489UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(1812079862UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(558694425UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)

                                    .AddParam(Txt.Two(Of String)(167707451UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    ' The varchar slot carries Txt.Four(3856319906), not the piece
                                    ' that selected this Case.
                                    .AddParam(Txt.Three(Of String)(4236353363UI), SqlDataType.varchar, Txt.Four(Of String)(3856319906UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(2022234667UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()

                                End With

                            End If

                            ' Runs for every row with daysd twice and cell 1160402128, and no
                            ' company id.
                            _query = AsText(ConcatObjects(JoinAll(New String() {Txt.One(Of String)(3112555575UI), NumText(daysd), Txt.Five(Of String)(355046752UI), NumText(daysd), Txt.Two(Of String)(932523025UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(1160402128UI)))))
                            _dataAccess.Execute(_query)
                            ' imgid1 is looked up with cells 2644135273 and 488819925.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Five(Of String)(1637043174UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(2585046117UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Two(Of String)(1935077311UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(2644135273UI)))), Txt.Three(Of String)(2538045751UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(488819925UI)))))
                            imgid1 = ToInt(_dataAccess.GetValue(_query))

                            ClearDataSet(_detailData)
                            ' Fills _detailData by cell 798936432 after emptying it.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Four(Of String)(1083338750UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(3491461421UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Two(Of String)(798936432UI)))), Txt.Four(Of String)(1653959474UI)))
                            _dataAccess.Fill(_query, _detailData)

                            Dim filter As String = ""
                            Dim few As Integer
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailData), 0))) - 1
                                ' The _accessLevel test reads cell 3627543052 and the zero test
                                ' cell 1369025288.
                                filter = If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(3627543052UI)), _accessLevel, False), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1369025288UI)), 0, False), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.One(Of String)(4097748564UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(1392041492UI))), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Four(Of String)(2814417425UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(98078920UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI)), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.One(Of String)(1571905270UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(3291219458UI))), Txt.Two(Of String)(3253722709UI)))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Three(Of String)(3729560535UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(2125759779UI))), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(2125759779UI)), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.One(Of String)(815185978UI))))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Five(Of String)(855973161UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1093196932UI))), Txt.Two(Of String)(3253722709UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI)), Txt.Two(Of String)(4178877838UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.Two(Of String)(3253722709UI)))))
                            Next
                            _query = JoinAll(New String() {Txt.Five(Of String)(3698256504UI), filter, Txt.Two(Of String)(152036971UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(341363825UI), IntToString(imgid1)})
                            _dataAccess.Execute(_query)
                            ' Row 0 uses cells 3315359951 and 1526462818. Later rows add a
                            ' separator and cells 1904741467 and 504125800.
                            all = If(i1 <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(all, Txt.Three(Of String)(3729560535UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Four(Of String)(1904741467UI)))), Txt.Four(Of String)(4068940754UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(504125800UI)))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(3315359951UI))), Txt.Three(Of String)(2769019640UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Four(Of String)(1526462818UI)))), Txt.Two(Of String)(3253722709UI))))
                        Next
                        ' alim is read after the loop from cuno, the company id and the escaped
                        ' names.
                        _query = JoinAll(New String() {Txt.Five(Of String)(1876374583UI), IntToString(cuno), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(1108420079UI), EscapeSql(ComputerName(My.Computer)), Txt.Five(Of String)(3180634596UI), EscapeSql(AppSettings.UserName), Txt.Three(Of String)(1982146832UI)})
                        Dim alim As Integer = ToInt(_dataAccess.GetValue(_query))
                        ' Writes all against alim with leading piece 4036727246.
                        _query = JoinAll(New String() {Txt.Three(Of String)(4036727246UI), all, Txt.Two(Of String)(152036971UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(341363825UI), IntToString(alim)})
                        _dataAccess.Execute(_query)

                    Case Txt.Three(Of String)(612610745UI)
                        ' The masterid query begins with piece 898805949, and this case's final
                        ' lookup reuses it.
                        _query = JoinAll(New String() {Txt.Four(Of String)(898805949UI), IntToString(cuno), Txt.One(Of String)(1077409193UI), IntToString(i), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(370216186UI), EscapeSql(ComputerName(My.Computer)), Txt.Five(Of String)(3180634596UI), EscapeSql(AppSettings.UserName), Txt.One(Of String)(644330261UI)})
                        Dim masterid As Integer = ToInt(_dataAccess.GetValue(_query))
                        Dim daysd As Double
                        Dim all As String
                        all = ""

                        Dim i1, imgid1 As Integer

                        For i1 = 0 To RowCount(GridRows(DetailGrid)) - 1

                            ' The difference uses cells 2979747612 and 382878435, with format text
                            ' 289933544 used by this case only.
                            daysd = ParseNumber(FormatAs(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(2979747612UI)))) - ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(382878435UI)))), Txt.Five(Of String)(289933544UI)))
                            If daysd > 0 Then

                                With _dataAccess

                                    ' The next case calls the same procedure. Here cell 1160402128
                                    ' goes in the first slot.
                                    .SetCommand(Txt.Five(Of String)(3713098898UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.One(Of String)(3966106690UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(1160402128UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(2743166505UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2836196233UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(3315532505UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)

                                    .AddParam(Txt.Three(Of String)(3013490807UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(286576807UI), SqlDataType.varchar, Txt.Four(Of String)(3372227147UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(4282669185UI), SqlDataType.varchar, "", ParamDirection.Input, True)
                                    .RunCommand()

                                End With

                            End If

                            ' Unlike the three cases before it, this update includes the company
                            ' id, then appends cell 30375966.
                            _query = AsText(ConcatObjects(JoinAll(New String() {Txt.Three(Of String)(1419821645UI), NumText(daysd), Txt.One(Of String)(1312420687UI), NumText(daysd), Txt.One(Of String)(147700179UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(1060534434UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(30375966UI)))))
                            _dataAccess.Execute(_query)
                            ' imgid1 comes from cells 2375449674 and 1160402128 with
                            ' QuantityLabel's number.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.One(Of String)(3143566461UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(2003319042UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.One(Of String)(4283813880UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(2375449674UI)))), Txt.Three(Of String)(2538045751UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(1160402128UI)))))
                            imgid1 = ToInt(_dataAccess.GetValue(_query))

                            ClearDataSet(_detailData)
                            ' Fills _detailData by cell 1160402128.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Three(Of String)(3455192668UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(2542420431UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(1160402128UI)))), Txt.Two(Of String)(1909277592UI)))
                            _dataAccess.Fill(_query, _detailData)

                            Dim filter As String = ""
                            Dim few As Integer
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailData), 0))) - 1
                                ' The _accessLevel test reads cell 1513108094 and the zero test
                                ' cell 98078920.
                                filter = If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(1513108094UI)), _accessLevel, False), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(98078920UI)), 0, False), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.One(Of String)(4097748564UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1850150249UI))), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.One(Of String)(1571905270UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3012648861UI))), Txt.Two(Of String)(3253722709UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI)), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Four(Of String)(2814417425UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(2952184838UI))), Txt.Three(Of String)(3714612185UI)))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Two(Of String)(690196315UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI))), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Five(Of String)(293824071UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1850150249UI)), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1093196932UI))), Txt.Two(Of String)(3253722709UI))))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Five(Of String)(855973161UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(2125759779UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI)), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.One(Of String)(815185978UI)))))
                            Next
                            _query = JoinAll(New String() {Txt.Two(Of String)(3878457206UI), filter, Txt.One(Of String)(2995049828UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(1060051690UI), IntToString(imgid1)})
                            _dataAccess.Execute(_query)
                            ' Row 0 uses cells 3653876764 and 734168381. Later rows add a
                            ' separator and cells 3653876764 and 504125800.
                            all = If(i1 <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(all, Txt.Two(Of String)(690196315UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(3653876764UI)))), Txt.Three(Of String)(2769019640UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(504125800UI)))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(3653876764UI))), Txt.Two(Of String)(958322744UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(734168381UI)))), Txt.One(Of String)(815185978UI))))
                        Next
                        ' The final lookup uses the same leading piece as this case's masterid
                        ' query, but without i.
                        _query = JoinAll(New String() {Txt.Four(Of String)(898805949UI), IntToString(cuno), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(3380450918UI), EscapeSql(ComputerName(My.Computer)), Txt.Three(Of String)(3349103146UI), EscapeSql(AppSettings.UserName), Txt.Four(Of String)(1117547850UI)})
                        Dim alim As Integer = ToInt(_dataAccess.GetValue(_query))
                        _query = JoinAll(New String() {Txt.Four(Of String)(3113635880UI), all, Txt.One(Of String)(2995049828UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(2290829390UI), IntToString(alim)})
                        _dataAccess.Execute(_query)

                    Case Txt.Three(Of String)(933274734UI)
                        ' The masterid query begins with piece 2402059529, which the next case
                        ' shares.
                        _query = JoinAll(New String() {Txt.Three(Of String)(2402059529UI), IntToString(cuno), Txt.Four(Of String)(3692065878UI), IntToString(i), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(370216186UI), EscapeSql(ComputerName(My.Computer)), Txt.Four(Of String)(856774988UI), EscapeSql(AppSettings.UserName), Txt.Two(Of String)(4205212208UI)})
                        Dim masterid As Integer = ToInt(_dataAccess.GetValue(_query))
                        Dim daysd As Double
                        Dim all As String
                        all = ""

                        Dim i1, imgid1 As Integer

                        For i1 = 0 To RowCount(GridRows(DetailGrid)) - 1

                            ' The difference uses cells 2796594234 and 276941217.
                            daysd = ParseNumber(FormatAs(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(2796594234UI)))) - ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Four(Of String)(276941217UI)))), Txt.Three(Of String)(2593578110UI)))
                            If daysd > 0 Then

                                With _dataAccess

                                    .SetCommand(Txt.Five(Of String)(3713098898UI), CommandKind.StoredProcedure)
                                    ' The first slot gets cell 1160402128 under a parameter name
                                    ' of its own, Txt.Four(965055141).
                                    .AddParam(Txt.Four(Of String)(965055141UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(1160402128UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(2743166505UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(2214034658UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Four(Of String)(3315532505UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)

                                    .AddParam(Txt.Five(Of String)(535008585UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    ' The varchar slot carries Txt.One(1844465447).
                                    .AddParam(Txt.Four(Of String)(1854110823UI), SqlDataType.varchar, Txt.One(Of String)(1844465447UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(2953697407UI), SqlDataType.varchar, "", ParamDirection.Input, True)

                                    .RunCommand()

                                End With

                            End If

                            ' The update includes the company id and appends cell 488819925.
                            _query = AsText(ConcatObjects(JoinAll(New String() {Txt.Four(Of String)(2885668345UI), NumText(daysd), Txt.Three(Of String)(2662930118UI), NumText(daysd), Txt.Three(Of String)(4186210746UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(2542420431UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(488819925UI)))))
                            _dataAccess.Execute(_query)
                            ' Only this case reads cell 1304951191, paired with cell 1057716746,
                            ' for the id lookup.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Five(Of String)(1637043174UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(2585046117UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Five(Of String)(2753920157UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(1304951191UI)))), Txt.Four(Of String)(2500984195UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Four(Of String)(1057716746UI)))))
                            imgid1 = ToInt(_dataAccess.GetValue(_query))

                            ClearDataSet(_detailData)
                            ' Fills _detailData by cell 30375966.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Two(Of String)(2741363084UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(1865370001UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(30375966UI)))), Txt.Four(Of String)(1653959474UI)))
                            _dataAccess.Fill(_query, _detailData)

                            Dim filter As String = ""
                            Dim few As Integer
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailData), 0))) - 1
                                ' The _accessLevel test reads cell 3289770460 and the zero test
                                ' cell 2952184838.
                                filter = If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3289770460UI)), _accessLevel, False), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(2952184838UI)), 0, False), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Two(Of String)(690196315UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.Two(Of String)(2897114641UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3012648861UI))), Txt.Four(Of String)(1841299821UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI)), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.One(Of String)(1571905270UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(3291219458UI))), Txt.Four(Of String)(1841299821UI)))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.One(Of String)(4097748564UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1850150249UI))), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.One(Of String)(815185978UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(1392041492UI)), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1093196932UI))), Txt.Four(Of String)(1841299821UI))))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Three(Of String)(3729560535UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1850150249UI))), Txt.One(Of String)(943028687UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.One(Of String)(815185978UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI)), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Two(Of String)(3253722709UI)))))
                            Next
                            _query = JoinAll(New String() {Txt.Three(Of String)(4036727246UI), filter, Txt.Five(Of String)(2926460793UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(1314930812UI), IntToString(imgid1)})
                            _dataAccess.Execute(_query)
                            ' Row 0 uses cells 1904741467 and 3171360294. Later rows add a
                            ' separator and cells 22954769 and 85720296.
                            all = If(i1 <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(all, Txt.One(Of String)(4097748564UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(22954769UI)))), Txt.One(Of String)(3634263373UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Two(Of String)(85720296UI)))), Txt.Two(Of String)(3253722709UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Four(Of String)(1904741467UI))), Txt.One(Of String)(3634263373UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(3171360294UI)))), Txt.Four(Of String)(1841299821UI))))
                        Next
                        _query = JoinAll(New String() {Txt.Five(Of String)(1876374583UI), IntToString(cuno), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(3380450918UI), EscapeSql(ComputerName(My.Computer)), Txt.Five(Of String)(3180634596UI), EscapeSql(AppSettings.UserName), Txt.Two(Of String)(4205212208UI)})
                        Dim alim As Integer = ToInt(_dataAccess.GetValue(_query))
                        ' Writes all against alim with leading piece 863071623, the first mode's
                        ' final piece.
                        _query = JoinAll(New String() {Txt.One(Of String)(863071623UI), all, Txt.One(Of String)(2995049828UI), IntToString(AppSettings.CompanyId), Txt.Four(Of String)(2290829390UI), IntToString(alim)})
                        _dataAccess.Execute(_query)

                    Case Txt.Five(Of String)(2423681279UI)
                        ' Same leading piece as the case above, with different pieces around the
                        ' machine and user names.
                        _query = JoinAll(New String() {Txt.Three(Of String)(2402059529UI), IntToString(cuno), Txt.Two(Of String)(2519294852UI), IntToString(i), Txt.Five(Of String)(3121036818UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(2162686784UI), EscapeSql(ComputerName(My.Computer)), Txt.One(Of String)(65004483UI), EscapeSql(AppSettings.UserName), Txt.Three(Of String)(1982146832UI)})
                        Dim masterid As Integer = ToInt(_dataAccess.GetValue(_query))
                        Dim daysd As Double
                        Dim all As String
                        all = ""

                        Dim i1, imgid1 As Integer

                        For i1 = 0 To RowCount(GridRows(DetailGrid)) - 1

                            ' The difference uses cells 2979747612 and 595988710 and format text
                            ' 2413454263.
                            daysd = ParseNumber(FormatAs(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(2979747612UI)))) - ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(595988710UI)))), Txt.One(Of String)(2413454263UI)))
                            If daysd > 0 Then

                                With _dataAccess

                                    ' This procedure is called only in this case. Cell 1160402128
                                    ' goes in its first slot.
                                    .SetCommand(Txt.Three(Of String)(2677878468UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.Three(Of String)(1149300273UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Three(Of String)(1160402128UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2964038942UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(2836196233UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(1032638701UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)

                                    .AddParam(Txt.Three(Of String)(3013490807UI), SqlDataType.float, daysd, ParamDirection.Input, True)
                                    ' The varchar slot receives Txt.Five(2423681279), the same
                                    ' piece that selected this Case.
                                    .AddParam(Txt.Four(Of String)(1854110823UI), SqlDataType.varchar, Txt.Five(Of String)(2423681279UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(4224936035UI), SqlDataType.varchar, "", ParamDirection.Input, True)

                                    .RunCommand()

                                End With

                            End If

                            ' Runs for every row with daysd twice and cell 798936432, and no
                            ' company id.
                            _query = AsText(ConcatObjects(JoinAll(New String() {Txt.Five(Of String)(3646308125UI), NumText(daysd), Txt.Five(Of String)(355046752UI), NumText(daysd), Txt.Three(Of String)(1695640584UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Two(Of String)(798936432UI)))))
                            _dataAccess.Execute(_query)
                            ' imgid1 is looked up with cells 2375449674 and 1057716746.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Four(Of String)(2056456354UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(84767053UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Four(Of String)(1527866591UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(2375449674UI)))), Txt.Four(Of String)(2500984195UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Four(Of String)(1057716746UI)))))
                            imgid1 = ToInt(_dataAccess.GetValue(_query))

                            ClearDataSet(_detailData)
                            ' Fills _detailData by cell 488819925, with trailing piece 3136107414.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Four(Of String)(1083338750UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(1865370001UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.One(Of String)(488819925UI)))), Txt.Five(Of String)(3136107414UI)))
                            _dataAccess.Fill(_query, _detailData)

                            Dim filter As String = ""
                            Dim few As Integer
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailData), 0))) - 1
                                ' The _accessLevel test reads cell 3289770460 and the zero test
                                ' cell 98078920.
                                filter = If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3289770460UI)), _accessLevel, False), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(98078920UI)), 0, False), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Four(Of String)(3300976227UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.Two(Of String)(4178877838UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.Three(Of String)(46024517UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(3291219458UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(1850150249UI)), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.Four(Of String)(2814417425UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(3291219458UI))), Txt.Five(Of String)(293824071UI)))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Five(Of String)(855973161UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(1392041492UI))), Txt.Two(Of String)(4178877838UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.Two(Of String)(3253722709UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(2125759779UI)), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Two(Of String)(3253722709UI))))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Four(Of String)(3300976227UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.Two(Of String)(4178877838UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(2125759779UI)), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.Two(Of String)(3253722709UI)))))
                            Next
                            _query = JoinAll(New String() {Txt.Three(Of String)(4036727246UI), filter, Txt.One(Of String)(2995049828UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(1314930812UI), IntToString(imgid1)})
                            _dataAccess.Execute(_query)
                            ' Row 0 uses cells 3812140531 and 3171360294. Later rows add a
                            ' separator and cells 22954769 and 3171360294.
                            all = If(i1 <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(all, Txt.Four(Of String)(3300976227UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(22954769UI)))), Txt.Two(Of String)(958322744UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(3171360294UI)))), Txt.One(Of String)(815185978UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Two(Of String)(3812140531UI))), Txt.Three(Of String)(2769019640UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i1)), Txt.Five(Of String)(3171360294UI)))), Txt.Three(Of String)(3714612185UI))))
                        Next

                        ' The final lookup uses piece 4157666117, not this case's masterid piece.
                        _query = JoinAll(New String() {Txt.Two(Of String)(4157666117UI), IntToString(cuno), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(3380450918UI), EscapeSql(ComputerName(My.Computer)), Txt.Five(Of String)(3180634596UI), EscapeSql(AppSettings.UserName), Txt.Three(Of String)(1982146832UI)})
                        Dim alim As Integer = ToInt(_dataAccess.GetValue(_query))
                        _query = JoinAll(New String() {Txt.One(Of String)(863071623UI), all, Txt.Three(Of String)(1225493095UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(2142640012UI), IntToString(alim)})
                        _dataAccess.Execute(_query)

                    Case Txt.Four(Of String)(4220655641UI)
                        ' The masterid query begins with piece 4157666117 and uses its own piece
                        ' after cuno.
                        _query = JoinAll(New String() {Txt.Two(Of String)(4157666117UI), IntToString(cuno), Txt.Five(Of String)(2618485506UI), IntToString(i), Txt.Two(Of String)(2074739796UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(1834128485UI), EscapeSql(ComputerName(My.Computer)), Txt.One(Of String)(65004483UI), EscapeSql(AppSettings.UserName), Txt.Five(Of String)(477316574UI)})
                        Dim masterid As Integer = ToInt(_dataAccess.GetValue(_query))

                        Dim i23r As Integer
                        Dim all As String = ""

                        For i23r = 0 To RowCount(GridRows(DetailGrid)) - 1
                            Dim daysw As Double

                            ' The difference uses the same cells as the first mode, 2796594234 and
                            ' 59920577.
                            daysw = ParseNumber(FormatAs(ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(2796594234UI)))) - ToNumber(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(59920577UI)))), Txt.Three(Of String)(2593578110UI)))

                            If daysw > 0 Then

                                With _dataAccess

                                    ' This procedure is called only in this case. Cell 798936432
                                    ' goes in its first slot.
                                    .SetCommand(Txt.Four(Of String)(1409582982UI), CommandKind.StoredProcedure)
                                    .AddParam(Txt.Three(Of String)(1149300273UI), SqlDataType.int, CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Two(Of String)(798936432UI))), ParamDirection.Input, True)
                                    .AddParam(Txt.Two(Of String)(2612364489UI), SqlDataType.int, masterid, ParamDirection.Input, True)
                                    .AddParam(Txt.Five(Of String)(2214034658UI), SqlDataType.int, cuno, ParamDirection.Input, True)
                                    .AddParam(Txt.One(Of String)(1476321518UI), SqlDataType.int, NumberOf(TextOf(PhoneTextBox)), ParamDirection.Input, True)

                                    .AddParam(Txt.Four(Of String)(880993219UI), SqlDataType.float, daysw, ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(4236353363UI), SqlDataType.varchar, Txt.Five(Of String)(1501608523UI), ParamDirection.Input, True)
                                    .AddParam(Txt.Three(Of String)(2953697407UI), SqlDataType.varchar, "", ParamDirection.Input, True)

                                    .RunCommand()

                                End With

                            End If

                            ' This is the only case with two statements before the id lookup. Both
                            ' run for every row and embed daysw twice, the company id and cell
                            ' 1057716746.
                            _query = AsText(ConcatObjects(JoinAll(New String() {Txt.Four(Of String)(663029140UI), NumText(daysw), Txt.Two(Of String)(2705434126UI), NumText(daysw), Txt.One(Of String)(147700179UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(3841112352UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI)))))
                            _dataAccess.Execute(_query)
                            ' The second statement adds a trailing piece after cell 1057716746.
                            _query = AsText(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Two(Of String)(4007455801UI), NumText(daysw), Txt.Four(Of String)(3842376992UI), NumText(daysw), Txt.Four(Of String)(3414258108UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(3743917370UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI)))), Txt.Three(Of String)(872122437UI)))
                            _dataAccess.Execute(_query)
                            ' imgid2 is looked up with cells 108817373 and 1057716746.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatObjects(JoinAll(New String() {Txt.Three(Of String)(979570856UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(520166191UI), NumText(NumberOf(TextOf(QuantityLabel))), Txt.Five(Of String)(2753920157UI)}), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(108817373UI)))), Txt.Four(Of String)(2500984195UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1057716746UI)))))
                            Dim imgid2 As Integer = ToInt(_dataAccess.GetValue(_query))

                            ClearDataSet(_detailData)

                            ' Fills _detailData by cell 1160402128, with trailing piece
                            ' 1139430965.
                            _query = AsText(ConcatObjects(ConcatObjects(ConcatThree(Txt.Two(Of String)(2741363084UI), IntToString(AppSettings.CompanyId), Txt.Two(Of String)(3491461421UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(1160402128UI)))), Txt.One(Of String)(1139430965UI)))
                            _dataAccess.Fill(_query, _detailData)

                            Dim filter As String = ""
                            Dim few As Integer
                            For few = 0 To GetCount(GetRows(GetTable(GetTables(_detailData), 0))) - 1
                                ' The _accessLevel test reads cell 3289770460 and the zero test
                                ' cell 1369025288.
                                filter = If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3289770460UI)), _accessLevel, False), If(Not IsEqualObject(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1369025288UI)), 0, False), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Three(Of String)(3729560535UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(1392041492UI))), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.Five(Of String)(668590131UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1369025288UI))), Txt.Four(Of String)(1841299821UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI)), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Four(Of String)(1026549292UI))), Txt.Two(Of String)(2897114641UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Five(Of String)(2952184838UI))), Txt.Two(Of String)(3253722709UI)))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Four(Of String)(3300976227UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3565589399UI))), Txt.Two(Of String)(4178877838UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Three(Of String)(3901201738UI))), Txt.Five(Of String)(293824071UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(1392041492UI)), Txt.Four(Of String)(2772386464UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.One(Of String)(815185978UI))))), If(few <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(filter, Txt.Five(Of String)(855973161UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI))), Txt.Five(Of String)(1972850144UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.One(Of String)(3043659747UI))), Txt.Three(Of String)(3714612185UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1513694363UI)), Txt.Three(Of String)(2186033990UI)), GetCellValue(GetRow(GetRows(GetTable(GetTables(_detailData), 0)), few), Txt.Two(Of String)(1539494082UI))), Txt.One(Of String)(815185978UI)))))
                            Next
                            _query = JoinAll(New String() {Txt.Two(Of String)(3878457206UI), filter, Txt.One(Of String)(2995049828UI), IntToString(AppSettings.CompanyId), Txt.Five(Of String)(1060051690UI), IntToString(imgid2)})
                            _dataAccess.Execute(_query)
                            ' Row 0 uses cells 3315359951 and 3171360294. Later rows add a
                            ' separator and cells 1904741467 and 734168381.
                            all = If(i23r <> 0, AsText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(Join2(all, Txt.Five(Of String)(855973161UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Four(Of String)(1904741467UI)))), Txt.Four(Of String)(4068940754UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.One(Of String)(734168381UI)))), Txt.Four(Of String)(1841299821UI))), AsText(ConcatObjects(ConcatObjects(ConcatObjects(CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Three(Of String)(3315359951UI))), Txt.One(Of String)(3634263373UI)), CellData(RowCell(RowCells(GridRow(GridRows(DetailGrid), i23r)), Txt.Five(Of String)(3171360294UI)))), Txt.Four(Of String)(1841299821UI))))
                        Next
                        _query = JoinAll(New String() {Txt.Two(Of String)(4157666117UI), IntToString(cuno), Txt.Five(Of String)(3121036818UI), IntToString(AppSettings.CompanyId), Txt.One(Of String)(1108420079UI), EscapeSql(ComputerName(My.Computer)), Txt.Two(Of String)(193507170UI), EscapeSql(AppSettings.UserName), Txt.Three(Of String)(1982146832UI)})
                        Dim alim As Integer = ToInt(_dataAccess.GetValue(_query))
                        ' Writes all against alim with leading piece 3878457206.
                        _query = JoinAll(New String() {Txt.Two(Of String)(3878457206UI), all, Txt.Three(Of String)(1225493095UI), IntToString(AppSettings.CompanyId), Txt.Three(Of String)(2142640012UI), IntToString(alim)})
                        _dataAccess.Execute(_query)
                End Select
        End Select

        ' Runs on every path, including when no case matched. The query holds CurrentLabel's and
        ' QuantityLabel's numbers as text, and GetValue's result is shown in AmountLabel through
        ' AsText.
        _query = ConcatFour(Txt.Five(Of String)(1900491279UI), NumText(NumberOf(TextOf(CurrentLabel))), Txt.Three(Of String)(1441518634UI), NumText(NumberOf(TextOf(QuantityLabel))))
        SetText(AmountLabel, AsText(_dataAccess.GetValue(_query)))
        ' And evaluates both comparisons. AndAlso checks the role only when QuantityLabel's number
        ' equals MaxQuantity parsed as a number and TypeComboBox shows Txt.Three(770293956). A
        ' label of "50" and a setting of "50" both give 50 and pass the first test.
        If NumberOf(TextOf(QuantityLabel)) = ParseNumber(AppSettings.MaxQuantity) And TextOf(TypeComboBox) = Txt.Three(Of String)(770293956UI) AndAlso AsString(AppSettings.UserRole) = Txt.Three(Of String)(2326903233UI) Then
            ' PendingAction is set before ShowForm is called, so the value is already in
            ' AppSettings when MainForm is shown.
            AppSettings.PendingAction = Txt.Five(Of String)(1308657401UI)
            ShowForm(My.Forms.MainForm)
        End If
    End Sub
End Class
