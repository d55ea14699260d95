Option Strict Off
Option Explicit On

Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RecordRow
        Inherits Global.System.Data.DataRow
        
        Private _columnIndexes As ColumnIndexes
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue01() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue01Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ArrivalQty đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue02() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue02Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ArrivalFund đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue01() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Arrival_Comment đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CountValue01() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.CountValue01Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ContID đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.CountValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue02() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Comment đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue03() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue03Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Cost đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue04() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue04Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột CostInUSDC đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue03() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue03Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột CostUnit đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue05() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue05Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột CostVND đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue06() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue06Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Cuoc_EURC đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue07() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue07Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Cuoc_USDC đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue08() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue08Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Cuoc_VND đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue09() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue09Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột CuocKB đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue10() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue10Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột CuocTrucCong đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue11() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue11Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột DBF_IK_VC đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue12() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue12Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột DeliveryCharge đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue04() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue04Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột DeliveryPlace đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue13() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue13Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột DeliveryQty đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue14() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue14Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột DeliveryFund đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue15() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue15Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột DistanceExtraPoint đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue05() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue05Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột DraftNo đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue16() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue16Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ExchangeID đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue17() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue17Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ExchangeRate đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue06() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue06Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ExchangeUSDCVND đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue18() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue18Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ExchangeWeight đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue19() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue19Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ExtraPoint đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue07() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue07Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột FromAddrID đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue08() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue08Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột FromAddrName đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue09() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue09Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột FromAirline đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue10() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột FromBillTo đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue11() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột FromCustomer đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue12() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Gateway đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue13() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột GroupName đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue14() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột HB đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue20() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue20Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Height đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue21() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue21Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột HeightInCM đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue22() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue22Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột HeightInDM đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue23() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue23Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột HeightInM đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue24() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue24Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột HeightInMM đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue25() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue25Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột IK_VC_USDC đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue26() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue26Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột IK_VC_VND đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue27() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue27Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột InsuranceCharge đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue28() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue28Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột InvoiceVAT đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue29() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue29Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột LimitedPrice đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue30() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue30Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột MeasureQty đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue31() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue31Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Minimum đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue15() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Others_Charge đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue32() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue32Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột OtherCharge đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue33() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue33Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột PackageServiceCharge đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue16() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột PoundSterlingVND đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue34() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue34Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột PPE_EURC đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue35() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.RealValue35Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột PPE_USDC đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.RealValue35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CountValue02() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.CountValue02Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột PPE_VND đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.CountValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CountValue03() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.CountValue03Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột PriorPayment đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.CountValue03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CountValue04() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.CountValue04Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột PriorPaymentQty đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.CountValue04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue17() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột RecvName đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DateValue01() As Date
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.DateValue01Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột DueDate đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.DateValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CountValue05() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.CountValue05Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột ServiceOption đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.CountValue05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue18() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không có giá trị đặt ở cột Service đối với hàng.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue18Column) = value
            End Set
        End Property
        
    End Class
    
End Class
