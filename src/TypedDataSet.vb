Partial Public Class TypedDataSet
    Inherits System.Data.DataSet

    Partial Public Class RecordRow3
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Every property below reaches its field through this field, so it has to be assigned
        ''' before any getter or setter runs. Each property uses whatever column object this field
        ''' holds for it, and nothing here checks that it belongs to the row's table.
        ''' </summary>
        Private _columnIndexes As ColumnIndexes3

        ''' <summary>
        ''' The debugger attribute makes the debugger step over this member, so a failure inside it
        ''' is shown at the calling line. The getter reads one field as Double. An empty field comes
        ''' back from the row as DBNull.Value, which CType cannot convert, so the read throws. Call
        ''' IsNull on the row first when the field may be empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureOne() As Double
            Get
                ' Only InvalidCastException is caught. Any InvalidCastException from the
                ' conversion gets the same DBNull message, whatever the stored value was. Other
                ' exceptions reach the caller unchanged and without the column name, for example
                ' DeletedRowInaccessibleException when the row has been deleted.
                Try
                    ' CType follows Visual Basic conversion rules, so a stored Integer, Decimal or
                    ' numeric string is converted to Double rather than rejected.
                    Return CType(Me(Me._columnIndexes.MeasureOneColumn), Double)
                Catch e As System.InvalidCastException
                    ' The column and table names are literal text, not read from the DataColumn.
                    ' Renaming the column does not change this message, so it has to be edited by
                    ' hand. The original exception is kept as InnerException.
                    Throw New System.InvalidCastException("Value for the column 'ydp_khoa_m' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' The setter writes through the row's indexer, so the column's own rules
                ' (read-only, type, constraints) apply and the table's column-change events fire.
                ' A Double argument can never carry DBNull, so this setter cannot empty the field.
                ' That needs DBNull.Value assigned through the row's indexer.
                Me(Me._columnIndexes.MeasureOneColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureTwo reads its field the same way as MeasureOne: the row indexer fetches the boxed
        ''' value for the column object that _columnIndexes holds, and CType unboxes or converts it
        ''' to Double. A stored Boolean also goes through Visual Basic rules, so True reads back as
        ''' -1.0 and False as 0.0 instead of failing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwo() As Double
            Get
                Try
                    ' If _columnIndexes is still Nothing, this expression raises
                    ' NullReferenceException before the row is consulted. That exception is not an
                    ' InvalidCastException, so it passes the handler below and carries no column
                    ' name.
                    Return CType(Me(Me._columnIndexes.MeasureTwoColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_menh_gia_dv' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Between BeginEdit and EndEdit this assignment only sets the proposed value. The
                ' getter reads the default version, so during the edit it returns that proposed
                ' value. CancelEdit discards it, and the earlier value then reads back again.
                Me(Me._columnIndexes.MeasureTwoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureThree converts the same way. A stored Single widens with its binary rounding
        ''' exposed: 0.1F reads back as about 0.100000001490116, not 0.1. Equality tests against
        ''' decimal literals can therefore fail once a value has passed through a Single.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureThree() As Double
            Get
                Try
                    ' The indexer raises ArgumentNullException when the column object is Nothing,
                    ' and ArgumentException when the column belongs to another table. Neither is
                    ' an InvalidCastException, so both reach the caller unwrapped.
                    Return CType(Me(Me._columnIndexes.MeasureThreeColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_vat' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Double.NaN and the infinities are ordinary Double values to this setter. They
                ' are handed to the row as numbers, so NaN cannot serve as an empty marker. A
                ' later read returns NaN, which compares unequal even to itself.
                Me(Me._columnIndexes.MeasureThreeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureFour loses digits for very large stored integers: a Long of 9007199254740993
        ''' reads back as 9007199254740992, because a Double keeps only 53 bits of mantissa. Code
        ''' that needs every digit of such a value has to read the raw object from the row indexer.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureFour() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureFourColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_lh_khoan' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Take an attached row in the Unchanged state, outside an explicit edit: this
                ' assignment moves its RowState to Modified, so the row then appears in
                ' GetChanges. On a deleted row the indexer refuses the write with
                ' DeletedRowInaccessibleException.
                Me(Me._columnIndexes.MeasureFourColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureFive hands a stored string to the Visual Basic conversion runtime. Text that is
        ''' not a number, such as "n/a", fails there with InvalidCastException. It therefore
        ''' surfaces as the DBNull message, even though the field holds a value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureFive() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureFiveColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_tong' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Each assignment is its own implicit edit, so setting several Measure properties
                ' one after another raises RowChanging and RowChanged once per call. Wrapping the
                ' calls in BeginEdit and EndEdit makes those row events fire once, at EndEdit.
                ' ColumnChanging still fires for each assignment.
                Me(Me._columnIndexes.MeasureFiveColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureSix caches nothing: every read calls the row indexer and converts again. Two
        ''' reads can therefore differ when other code assigns the field between them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureSix() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureSixColumn), Double)
                Catch e As System.InvalidCastException
                    ' The message is split over two lines, but both pieces are constants joined
                    ' into one string, so the text reads as a single sentence.
                    Throw New System.InvalidCastException("Value for the column 'ydp_menh_gia_bang_tien' in table 'SMM_REPORT_GOP_85' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' A ColumnChanging handler on the table can replace the proposed value or throw. A
                ' replaced value is what the row stores, so a read after this setter may not equal
                ' the argument. A thrown exception propagates out of the setter unchanged.
                Me(Me._columnIndexes.MeasureSixColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' An integer count with the same empty-field rule as the Double properties above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property NumberOne() As Integer
            Get
                ' Half-to-even rounding also holds for negatives: -2.5 gives -2 and -3.5 gives -4.
                ' At the top of the range, 2147483647.4 becomes 2147483647, while 2147483647.5
                ' rounds up to 2147483648 and overflows.
                Try
                    ' CType to Integer rounds a fractional value to the nearest even number: 2.5
                    ' gives 2, 3.5 gives 4. A value outside the Integer range, such as
                    ' 3000000000.0, raises OverflowException. That exception is not caught here,
                    ' so it carries no column name.
                    Return CType(Me(Me._columnIndexes.NumberOneColumn), Integer)
                Catch e As System.InvalidCastException
                    ' A caller that catches InvalidCastException to detect empty fields will miss
                    ' overflow, because OverflowException bypasses this handler entirely.
                    Throw New System.InvalidCastException("Value for the column 'ydp_gop_lai' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' The argument is a whole number, so writing it into a floating-point column loses
                ' nothing for values inside the Integer range.
                Me(Me._columnIndexes.NumberOneColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A text field. In Visual Basic, CType from DBNull to String throws InvalidCastException,
        ''' so an empty text field fails here just like an empty number. It does not come back as
        ''' Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextOne() As String
            Get
                ' A stored Boolean becomes the text "True" or "False" under Visual Basic
                ' conversion rules rather than failing.
                Try
                    ' A stored value that is not a string, such as a number, is turned into its
                    ' text by CType rather than rejected.
                    Return CType(Me(Me._columnIndexes.TextOneColumn), String)
                Catch e As System.InvalidCastException
                    ' The outer message names DBNull in every case. The InnerException keeps the
                    ' conversion runtime's own message, which states the stored value's type. That
                    ' tells an empty field apart from a value of a type that cannot be converted.
                    Throw New System.InvalidCastException("Value for the column 'ydp_quyen_san_xuat' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Whatever string is passed is stored as given. No trimming or length check
                ' happens here.
                Me(Me._columnIndexes.TextOneColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TextTwo returns a String reference. Strings are immutable in .NET, so a caller cannot
        ''' alter the stored field through the returned text and has to assign the property to
        ''' change it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextTwo() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextTwoColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_to_chuc_hd' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' When the column has a MaxLength set, the column rejects a longer string with
                ' ArgumentException during this assignment. The setter adds no check of its own
                ' before that.
                Me(Me._columnIndexes.TextTwoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TextThree touches only the field of the column object it indexes. Which field that is
        ''' depends entirely on what _columnIndexes holds, not on the property name or the message
        ''' literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextThree() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextThreeColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_ten_cty_qlq_hd' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Suppose the column carries a unique constraint and the DataSet enforces
                ' constraints. Assigning text already held by another row then raises
                ' ConstraintException from the table. The comparison follows the table's
                ' CaseSensitive setting.
                Me(Me._columnIndexes.TextThreeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TextFour differs from TextThree only in the column object it indexes and the column name
        ''' in its message. An empty field throws here too, so guard reads with IsNull on the same
        ''' column object.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextFour() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextFourColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_no_bao_lanh' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Passing Nothing hands a null reference to the row indexer. What the column then
                ' stores is decided by the DataRow, not by this setter.
                Me(Me._columnIndexes.TextFourColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' When the column stores strings, TextFive reads back the text last written through its
        ''' setter, since CType has nothing to convert in that case.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextFive() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextFiveColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_nop_tien_goc' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' The write goes through the same indexer as the read, so the stored value is
                ' whatever the column accepts after its own conversion. A read right after the
                ' write reflects that stored value.
                Me(Me._columnIndexes.TextFiveColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TextSix guards only its own read. Each property has a separate Try block, so code
        ''' reading many fields of a row needs an IsNull check or a handler around each read that
        ''' may meet an empty field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextSix() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextSixColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_thanh_toan_lai' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Concurrent writes, or a write concurrent with reads on the same table, need
                ' locking outside this class. The assignment itself does no synchronization.
                Me(Me._columnIndexes.TextSixColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Same Double pattern as MeasureOne. The column named in the message is the only place in
        ''' this member that ties the property to its database field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureSeven() As Double
            Get
                ' The indexer call and the conversion share this Try, but only the
                ' InvalidCastException branch is handled. The conversion's failure is rewritten,
                ' while the indexer's own exceptions pass through as they are.
                Try
                    Return CType(Me(Me._columnIndexes.MeasureSevenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_khoa_m' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' On an Added row this assignment keeps the state Added, and on a Modified row it
                ' stays Modified. Only an Unchanged row changes state.
                Me(Me._columnIndexes.MeasureSevenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureEight converts a stored Decimal to the nearest Double. 0.1D becomes the Double
        ''' nearest 0.1, which is not exact, so summing many such reads can drift from the exact
        ''' decimal total.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureEight() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureEightColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_menh_gia_dv' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' The Double argument is boxed to Object on its way to the indexer, once per call.
                ' Tight loops over many rows pay one allocation for each assignment.
                Me(Me._columnIndexes.MeasureEightColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TextSeven also accepts a stored Char or Char array, which Visual Basic conversion turns
        ''' into text rather than rejecting.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextSeven() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextSevenColumn), String)
                Catch e As System.InvalidCastException
                    ' The message is split over two lines with a trailing "." piece. The joined
                    ' text is still one sentence.
                    Throw New System.InvalidCastException("Value for the column 'so_chung_chi_nhan_von' in table 'SMM_REPORT_GOP_85' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Assigning the same text as the current value still passes through the column's
                ' change events, so handlers see the assignment even when nothing differs.
                Me(Me._columnIndexes.TextSevenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureNine widens stored Byte, Short and Integer values exactly, for example 42 reads
        ''' as 42.0, because every Integer fits within a Double's 53-bit mantissa.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureNine() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureNineColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'lh_khoan_no' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' For a Modified row, RejectChanges puts the original value back. The getter then
                ' returns that original, because it reads whatever version is current at the time
                ' of the call.
                Me(Me._columnIndexes.MeasureNineColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureTen has no range or sign rule in either direction. Any Double the field holds is
        ''' returned, and any Double passed is written, negative values and zero included.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTen() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_to_chuc_hd' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TextEight returns the current value. The original value from the last AcceptChanges is
        ''' reachable only through the row indexer with DataRowVersion.Original, which none of these
        ''' properties uses.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextEight() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextEightColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_ten_cty_qlq_hd' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextEightColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The getter and setter are symmetric for strings: text written here reads back as the
        ''' same characters, with no trimming, padding or case change on the way out either.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextNine() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextNineColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_no_bao_lanh' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextNineColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Binary content. Unlike the numeric properties, this cast does not convert: only a stored
        ''' Byte() passes. DBNull and any other stored type throw InvalidCastException, so every
        ''' failure here shows the DBNull message.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property Payload() As Byte()
            Get
                Try
                    ' The array is returned as the row holds it. This member makes no copy of its
                    ' own.
                    Return CType(Me(Me._columnIndexes.PayloadColumn), Byte())
                Catch e As System.InvalidCastException
                    ' A wrong stored type and an empty field both end here with the same message.
                    ' Calling IsNull on the row beforehand tells the two cases apart, and
                    ' InnerException names the stored type.
                    Throw New System.InvalidCastException("Value for the column 'dien_giai' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                ' The array reference is handed to the row as passed. This member makes no copy.
                Me(Me._columnIndexes.PayloadColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer field. The rounding and overflow rules described for NumberOne apply here too.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property NumberTwo() As Integer
            Get
                ' A stored Decimal follows the same half-to-even rule: 2.5D gives 2 and 1.5D gives
                ' 2. Two different stored values can therefore read back as the same count.
                Try
                    Return CType(Me(Me._columnIndexes.NumberTwoColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'thoi_gian_kkh' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' An Integer argument is written whole. When the column holds Long, Double or
                ' Decimal values it widens without loss, so 2147483647 is stored as 2147483647.
                Me(Me._columnIndexes.NumberTwoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer field. The rounding and overflow rules described for NumberOne apply here too.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property NumberThree() As Integer
            Get
                ' NumberThree applies Visual Basic rules to every stored type. A Boolean True
                ' converts to -1, so a flag written into this field through the raw indexer reads
                ' back as a negative count.
                Try
                    Return CType(Me(Me._columnIndexes.NumberThreeColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'thoi_gian_kttt' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Integer.MinValue and Integer.MaxValue are both accepted. Any range for this
                ' field has to come from the column or the table, because the setter applies none.
                Me(Me._columnIndexes.NumberThreeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A date field. Date is a value type, so this getter never returns Nothing. An empty field
        ''' can only be detected with IsNull before the read, or through this exception.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MomentOne() As Date
            Get
                ' The Date returned keeps the stored DateTime's Kind. No time zone conversion
                ' happens in the getter, so a UTC value stays UTC and a local value stays local.
                Try
                    ' CType to Date takes a stored DateTime as it is and parses a stored string as
                    ' a date. A string that does not parse also ends in the DBNull message below.
                    Return CType(Me(Me._columnIndexes.MomentOneColumn), Date)
                Catch e As System.InvalidCastException
                    ' A stored number also lands here, because Visual Basic does not convert
                    ' numbers to Date. The message then reports DBNull for a field that actually
                    ' holds a value.
                    Throw New System.InvalidCastException("Value for the column 'ngay_go_bao_lanh' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                ' The full Date value, including its time part, is stored. Nothing here strips the
                ' time.
                Me(Me._columnIndexes.MomentOneColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer field. A stored fractional value is rounded as shown for NumberOne, for example
        ''' 7.5 gives 8.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property NumberFour() As Integer
            Get
                ' Half-unit values round toward the even neighbour: 0.5 gives 0 and 1.5 gives 2. A
                ' stored half therefore reads back as zero through this property.
                Try
                    Return CType(Me(Me._columnIndexes.NumberFourColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'lh_ngay' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Writing 0 stores the number zero. No Integer value counts as "no value", so
                ' emptying this field needs DBNull.Value through the row indexer.
                Me(Me._columnIndexes.NumberFourColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer field. The same rounding and overflow rules apply.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property NumberFive() As Integer
            Get
                ' Rounding happens on every read and never changes the stored field. A fractional
                ' value placed through the raw indexer stays fractional in the row, while this
                ' property reports its rounded form.
                Try
                    Return CType(Me(Me._columnIndexes.NumberFiveColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_thoi_gian_kkh' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Writing back the value the getter just returned stores the rounded integer. A
                ' read-modify-write through this property pair therefore replaces a stored
                ' fraction such as 7.5 with 8.
                Me(Me._columnIndexes.NumberFiveColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TextTen depends only on the row and on _columnIndexes and keeps no state of its own.
        ''' Another row of the same table reads its own field independently.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextTen() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextTenColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_quyen_san_xuat' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextTenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A second date field, with the same rules as MomentOne: no Nothing result, and an empty
        ''' field throws.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MomentTwo() As Date
            Get
                ' No range check applies to the result, so any DateTime the row holds, from
                ' Date.MinValue up to Date.MaxValue, is returned as it is.
                Try
                    Return CType(Me(Me._columnIndexes.MomentTwoColumn), Date)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ngay_hop_henh' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                ' An uninitialized Date is an ordinary value to this setter. Assigning one stores
                ' Date.MinValue rather than leaving the field empty.
                Me(Me._columnIndexes.MomentTwoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A failed read leaves the row untouched, because reads have no effect on RowState or on
        ''' the stored value. The read can be retried after an IsNull check.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextEleven() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextElevenColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_to_chuc_hd' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextElevenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TextTwelve returns text of any length the column holds. The getter applies no MaxLength
        ''' or format check on the way out.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextTwelve() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextTwelveColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_ten_cty_qlq_hd' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextTwelveColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer field. The message text below is what callers see. The column it names is the
        ''' literal here, not taken from the column index.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property NumberSix() As Integer
            Get
                ' NumberSix converts with the same Integer rules. A stored Decimal of 2147483648
                ' overflows, and a stored Long inside the Integer range converts exactly.
                Try
                    Return CType(Me(Me._columnIndexes.NumberSixColumn), Integer)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'thoi_gian_kttt' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me._columnIndexes.NumberSixColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The setter and getter index the same column object. A value written here is read back
        ''' from the same field, provided _columnIndexes is not reassigned between the two calls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextThirteen() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextThirteenColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_loai_chung_chi_nv' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextThirteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The InvalidCastException is thrown from the getter's Catch, so its stack trace starts in
        ''' this property. The conversion's own trace is kept in InnerException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextFourteen() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextFourteenColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_so_chung_chi_nv' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextFourteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' CType turns a stored number into text, so TextFifteen can read a field that holds
        ''' numbers. The text form then comes from Visual Basic's own formatting.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextFifteen() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextFifteenColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_nguoi_dd_von_gop' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextFifteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The setter accepts text of any content. Line breaks and other control characters are
        ''' stored as given, because nothing here inspects the string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property TextSixteen() As String
            Get
                Try
                    Return CType(Me(Me._columnIndexes.TextSixteenColumn), String)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ghi_chu' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._columnIndexes.TextSixteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Double field. A stored integer count converts without loss, for example 1500 gives
        ''' 1500.0.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureEleven() As Double
            Get
                ' A stored Long of 3000000000 converts exactly, since a Double holds integers up
                ' to 2^53 without loss. Only counts beyond that lose their lowest digits.
                Try
                    Return CType(Me(Me._columnIndexes.MeasureElevenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ndk_sl_co_phieu' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureElevenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Like each Double getter, MeasureTwelve returns a value type, so an empty field can never
        ''' show up as Nothing. The only signals are IsNull before the read or the exception below.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwelve() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwelveColumn), Double)
                Catch e As System.InvalidCastException
                    ' The message is split over two lines. The joined text names the column once.
                    Throw New System.InvalidCastException("Value for the column 'ryt_sl_co_phieu_tren_polo' in table 'SMM_REPORT_GOP_85' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwelveColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Neither accessor of MeasureThirteen does any rounding. Any rounding of amounts, for
        ''' example to two decimals, has to be done by the caller before writing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureThirteen() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureThirteenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'dp_vat_klh_khoan' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureThirteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A stored Single, Decimal, Long, Integer or numeric string all reach the caller as Double
        ''' through the one CType call. The result cannot tell the caller which type the field held.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureFourteen() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureFourteenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_ho' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureFourteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' If _columnIndexes holds a column with an Expression, the value read here is computed by
        ''' the table at the moment of the call. The setter would then be refused, because
        ''' expression columns are read-only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureFifteen() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureFifteenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_vnia' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureFifteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MeasureSixteen reads and writes a single field only. It keeps no total or derived value
        ''' in step with the other Measure properties, so dependent fields must be updated by the
        ''' caller.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureSixteen() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureSixteenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_vnia_tmlt' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureSixteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A successful read leaves RowState unchanged, because in each property only the setter
        ''' writes to the row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureSeventeen() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureSeventeenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_ben_neu_tra_thay' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureSeventeenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Comparing two reads with = is exact for Double. Values that differ only in the last
        ''' binary digit, such as 0.1 + 0.2 and 0.3, compare unequal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureEighteen() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureEighteenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_ngan_hang' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureEighteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A setter call raises the table's ColumnChanging event before the value is stored and
        ''' ColumnChanged after. Handlers of the first event see the current and proposed values
        ''' side by side.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureNineteen() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureNineteenColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_ben_neu_tra_thay' in table 'SMM_REPORT_GOP_85' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureNineteenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A Double read can be written straight back through the setter without change. Copying
        ''' this field between rows through the properties therefore preserves the value exactly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwenty() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentyColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_ben_muon_tien' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentyColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Stored integral values up to 2^53 convert exactly: a stored 123456789012 reads back as
        ''' 123456789012.0.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentyOne() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentyOneColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ydp_ben_cam_co' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentyOneColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' If a read throws, nothing is returned and no default such as 0.0 is substituted. Callers
        ''' that want zero for an empty field must supply it themselves after checking IsNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentyTwo() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentyTwoColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_ngan_hang' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentyTwoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Every property indexes the row with a column object rather than a column name, so no
        ''' name lookup happens on each access.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentyThree() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentyThreeColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_ben_muon_tien' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentyThreeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Writing a value the column cannot hold, such as a Double beyond the Decimal range into a
        ''' Decimal column, fails inside the row's conversion. The resulting exception comes from
        ''' the row, not from this setter.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentyFour() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentyFourColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_ben_cam_co' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentyFourColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The getter's result is a Double, a value type, so the caller holds its own copy.
        ''' Changing the returned number never affects the row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentyFive() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentyFiveColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'dp_vat_ho' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentyFiveColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' When the column defines a DefaultValue, a new row from the table already carries it, so
        ''' a read before any assignment succeeds. Without one the field starts as DBNull and the
        ''' read throws.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentySix() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentySixColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'dp_lai_ho' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentySixColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The CType conversion accepts any stored numeric string that parses. The column's type
        ''' alone does not decide whether this read succeeds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentySeven() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentySevenColumn), Double)
                Catch e As System.InvalidCastException
                    ' The table name in this message is split across the two string pieces. Both
                    ' join into one string, so searching the source for the full table name will
                    ' miss this line.
                    Throw New System.InvalidCastException("Value for the column 'ddp_ben_muon_tra_thay_chung_khoan' in table 'SMM_REPORT_GOP_85" & _
                            "' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentySevenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the Double exactly as given, with no unit or scale conversion. A value
        ''' in a different unit is written as it is.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentyEight() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentyEightColumn), Double)
                Catch e As System.InvalidCastException
                    ' The message is split over two lines. The joined text ends in "DBNull." as in
                    ' the other members.
                    Throw New System.InvalidCastException("Value for the column 'ddp_ben_cam_co_chung_khoan' in table 'SMM_REPORT_GOP_85' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentyEightColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Two reads with no write in between return the same Double, because the getter only reads
        ''' and converts.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureTwentyNine() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureTwentyNineColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'dp_ngan_hang' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureTwentyNineColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' While the table is between BeginLoadData and EndLoadData, constraint checks and
        ''' notifications are suspended for assignments made through this setter as well.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureThirty() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureThirtyColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_so_thuc_nhan_bt' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureThirtyColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureThirtyOne() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureThirtyOneColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_vat_ho' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureThirtyOneColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureThirtyTwo() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureThirtyTwoColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_lai_ho' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureThirtyTwoColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureThirtyThree() As Double
            Get
                Try
                    Return CType(Me(Me._columnIndexes.MeasureThirtyThreeColumn), Double)
                Catch e As System.InvalidCastException
                    Throw New System.InvalidCastException("Value for the column 'ddp_goc_ho' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me._columnIndexes.MeasureThirtyThreeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
        Public Property MeasureThirtyFour() As Double
            Get
                Try
                    ' Last property of the row. Like every getter above, it converts with CType
                    ' and wraps only InvalidCastException.
                    Return CType(Me(Me._columnIndexes.MeasureThirtyFourColumn), Double)
                Catch e As System.InvalidCastException
                    ' This message, like every message in the class, ends in "is DBNull." whatever
                    ' the cause. Code matching that text treats an unparseable stored string the
                    ' same as an empty field.
                    Throw New System.InvalidCastException("Value for the column 'dp_goc_ho' in table 'SMM_REPORT_GOP_85' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' Like every setter above, it assigns straight through the row's indexer, with no
                ' range or sign check on the amount.
                Me(Me._columnIndexes.MeasureThirtyFourColumn) = value
            End Set
        End Property

    End Class

End Class
