Option Strict Off
Option Explicit On

Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesRow2
        Inherits Global.System.Data.DataRow
        
        Private _columnIndexes As ColumnIndexes2
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double01() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double01Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1197760280UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double02() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double02Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(927810711UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double03() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double03Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1258619060UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double04() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double04Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1708296765UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double05() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double05Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2039105114UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text01() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(4206272474UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text02() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(3109777756UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text03() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text03Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3131518252UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text04() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text04Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3192686818UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Int01() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Int01Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2536410490UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Int01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Int02() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Int02Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(394215876UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Int02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text05() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text05Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2498314079UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text06() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text06Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3751073335UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text07() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text07Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(2932919283UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text08() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text08Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2438520679UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text09() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text09Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(816654214UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double06() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double06Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1837295360UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text10() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(2277046460UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double07() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double07Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(3597714876UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double08() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double08Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(369742787UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text11() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(615091243UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text12() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(1384030620UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Binary01() As Byte()
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Binary01Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1491974364UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Binary01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Int03() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Int03Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(4211512236UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Int03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Int04() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Int04Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(1776946784UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Int04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Int05() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Int05Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(345412593UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Int05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text13() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(2667773908UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double09() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double09Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(721538700UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Date01() As Date
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Date01Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(441250805UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Date01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text14() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(4023001965UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double10() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double10Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(2924247831UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double11() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double11Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(338058689UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double12() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double12Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(91074285UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double13() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double13Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(4274265585UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text15() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2700842340UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Int06() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Int06Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(849458311UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Int06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text16() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(227763951UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double14() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double14Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2029617662UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double15() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double15Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(1515125231UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text17() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(535134179UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double16() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double16Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1373235212UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double17() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double17Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(3133775794UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double18() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double18Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1171009788UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double19() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double19Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(3791993035UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double20() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double20Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2011767168UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double21() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double21Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(3586596246UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double22() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double22Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ut(Of String)(1135774462UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double23() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double23Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(4110427993UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text18() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3207816007UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double24() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double24Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(602775773UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double25() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double25Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(3387343526UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double26() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double26Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].us(Of String)(1936225250UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text19() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(350129396UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double27() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double27Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(1887941555UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double28() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double28Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(1414218916UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text20() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(2905766024UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double29() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double29Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].uq(Of String)(4104989120UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Double30() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Double30Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].ur(Of String)(3807964591UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Double30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text21() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.Text21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException([Module].up(Of String)(2395612740UI), e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.Text21Column) = value
            End Set
        End Property
        
    End Class
    
End Class
