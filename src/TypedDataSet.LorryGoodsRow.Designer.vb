Option Strict Off
Option Explicit On

Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LorryReceiptRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue012() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue012Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Code in table MST_VehicleCategory is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue012Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue022() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue022Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Type in table MST_VehicleCategory is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue032() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue032Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Description in table MST_VehicleCategory i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue032Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue042() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue042Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Company_id in table MST_VehicleCategory is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue042Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue052() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue052Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_User_id in table MST_VehicleCategory is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue052Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue062() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue062Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Branch_id in table MST_VehicleCategory is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue062Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue072() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue072Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_IPAddress in table MST_VehicleCategory is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue072Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue082() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue082Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_ComputerName in table MST_VehicleCategory is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue082Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue092() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue092Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Is_Active in table MST_VehicleCategory is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue092Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue01() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue01Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_id in table MST_VehicleCategory is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue102() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue102Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_VehicleClass in table MST_VehicleCategory is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue102Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue02() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue02Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_BodyType in table MST_VehicleCategory is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue03() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue03Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_HullType in table MST_VehicleCategory is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue04() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue04Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Useful_Life in table MST_VehicleCategory is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue05() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue05Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Registration_Validity in table MST_VehicleCat"& _ 
                            "egory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue06() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue06Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Operational_Speed_Upto in table MST_VehicleCa"& _ 
                            "tegory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue07() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue07Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Operational_Speed_From in table MST_VehicleCat"& _ 
                            "egory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue08() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue08Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Operational_Speed_to in table MST_VehicleCateg"& _ 
                            "ory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DateValue01() As Date
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.DateValue01Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Last_Update_Date in table MST_VehicleCategory "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.DateValue01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue112() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue112Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Last_Update_time in table MST_VehicleCategory"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue112Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DateValue02() As Date
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.DateValue02Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_CreatedDate in table MST_VehicleCategory is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.DateValue02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue122() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue122Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Createdby in table MST_VehicleCategory is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue122Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue132() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue132Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column MST_VehicleCategory_Modifiedby in table MST_VehicleCategory is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue132Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue142() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue142Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelViscosityClass in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue142Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue152() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue152Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelCategory in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue152Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue162() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue162Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelIntensity in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue162Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue172() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue172Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelOnRoadSpeed_Upto in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue172Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue182() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue182Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelOnRoadSpeed_From in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue182Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue192() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue192Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelOnRoadSpeed_To in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue192Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue202() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue202Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelOffRoadSpeed_Upto in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue202Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue212() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue212Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelOffRoadSpeed_From in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue212Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue222() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue222Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelOffRoadSpeed_To in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue222Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue232() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue232Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelEfficiencyOnRoad in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue232Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue242() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue242Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelEfficiencyOffRoad in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue242Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue252() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue252Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column EngineOilQty in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue252Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue262() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue262Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column HydraulicOilQty in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue262Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue272() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue272Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column GearL1 in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue272Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue282() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue282Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column GearL2 in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue282Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue292() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue292Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column ReverseL1 in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue292Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue302() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue302Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column ReverseL2 in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue302Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue312() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue312Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column Gear_Length in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue312Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue322() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue322Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column TireSizeFront in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue322Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue332() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue332Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column TireSizeRear in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue332Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue342() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue342Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column NoofTireFront in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue342Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue352() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue352Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column NoofTireRear in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue352Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue362() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue362Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column WiperTireFront in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue362Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue372() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue372Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column WiperTireRear in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue372Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue382() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue382Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column NoofBattery in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue382Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue392() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue392Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column BatteryType in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue392Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue09() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue09Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column BatteryCapacity in table MST_VehicleCategory is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue402() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue402Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column BatteryVoltagePerCell in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue402Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue412() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue412Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column HullMaterial in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue412Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue422() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue422Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column HullType in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue422Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue432() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue432Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column HullDimension in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue432Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue442() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue442Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column HullFixedTo in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue442Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TextValue452() As String
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.TextValue452Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column HullProtection in table MST_VehicleCategory is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.TextValue452Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue10() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue10Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelTankCapacity in table MST_VehicleCategory is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue11() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue11Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column FuelMileage in table MST_VehicleCategory is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MeasureValue12() As Double
            Get
                Try 
                    Return CType(Me(Me._columnIndexes.MeasureValue12Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column BatteryTerminalVoltage in table MST_VehicleCategory is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me._columnIndexes.MeasureValue12Column) = value
            End Set
        End Property
        
    End Class
    
End Class
