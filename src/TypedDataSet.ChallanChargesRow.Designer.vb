Partial Public Class TypedDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ChallanEntryRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric01() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric01Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột SO_HIEU_CHUYEN_HANG vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric02() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric02Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DON_DAT_HANG_GIAO_HANG_ID vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric03() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric03Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột STT_IN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric04() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric04Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột TONG_SO_KIEN_THEO_SO_HIEU vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric05() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric05Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột TONG_SO_KY_THEO_SO_HIEU vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric06() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric06Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột TONG_SO_CAN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric07() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric07Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột TONG_KL vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric08() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric08Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột TONG_KL_BAO_BI vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric09() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric09Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột TONG_KL_TINH_CUOC vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric10() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric10Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột TONG_THE_TICH vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric11() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric11Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DON_DAT_HANG_NHAP_HANG_ID vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric12() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric12Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột PHIEU_PHOI_HANG_ID vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric13() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric13Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột HOA_DON_BAN_HANG_ID vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label01() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DIEU_KHOAN_THANH_TOAN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label02() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột NOI_DUNG_VAN_CHUYEN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label03() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label03Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột GHI_CHU vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric14() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric14Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột MOC_VAN_CHUYEN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label04() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label04Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DIEM_XUAT_PHATt vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label05() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label05Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột MO_TA_DIEM_DI vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label06() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label06Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DIEM_TIEN_NGU_KHO vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label07() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label07Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DIEM_DEN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label08() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label08Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột MO_TA_DIEM_DEN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label09() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label09Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột REFERENCE vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label10() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột LIST_SO_TO_KHAI_HAI_QUAN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label11() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột CD_HQ_DEN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label12() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột LIST_SO_VAN_DON vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label13() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột KINH_DOANH vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Label14() As String
            Get
                Try 
                    Return CType(Me(Me._columns.Label14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột KHAI_THAC vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Label14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Score() As Integer
            Get
                Try 
                    Return CType(Me(Me._columns.ScoreColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột TINH_TRANG vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.ScoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric15() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric15Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột CHI_PHI_PHAT_SINH vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric16() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric16Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DOANH_THU vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric17() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric17Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột CHI_PHI vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric18() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric18Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột LOI_NHUAN vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric19() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric19Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DOANH_THU_TINH_LAI vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric20() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric20Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột CHI_PHI_TINH_LAI vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric21() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric21Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột LOI_NHUAN_TINH_LAI vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric22() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric22Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột STT vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric23() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric23Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột KHOI_LUONG vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric24() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric24Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột PHU_THU_KHAC vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric25() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric25Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột DON_GIA vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric26() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric26Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột THANH_TIEN_CHUA_THUE vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric27() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric27Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột nguoitao vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric28() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric28Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột ngaytao vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric29() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric29Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột nguoisua vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric30() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric30Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột ngaysua vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric31() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric31Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột trangthai vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric32() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric32Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột ct_id vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric33() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric33Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột STT_IN_ct vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric34() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric34Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột tt vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric35() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric35Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột tt_ct vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric36() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric36Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột STT_IN_PKT vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric37() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric37Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột tien_sua_doi vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric38() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric38Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột noi_bo_id vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric39() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric39Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột sale_id vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric40() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric40Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột ngay vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric41() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric41Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột cuoc_cont vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric42() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric42Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột bhxh vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Metric43() As Double
            Get
                Try 
                    Return CType(Me(Me._columns.Metric43Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Không thể lấy giá trị từ cột dlgt vì nó là DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.Metric43Column) = value
            End Set
        End Property
        
    End Class
    
End Class
