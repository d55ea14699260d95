Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesRow
        Inherits Global.System.Data.DataRow
        
        Private _columns As RecordTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text01() As String
            Get
                Try 
                    Return CType(Me(Me._columns.canb),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1049)&ChrW(1072)&ChrW(1085)&ChrW(1085)&ChrW(1099)&ChrW(1077)&" "&ChrW(1103)&ChrW(1095)&ChrW(1077)&ChrW(1081)&ChrW(1082)&ChrW(1080)&" "&ChrW(1074)&" "&ChrW(1058)&ChrW(1072)&ChrW(1073)&ChrW(1083)&ChrW(1080)&ChrW(1094)&ChrW(1077)&ChrW(1080)&" ("&"Text01)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canb) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Date01() As Date
            Get
                Try 
                    Return CType(Me(Me._columns.canc),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1044)&ChrW(1072)&ChrW(1090)&ChrW(1072)&" "&ChrW(1085)&ChrW(1072)&ChrW(1095)&ChrW(1072)&ChrW(1083)&ChrW(1072)&" "&ChrW(1086)&ChrW(1090)&" "&ChrW(1074)&ChrW(1086)&ChrW(1076)&ChrW(1080)&ChrW(1090)&ChrW(1077)&ChrW(1083)&ChrW(1103)&" "&ChrW(1091)&ChrW(1076)&ChrW(1086)&ChrW(1089)&ChrW(1090)&ChrW(1086)&ChrW(1074)&ChrW(1077)&ChrW(1088)&ChrW(1077)&ChrW(1085)&ChrW(1080)&ChrW(1103)&" ("&"Date01)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount01() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cand),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1086)&ChrW(1090)&" "&ChrW(1074)&ChrW(1086)&ChrW(1076)&ChrW(1080)&ChrW(1090)&ChrW(1077)&ChrW(1083)&ChrW(1103)&" ("&"Amount01)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cand) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Date02() As Date
            Get
                Try 
                    Return CType(Me(Me._columns.cane),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1044)&ChrW(1072)&ChrW(1090)&ChrW(1072)&" "&ChrW(1074)&ChrW(1086)&ChrW(1079)&ChrW(1074)&ChrW(1088)&ChrW(1072)&ChrW(1090)&ChrW(1072)&" "&ChrW(1087)&ChrW(1088)&ChrW(1086)&ChrW(1076)&ChrW(1086)&ChrW(1078)&ChrW(1072)&ChrW(1085)&ChrW(1080)&ChrW(1103)&" ("&"Date02)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cane) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount02() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.canf),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1080)&ChrW(1079)&ChrW(1084)&ChrW(1077)&ChrW(1085)&ChrW(1077)&ChrW(1085)&" "&ChrW(1074)&ChrW(1072)&ChrW(1083)&ChrW(1102)&ChrW(1090)&ChrW(1072)&ChrW(1095)&ChrW(1077)&ChrW(1089)&ChrW(1085)&ChrW(1086)&ChrW(1081)&" "&ChrW(1042)&ChrW(1054)&ChrW(1077)&ChrW(1076)&ChrW(1080)&ChrW(1090)&ChrW(1077)&ChrW(1083)&ChrW(1103)&" ("&"Amount02)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount03() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cang),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1080)&ChrW(1079)&ChrW(1084)&ChrW(1077)&ChrW(1085)&ChrW(1077)&ChrW(1085)&" "&ChrW(1074)&ChrW(1072)&ChrW(1083)&ChrW(1102)&ChrW(1090)&ChrW(1072)&ChrW(1095)&ChrW(1077)&ChrW(1089)&ChrW(1085)&ChrW(1086)&ChrW(1081)&" "&ChrW(1042)&ChrW(1054)&ChrW(1077)&ChrW(1076)&ChrW(1080)&ChrW(1090)&ChrW(1077)&ChrW(1083)&ChrW(1103)&" ("&"Amount03)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cang) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount04() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.canh),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1080)&ChrW(1079)&ChrW(1084)&ChrW(1077)&ChrW(1085)&ChrW(1077)&ChrW(1085)&" "&ChrW(1074)&ChrW(1072)&ChrW(1083)&ChrW(1102)&ChrW(1090)&ChrW(1072)&ChrW(1095)&ChrW(1077)&ChrW(1089)&ChrW(1085)&ChrW(1086)&ChrW(1081)&" "&ChrW(1042)&ChrW(1052)&ChrW(1077)&ChrW(1085)&ChrW(1077)&ChrW(1076)&ChrW(1078)&ChrW(1077)&ChrW(1088)&" "&ChrW(1074)&ChrW(1087)&ChrW(1072)&ChrW(1091)&ChrW(1079)&ChrW(1077)&" ("&"Amount04)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canh) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount05() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cani),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1080)&ChrW(1079)&ChrW(1084)&ChrW(1077)&ChrW(1085)&ChrW(1077)&ChrW(1085)&" "&ChrW(1074)&ChrW(1072)&ChrW(1083)&ChrW(1102)&ChrW(1090)&ChrW(1072)&ChrW(1095)&ChrW(1077)&ChrW(1089)&ChrW(1085)&ChrW(1086)&ChrW(1081)&" "&ChrW(1042)&ChrW(1064)&ChrW(1074)&" "&ChrW(1074)&ChrW(1072)&ChrW(1083)&ChrW(1102)&ChrW(1090)&ChrW(1091)&" ("&"Amount05)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cani) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount06() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.canj),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1042)&ChrW(1072)&ChrW(1083)&ChrW(1103)&ChrW(1077)&ChrW(1090)&" "&ChrW(1072)&ChrW(1082)&ChrW(1094)&ChrW(1080)&ChrW(1079)&ChrW(1091)&" ("&"Amount06)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canj) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount07() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cank),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1042)&ChrW(1072)&ChrW(1083)&ChrW(1103)&ChrW(1077)&ChrW(1090)&" "&ChrW(1074)&ChrW(1085)&ChrW(1077)&ChrW(1096)&ChrW(1085)&ChrW(1080)&ChrW(1081)&ChrW(1077)&" ("&"Amount07)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cank) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount08() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.canl),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1050)&ChrW(1086)&ChrW(1083)&ChrW(1086)&ChrW(1085)&ChrW(1089)&ChrW(1072)&ChrW(1076)&ChrW(1082)&ChrW(1072)&" ("&"Amount08)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canl) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount09() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.canm),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1058)&ChrW(1072)&ChrW(1088)&ChrW(1080)&ChrW(1092)&ChrW(1099)&" ("&"Amount09)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canm) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount10() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cann),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1058)&ChrW(1072)&ChrW(1088)&ChrW(1080)&ChrW(1092)&ChrW(1099)&" ("&"Amount10)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cann) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount11() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cano),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1050)&ChrW(1086)&ChrW(1083)&ChrW(1080)&ChrW(1095)&ChrW(1077)&ChrW(1089)&ChrW(1090)&ChrW(1074)&ChrW(1086)&" ("&"Amount11)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cano) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount12() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.canp),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1050)&ChrW(1086)&ChrW(1083)&ChrW(1080)&ChrW(1095)&ChrW(1077)&ChrW(1089)&ChrW(1090)&ChrW(1074)&ChrW(1086)&" "&ChrW(1086)&ChrW(1089)&ChrW(1077)&ChrW(1081)&" ("&"Amount12)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canp) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount13() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.canq),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1064)&ChrW(1080)&ChrW(1088)&ChrW(1080)&ChrW(1085)&ChrW(1072)&" ("&"Amount13)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canq) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount14() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.canr),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1042)&ChrW(1099)&ChrW(1089)&ChrW(1086)&ChrW(1090)&ChrW(1072)&" ("&"Amount14)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canr) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount15() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cans),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1064)&ChrW(1080)&ChrW(1088)&ChrW(1080)&ChrW(1085)&ChrW(1072)&" ("&"Amount15)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cans) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text02() As String
            Get
                Try 
                    Return CType(Me(Me._columns.cant),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1058)&ChrW(1086)&ChrW(1085)&ChrW(1085)&ChrW(1100)&ChrW(1077)&ChrW(1074)&" ("&"Text02)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cant) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text03() As String
            Get
                Try 
                    Return CType(Me(Me._columns.canu),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1052)&ChrW(1072)&ChrW(1088)&ChrW(1082)&ChrW(1072)&" "&ChrW(1076)&ChrW(1074)&ChrW(1080)&ChrW(1075)&ChrW(1072)&ChrW(1090)&ChrW(1077)&ChrW(1083)&ChrW(1103)&" ("&"Text03)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canu) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text04() As String
            Get
                Try 
                    Return CType(Me(Me._columns.canv),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1056)&ChrW(1077)&ChrW(1075)&ChrW(1080)&ChrW(1089)&ChrW(1090)&ChrW(1088)&" ("&"Text04)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canv) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text05() As String
            Get
                Try 
                    Return CType(Me(Me._columns.canw),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1052)&ChrW(1072)&ChrW(1088)&ChrW(1082)&ChrW(1072)&" "&ChrW(1084)&ChrW(1086)&ChrW(1076)&ChrW(1077)&ChrW(1083)&ChrW(1080)&" ("&"Text05)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canw) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Number01() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.canx),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1043)&ChrW(1086)&ChrW(1076)&" "&ChrW(1074)&ChrW(1099)&ChrW(1087)&ChrW(1091)&ChrW(1089)&ChrW(1082)&ChrW(1072)&" ("&"Number01)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canx) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Number02() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.cany),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1053)&ChrW(1086)&ChrW(1084)&ChrW(1077)&ChrW(1088)&" "&ChrW(1074)&ChrW(1099)&ChrW(1087)&ChrW(1091)&ChrW(1089)&ChrW(1082)&ChrW(1072)&" ("&"Number02)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cany) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text06() As String
            Get
                Try 
                    Return CType(Me(Me._columns.canz),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("£Ó©Չ¬"&"¬"&" (Text06)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.canz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text07() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caoa),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1058)&ChrW(1080)&ChrW(1087)&ChrW(1099)&" ("&"Text07)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoa) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text08() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caob),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1053)&ChrW(1072)&ChrW(1080)&ChrW(1084)&ChrW(1077)&ChrW(1085)&ChrW(1086)&ChrW(1074)&ChrW(1072)&ChrW(1085)&ChrW(1080)&ChrW(1077)&" ("&"Text08)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caob) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text09() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caoc),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1054)&ChrW(1087)&ChrW(1080)&ChrW(1089)&ChrW(1072)&ChrW(1085)&ChrW(1080)&ChrW(1077)&" ("&"Text09)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text10() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caod),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1059)&ChrW(1089)&ChrW(1083)&ChrW(1091)&ChrW(1075)&ChrW(1072)&" ("&"Text10)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caod) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount16() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caoe),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1079)&ChrW(1072)&ChrW(1082)&ChrW(1091)&ChrW(1087)&ChrW(1082)&ChrW(1080)&" ("&"Amount16)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoe) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text11() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caof),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1054)&ChrW(1087)&ChrW(1083)&ChrW(1072)&ChrW(1090)&ChrW(1072)&" ("&"Text11)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caof) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount17() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caog),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1076)&ChrW(1086)&ChrW(1083)&ChrW(1075)&ChrW(1072)&" ("&"Amount17)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caog) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount18() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caoh),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1054)&ChrW(1089)&ChrW(1090)&ChrW(1072)&ChrW(1090)&ChrW(1086)&ChrW(1082)&" ("&"Amount18)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoh) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text12() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caoi),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1056)&ChrW(1072)&ChrW(1089)&ChrW(1089)&ChrW(1099)&ChrW(1086)&ChrW(1076)&" ("&"Text12)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoi) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text13() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caoj),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1045)&ChrW(1076)&ChrW(1080)&ChrW(1085)&ChrW(1080)&ChrW(1094)&ChrW(1072)&" "&ChrW(1080)&ChrW(1079)&ChrW(1084)&ChrW(1077)&ChrW(1088)&ChrW(1077)&ChrW(1085)&ChrW(1080)&ChrW(1103)&" ("&"Text13)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoj) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Data01() As Byte()
            Get
                Try 
                    Return CType(Me(Me._columns.caok),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1048)&ChrW(1079)&ChrW(1086)&ChrW(1073)&ChrW(1088)&ChrW(1072)&ChrW(1078)&ChrW(1077)&ChrW(1085)&ChrW(1080)&ChrW(1077)&" ("&"Data01)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caok) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Number03() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.caol),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1053)&ChrW(1086)&ChrW(1084)&ChrW(1077)&ChrW(1088)&" ("&"Number03)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caol) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Number04() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.caom),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1053)&ChrW(1086)&ChrW(1084)&ChrW(1077)&ChrW(1088)&" "&ChrW(1089)&ChrW(1095)&ChrW(1077)&ChrW(1090)&ChrW(1072)&" ("&"Number04)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caom) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Number05() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.caon),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1053)&ChrW(1086)&ChrW(1084)&ChrW(1077)&ChrW(1088)&" "&ChrW(1085)&ChrW(1072)&ChrW(1088)&ChrW(1103)&ChrW(1076)&ChrW(1072)&" ("&"Number05)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caon) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text14() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caoo),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1054)&ChrW(1089)&ChrW(1085)&ChrW(1086)&ChrW(1074)&ChrW(1072)&ChrW(1085)&ChrW(1080)&ChrW(1077)&" ("&"Text14)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoo) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount19() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caop),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1042)&ChrW(1072)&ChrW(1083)&ChrW(1102)&ChrW(1090)&ChrW(1072)&" ("&"Amount19)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caop) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Date03() As Date
            Get
                Try 
                    Return CType(Me(Me._columns.caoq),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1044)&ChrW(1072)&ChrW(1090)&ChrW(1072)&" ("&"Date03)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoq) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text15() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caor),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("£ä©×Ǫ¬"&"¬"&" (Text15)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caor) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount20() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caos),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1087)&ChrW(1072)&ChrW(1088)&ChrW(1080)&ChrW(1082)&ChrW(1072)&ChrW(1076)&" ("&"Amount20)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caos) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount21() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caot),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1076)&ChrW(1086)&ChrW(1089)&ChrW(1087)&ChrW(1072)&ChrW(1076)&ChrW(1082)&ChrW(1072)&" ("&"Amount21)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caot) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount22() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caou),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1085)&ChrW(1072)&ChrW(1083)&ChrW(1080)&ChrW(1095)&ChrW(1080)&ChrW(1103)&" ("&"Amount22)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caou) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount23() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caov),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1042)&ChrW(1089)&ChrW(1077)&ChrW(1075)&ChrW(1086)&" "&ChrW(1074)&ChrW(1099)&ChrW(1076)&ChrW(1072)&ChrW(1083)&ChrW(1086)&" ("&"Amount23)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caov) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text16() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caow),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1053)&ChrW(1086)&ChrW(1084)&ChrW(1077)&ChrW(1088)&" "&ChrW(1085)&ChrW(1072)&ChrW(1083)&ChrW(1086)&ChrW(1078)&ChrW(1085)&ChrW(1072)&ChrW(1103)&" ("&"Text16)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caow) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Number06() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.caox),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1058)&ChrW(1080)&ChrW(1087)&ChrW(1072)&ChrW(1083)&ChrW(1077)&ChrW(1090)&" "&ChrW(1089)&ChrW(1077)&ChrW(1088)&ChrW(1080)&ChrW(1080)&" ("&"Number06)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caox) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text17() As String
            Get
                Try 
                    Return CType(Me(Me._columns.caoy),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1055)&ChrW(1086)&ChrW(1095)&ChrW(1090)&ChrW(1072)&" ("&"Text17)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoy) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount24() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caoz),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1074)&" "&ChrW(1076)&ChrW(1086)&ChrW(1083)&ChrW(1083)&ChrW(1072)&ChrW(1088)&ChrW(1072)&" ("&"Amount24)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caoz) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount25() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.capa),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1043)&ChrW(1072)&ChrW(1079)&ChrW(1072)&ChrW(1088)&ChrW(1072)&ChrW(1085)&ChrW(1090)&" ("&"Amount25)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.capa) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Text18() As String
            Get
                Try 
                    Return CType(Me(Me._columns.capb),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1055)&ChrW(1088)&ChrW(1080)&ChrW(1084)&ChrW(1077)&ChrW(1095)&ChrW(1072)&ChrW(1085)&ChrW(1080)&ChrW(1077)&" ("&"Text18)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.capb) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount26() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.capc),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1050)&ChrW(1086)&ChrW(1083)&ChrW(1080)&ChrW(1095)&ChrW(1077)&ChrW(1089)&ChrW(1090)&ChrW(1074)&ChrW(1086)&" "&ChrW(1079)&ChrW(1085)&ChrW(1072)&ChrW(1082)&ChrW(1086)&ChrW(1074)&ChrW(1099)&ChrW(1093)&" ("&"Amount26)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.capc) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount27() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.capd),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1080)&ChrW(1079)&ChrW(1084)&ChrW(1077)&ChrW(1085)&ChrW(1077)&ChrW(1085)&ChrW(1080)&ChrW(1081)&" ("&"Amount27)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.capd) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount28() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.cape),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1069)&ChrW(1085)&ChrW(1077)&ChrW(1088)&ChrW(1075)&ChrW(1086)&" ("&"Amount28)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.cape) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount29() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.capf),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1042)&ChrW(1086)&ChrW(1076)&ChrW(1072)&ChrW(1086)&ChrW(1094)&ChrW(1080)&ChrW(1087)&ChrW(1086)&ChrW(1090)&ChrW(1088)&ChrW(1077)&ChrW(1073)&ChrW(1080)&ChrW(1090)&ChrW(1077)&ChrW(1083)&ChrW(1103)&" ("&"Amount29)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.capf) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount30() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.capg),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1042)&ChrW(1072)&" "&ChrW(1088)&ChrW(1072)&ChrW(1089)&ChrW(1095)&ChrW(1077)&ChrW(1090)&ChrW(1085)&ChrW(1086)&ChrW(1081)&" ("&"Amount30)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.capg) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Amount31() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.caph),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(ChrW(1062)&ChrW(1077)&ChrW(1085)&ChrW(1072)&" "&ChrW(1074)&ChrW(1099)&ChrW(1073)&ChrW(1088)&ChrW(1072)&ChrW(1085)&ChrW(1085)&ChrW(1086)&ChrW(1081)&" "&ChrW(1079)&ChrW(1072)&ChrW(1076)&ChrW(1072)&ChrW(1095)&ChrW(1077)&" ("&"Amount31)"&".", e)
                End Try
            End Get
            Set
                Me(Me._columns.caph) = value
            End Set
        End Property
        
    End Class
    
End Class
