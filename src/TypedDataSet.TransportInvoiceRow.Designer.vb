Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RecordRow2
        Inherits Global.System.Data.DataRow
        
        Private _table As RecordTable2
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue01() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbyx),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1048590757UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbyx) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue02() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbyy),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(2474952238UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbyy) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue03() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbyz),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(4032952987UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbyz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue04() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbza),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(425402108UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbza) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue05() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzb),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1697559022UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzb) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CountValue01() As Integer
            Get
                Try 
                    Return CType(Me(Me._table.cbzc),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1963242316UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue06() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzd),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(4285570702UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzd) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue07() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbze),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(74665328UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbze) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue08() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzf),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2909956218UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue09() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzg),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3001698042UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzg) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue10() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzh),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2471980879UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzh) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue11() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzi),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2129180689UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzi) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue12() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzj),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(2685490643UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzj) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue13() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzk),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(631799860UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzk) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue14() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzl),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3807457870UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzl) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue15() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzm),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3431872973UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzm) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue16() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(4187751301UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue17() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzo),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(1898422286UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzo) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue18() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzp),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2009493307UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzp) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue19() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzq),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3679324518UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzq) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue01() As Double
            Get
                Try 
                    Return CType(Me(Me._table.cbzr),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(273412904UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzr) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue02() As Double
            Get
                Try 
                    Return CType(Me(Me._table.cbzs),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2890317624UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzs) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue03() As Double
            Get
                Try 
                    Return CType(Me(Me._table.cbzt),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1844503164UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzt) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CountValue02() As Integer
            Get
                Try 
                    Return CType(Me(Me._table.cbzu),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1820493420UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzu) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue20() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzv),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2352146496UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzv) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue21() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzw),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3577449866UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzw) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue22() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzx),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(1689145386UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzx) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue23() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzy),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3003197833UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzy) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue24() As String
            Get
                Try 
                    Return CType(Me(Me._table.cbzz),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2848847425UI),e)
                End Try
            End Get
            Set
                Me(Me._table.cbzz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue25() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccaa),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3319226924UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccaa) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue26() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccab),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3281363476UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccab) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue27() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccac),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1410367528UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccac) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue28() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccad),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3426395709UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccad) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue29() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccae),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(2925361835UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccae) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue30() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccaf),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3171355031UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccaf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue31() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccag),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1463608061UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccag) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CountValue03() As Integer
            Get
                Try 
                    Return CType(Me(Me._table.ccah),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3556039181UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccah) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue32() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccai),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1680412343UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccai) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue33() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccaj),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3790412217UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccaj) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue34() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccak),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2330735811UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccak) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue35() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccal),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1985420973UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccal) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue36() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccam),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(4220207382UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccam) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue37() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccan),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1504955909UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccan) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue38() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccao),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(201059025UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccao) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue39() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccap),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(2113158568UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccap) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue40() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccaq),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(769184753UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccaq) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue41() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccar),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2601939087UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccar) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue42() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccas),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(59775236UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccas) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue43() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccat),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3944304342UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccat) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue44() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccau),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(4049003484UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccau) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue45() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccav),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2191818725UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccav) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue46() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccaw),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(692373301UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccaw) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue04() As Double
            Get
                Try 
                    Return CType(Me(Me._table.ccax),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3412259582UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccax) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue47() As String
            Get
                Try 
                    Return CType(Me(Me._table.ccay),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2596641520UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccay) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue05() As Double
            Get
                Try 
                    Return CType(Me(Me._table.ccaz),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(1940365192UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccaz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue06() As Double
            Get
                Try 
                    Return CType(Me(Me._table.ccba),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1193786516UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccba) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue07() As Double
            Get
                Try 
                    Return CType(Me(Me._table.ccbb),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1462932109UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccbb) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue08() As Double
            Get
                Try 
                    Return CType(Me(Me._table.ccbc),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2837764943UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccbc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AmountValue09() As Double
            Get
                Try 
                    Return CType(Me(Me._table.ccbd),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2119177233UI),e)
                End Try
            End Get
            Set
                Me(Me._table.ccbd) = value
            End Set
        End Property
        
    End Class
    
End Class
