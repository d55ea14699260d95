Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LorryReceiptRow
        Inherits Global.System.Data.DataRow
        
        Private _columnIndexes As LorryReceiptDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue01() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjb),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column goods_number in table retrive_retrive_allocation_from_ou"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjb) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue02() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjc),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_date in table retrive_retrive_allocation_from_ou"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue03() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjd),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column purchase_order in table retrive_retrive_allocation_from_ou"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjd) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue01() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdje),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column quantity in table retrive_retrive_allocation_from_ou"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdje) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue04() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjf),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column mass in table retrive_retrive_allocation_from_output is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue05() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjg),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column product_name in table retrive_retrive_allocation_from_outp"& _ 
                            "ut is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjg) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue06() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjh),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column product_code in table retrive_retrive_allocation_from_outp"& _ 
                            "ut is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjh) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue07() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdji),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column product_colour in table retrive_retrive_allocation_from_ou"& _ 
                            "tput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdji) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue08() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjj),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column supplier_name in table retrive_retrive_allocation_from_outpu"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjj) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue09() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjk),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column section_name in table retrive_retrive_allocation_from_outpu"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjk) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue10() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjl),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column function_name in table retrive_retrive_allocation_from_outp"& _ 
                            "ut is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjl) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue11() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjm),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column direction_name in table retrive_retrive_allocation_from_ou"& _ 
                            "tput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjm) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue12() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_to in table retrive_retrive_allocation_from_outp"& _ 
                            "ut is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue13() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjo),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_from in table retrive_retrive_allocation_from_out"& _ 
                            "put is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjo) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue14() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjp),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column receiver_date in table retrive_retrive_allocation_from_outpu"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjp) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue02() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjq),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column quantity_retrive in table retrive_retrive_allocation_from_ou"& _ 
                            "tput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjq) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue15() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjr),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column function_name1 in table retrive_retrive_allocation_from_out"& _ 
                            "put is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjr) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue16() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjs),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column unit_name in table retrive_retrive_allocation_from_outpu"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjs) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue17() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjt),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_from_name in table retrive_retrive_allocation_fr"& _ 
                            "om_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjt) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue18() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdju),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column amount in table retrive_retrive_allocation_from_output is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdju) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue19() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjv),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column number_order in table retrive_retrive_allocation_from_outpu"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjv) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue20() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjw),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column group_name in table retrive_retrive_allocation_from_output "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjw) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue21() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjx),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column type_name in table retrive_retrive_allocation_from_output "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjx) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue22() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjy),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column department_name in table retrive_retrive_allocation_from_ou"& _ 
                            "tput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjy) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue23() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdjz),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column division_name in table retrive_retrive_allocation_from_outp"& _ 
                            "ut is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdjz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue24() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdka),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column location in table retrive_retrive_allocation_from_output is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdka) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue25() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkb),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column supplier_group_name in table retrive_retrive_allocation_fro"& _ 
                            "m_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkb) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue03() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkc),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column store_status in table retrive_retrive_allocation_from_outpu"& _ 
                            "t is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue26() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkd),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column warehouse_name in table retrive_retrive_allocation_from_ou"& _ 
                            "tput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkd) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue27() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdke),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column warehouse_to_name in table retrive_retrive_allocation_from_"& _ 
                            "output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdke) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue28() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkf),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column warehouse_from_name in table retrive_retrive_allocation_from"& _ 
                            "_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue29() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkg),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column manufactory_name in table retrive_retrive_allocation_from_ou"& _ 
                            "tput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkg) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue30() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkh),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column invoice_no in table retrive_retrive_allocation_from_output "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkh) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue31() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdki),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column voucher_type in table retrive_retrive_allocation_from_output"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdki) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue32() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkj),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column warehouse_from_to in table retrive_retrive_allocation_from_o"& _ 
                            "utput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkj) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue33() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkk),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column warehouse_to_from in table retrive_retrive_allocation_from_o"& _ 
                            "utput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkk) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue34() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkl),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column product_attribute in table retrive_retrive_allocation_from_ou"& _ 
                            "tput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkl) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue35() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkm),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column warehouse_from_to1 in table retrive_retrive_allocation_from_"& _ 
                            "output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkm) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue36() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_from_to in table retrive_retrive_allocation_from_"& _ 
                            "output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue37() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdko),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column pallet_code in table retrive_retrive_allocation_from_output "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdko) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue38() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkp),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column manufactory_code in table retrive_retrive_allocation_from_o"& _ 
                            "utput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkp) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue39() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkq),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column warehouse_from_code in table retrive_retrive_allocation_from_"& _ 
                            "output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkq) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue40() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkr),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_order_detail_quantity in table retrive_retrive_all"& _ 
                            "ocation_from_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkr) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue41() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdks),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column division_code in table retrive_retrive_allocation_from_outp"& _ 
                            "ut is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdks) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DecimalValue01() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkt),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_out_detail_quantity in table retrive_retrive_alloc"& _ 
                            "ation_from_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkt) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DecimalValue02() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdku),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_order_receipt_detail_quantity in table retrive_re"& _ 
                            "trive_allocation_from_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdku) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DecimalValue03() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkv),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column exist_in_stock in table retrive_retrive_allocation_from_outp"& _ 
                            "ut is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkv) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DecimalValue04() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkw),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column total_from in table retrive_retrive_allocation_from_output i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkw) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DecimalValue05() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkx),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column total_to in table retrive_retrive_allocation_from_output is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkx) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DecimalValue06() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdky),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column used_mass_of_the_first_unit in table retrive_retrive_alloca"& _ 
                            "tion_from_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdky) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DecimalValue07() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdkz),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column used_mass_of_the_first_unit1 in table retrive_retrive_alloca"& _ 
                            "tion_from_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdkz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DecimalValue08() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdla),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column total_mass in table retrive_retrive_allocation_from_output i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdla) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue42() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdlb),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column director in table retrive_retrive_allocation_from_output is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdlb) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue43() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdlc),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column allocation_to_name in table retrive_retrive_allocation_from_o"& _ 
                            "utput is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdlc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue44() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdld),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column place_order in table retrive_retrive_allocation_from_output "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdld) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue45() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdle),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column guarantee_time in table retrive_retrive_allocation_from_out"& _ 
                            "put is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdle) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue46() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdlf),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column guarantee_time_format in table retrive_retrive_allocation_fr"& _ 
                            "om_output is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdlf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue04() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdlg),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column show in table retrive_retrive_allocation_from_output is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdlg) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue05() As Integer
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.cdlh),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column show1 in table retrive_retrive_allocation_from_output is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.cdlh) = value
            End Set
        End Property
        
    End Class
    
End Class
