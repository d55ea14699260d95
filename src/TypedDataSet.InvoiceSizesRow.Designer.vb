Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue01() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue01Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3593965936UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue02() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue02Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(842525185UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue01() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3852190816UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue03() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue03Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2294777226UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue04() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue04Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(1699878702UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue05() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue05Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3684066972UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue02() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(2636770800UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue06() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue06Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1512472620UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue07() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue07Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2534084158UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue03() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue03Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(3364039329UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue08() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue08Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2372176383UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue09() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue09Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(662839508UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue04() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue04Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(958063687UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue05() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue05Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3119851749UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue06() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue06Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(1786268226UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue07() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue07Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2831983327UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue08() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue08Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(2202635164UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue09() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue09Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(3731338737UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue10() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(759583724UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue11() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(3648398339UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue10() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue10Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2128896430UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue11() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue11Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(1207838228UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue12() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue12Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3371191758UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue13() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue13Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(583594802UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue14() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue14Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1286107839UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue15() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue15Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2775794787UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue16() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue16Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(4082405564UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue17() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue17Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(1947252013UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue18() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue18Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1348129611UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue19() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue19Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(67209864UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue20() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue20Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(325387939UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue21() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue21Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3430985158UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue12() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1740947402UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue22() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue22Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3132018158UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue23() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue23Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3787478044UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue13() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1624488953UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue24() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue24Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1095001184UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DoubleValue25() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.DoubleValue25Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(2278700239UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DoubleValue25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IntValue01() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.IntValue01Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(1402362774UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.IntValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IntValue02() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.IntValue02Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1814353434UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.IntValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IntValue03() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.IntValue03Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3250946360UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.IntValue03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue14() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1132138468UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DateTimeValue01() As Date
            Get
                Try 
                    Return CType(Me(Me._columns.DateTimeValue01Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2217985065UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DateTimeValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IntValue04() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.IntValue04Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1647877765UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.IntValue04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue15() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(3538433070UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DateTimeValue02() As Date
            Get
                Try 
                    Return CType(Me(Me._columns.DateTimeValue02Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2526416567UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DateTimeValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IntValue05() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.IntValue05Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3240503103UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.IntValue05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue16() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1462377346UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DateTimeValue03() As Date
            Get
                Try 
                    Return CType(Me(Me._columns.DateTimeValue03Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2676727681UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DateTimeValue03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue17() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1620075588UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DateTimeValue04() As Date
            Get
                Try 
                    Return CType(Me(Me._columns.DateTimeValue04Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2232199840UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.DateTimeValue04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue18() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3419883303UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue19() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3758125438UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue20() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(810251032UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue21() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(1115176623UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue22() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(784451313UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue23() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(1769859269UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue24() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2725164143UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StringValue25() As String
            Get
                Try 
                    Return CType(Me(Me._columns.StringValue25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(4283262075UI), e)
                End Try
            End Get
            Set
                Me(Me._columns.StringValue25Column) = value
            End Set
        End Property
        
    End Class
    
End Class
