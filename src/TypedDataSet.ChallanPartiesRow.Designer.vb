Option Strict Off
Option Explicit On

Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ChallanEntryRow
        Inherits Global.System.Data.DataRow
        
        Private _columns As ColumnMap
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue01() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cczu),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdBy' in table 'TWTMAssignReassignReplacementRe"& _ 
                            "al101510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cczu) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue02() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cczv),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdDate' in table 'TWTMAssignReassignReplacementR"& _ 
                            "eal101510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cczv) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue03() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cczw),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedBy' in table 'TWTMAssignReassignReplacementRe"& _ 
                            "al101510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cczw) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue04() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cczx),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedDate' in table 'TWTMAssignReassignReplacementR"& _ 
                            "eal101510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cczx) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue05() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cczy),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stopBy' in table 'TWTMAssignReassignReplacementReal10"& _ 
                            "1510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cczy) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue06() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cczz),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stopDate' in table 'TWTMAssignReassignReplacementReal1"& _ 
                            "01510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cczz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue07() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdaa),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Value for column 'stopDate' in table 'TWTMAssignReassignReplacementReal10151"& _ 
                            "0ResultTable' cannot be null.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdaa) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue08() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdab),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stopTime' in table 'TWTMAssignReassignReplacementReal1"& _ 
                            "01510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdab) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue09() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdac),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startBy' in table 'TWTMAssignReassignReplacementReal1"& _ 
                            "01510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdac) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue10() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdad),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startDate' in table 'TWTMAssignReassignReplacementReal"& _ 
                            "101510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdad) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue11() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdae),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Value for column 'startDate' in table 'TWTMAssignReassignReplacementReal101"& _ 
                            "510ResultTable' cannot be null.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdae) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue01() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.cdaf),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startTime' in table 'TWTMAssignReassignReplacementReal1"& _ 
                            "01510ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdaf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue12() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdag),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Value for column 'startTime' in table 'TWTMAssignReassignReplacementReal1015"& _ 
                            "10ResultTable' cannot be null.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdag) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue13() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdah),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdBy' in table 'TWTMAssignReservePlanDtlResultTabl"& _ 
                            "e' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdah) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue14() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdai),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdDate' in table 'TWTMAssignReservePlanDtlResultT"& _ 
                            "able' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdai) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue15() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdaj),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedBy' in table 'TWTMAssignReservePlanDtlResultTab"& _ 
                            "le' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdaj) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue16() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdak),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedDate' in table 'TWTMAssignReservePlanDtlResultT"& _ 
                            "able' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdak) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue17() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdal),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transactionStatus' in table 'TWTMAssignReservePlanDtl"& _ 
                            "ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdal) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue18() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdam),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Value for column 'transactionStatus' in table 'TWTMAssignReservePlanDtlResult"& _ 
                            "Table' cannot be null.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdam) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue19() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdan),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdBy' in table 'TWTMFleetPostingPlanDtlResultTable"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdan) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue20() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdao),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdDate' in table 'TWTMFleetPostingPlanDtlResultTab"& _ 
                            "le' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdao) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue21() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdap),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedBy' in table 'TWTMFleetPostingPlanDtlResultTable"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdap) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue22() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdaq),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedDate' in table 'TWTMFleetPostingPlanDtlResultTab"& _ 
                            "le' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdaq) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue23() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdar),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transactionStatus' in table 'TWTMFleetPostingPlanDtlR"& _ 
                            "esultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdar) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue24() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdas),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Value for column 'transactionStatus' in table 'TWTMFleetPostingPlanDtlResult"& _ 
                            "Table' cannot be null.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdas) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue25() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdat),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedBy' in table 'TWTMSpecialAllowanceUploadResultTa"& _ 
                            "ble' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdat) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue02() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.cdau),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'count' in table 'TWTMSpecialAllowanceUploadResultTable"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdau) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue03() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.cdav),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'totalDays' in table 'TWTMSpecialAllowanceUploadResultTa"& _ 
                            "ble' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdav) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue01() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cdaw),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'allowance' in table 'TWTMSpecialAllowanceUploadResultTa"& _ 
                            "ble' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdaw) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue02() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cdax),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SOPDMonth' in table 'TWTMSpecialAllowanceUploadResultTa"& _ 
                            "ble' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdax) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue04() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.cday),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'allowTerminate' in table 'TWTMSpecialAllowanceUploadRes"& _ 
                            "ultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cday) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue26() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdaz),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdBy' in table 'TWTMSpecialAllowanceUploadResultTa"& _ 
                            "ble' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdaz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue27() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdba),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdDate' in table 'TWTMSpecialAllowanceUploadResultT"& _ 
                            "able' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdba) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue28() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbb),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedBy' in table 'TWTMSpecialAllowanceUploadResultTa"& _ 
                            "ble' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbb) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue29() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbc),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedDate' in table 'TWTMSpecialAllowanceUploadResultT"& _ 
                            "able' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue30() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbd),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transactionStatus' in table 'TWTMSpecialAllowanceUploa"& _ 
                            "dResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbd) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue31() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbe),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Value for column 'transactionStatus' in table 'TWTMSpecialAllowanceUploadRes"& _ 
                            "ultTable' cannot be null.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbe) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue32() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbf),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdBy' in table 'TWTMAssignTerminatePostingPlanDtlR"& _ 
                            "esultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue33() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbg),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdDate' in table 'TWTMAssignTerminatePostingPlanDt"& _ 
                            "lResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbg) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue34() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbh),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedBy' in table 'TWTMAssignTerminatePostingPlanDtlR"& _ 
                            "esultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbh) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue35() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbi),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedDate' in table 'TWTMAssignTerminatePostingPlanDt"& _ 
                            "lResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbi) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue36() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbj),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stopBy' in table 'TWTMAssignTerminatePostingPlanDtlResul"& _ 
                            "tTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbj) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue37() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbk),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stopDate' in table 'TWTMAssignTerminatePostingPlanDtlRe"& _ 
                            "sultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbk) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NumberValue05() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.cdbl),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stopTime' in table 'TWTMAssignTerminatePostingPlanDtlRe"& _ 
                            "sultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbl) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue38() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbm),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startBy' in table 'TWTMAssignTerminatePostingPlanDtlRes"& _ 
                            "ultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbm) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue39() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startDate' in table 'TWTMAssignTerminatePostingPlanDtl"& _ 
                            "ResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue40() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbo),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startTime' in table 'TWTMAssignTerminatePostingPlanDtlR"& _ 
                            "esultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbo) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue41() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbp),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transactionStatus' in table 'TWTMAssignTerminatePosting"& _ 
                            "PlanDtlResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbp) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue42() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbq),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdBy' in table 'TWTMAssignPermanentReplacementOnDua"& _ 
                            "lDriverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbq) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue43() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbr),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'createdDate' in table 'TWTMAssignPermanentReplacementOn"& _ 
                            "DualDriverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbr) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue44() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbs),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedBy' in table 'TWTMAssignPermanentReplacementOnDua"& _ 
                            "lDriverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbs) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue45() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbt),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'updatedDate' in table 'TWTMAssignPermanentReplacementOn"& _ 
                            "DualDriverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbt) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue46() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbu),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transactionStatus' in table 'TWTMAssignPermanentReplace"& _ 
                            "mentOnDualDriverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbu) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue47() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbv),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Value for column 'transactionStatus' in table 'TWTMAssignPermanentReplacement"& _ 
                            "OnDualDriverResultTable' cannot be null.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbv) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue48() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbw),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cardNo' in table 'TWTMAssignPermanentReplacementOnDualD"& _ 
                            "riverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbw) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue49() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cdbx),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'employeeNo' in table 'TWTMAssignPermanentReplacementOnD"& _ 
                            "ualDriverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbx) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue03() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cdby),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'startDate' in table 'TWTMAssignPermanentReplacementOnDu"& _ 
                            "alDriverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdby) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property RealValue04() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cdbz),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stopDate' in table 'TWTMAssignPermanentReplacementOnDu"& _ 
                            "alDriverResultTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.cdbz) = value
            End Set
        End Property
        
    End Class
    
End Class
