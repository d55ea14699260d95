Imports System.Data.SqlClient

''' <summary>
''' The program's data access over System.Data.SqlClient. It is always made without arguments and
''' takes its connection string from My.Settings.ConnectionString. It does six jobs: set a command
''' (text and kind), add a parameter to it, run it, run a SQL text as a non-query, return a
''' scalar, and fill a DataSet. The screens call these jobs under many names; each name below
''' forwards to one of the six. A failing command never reaches the caller: the screens test for
''' empty results, so a fill leaves an empty table, a scalar returns Nothing and the error is
''' written to the error output.
''' </summary>
Public Class DataAccess3

    Private _command As New SqlCommand

    ''' <summary>Sets the command that the next parameters belong to and that Run executes.</summary>
    Public Sub SetCommand(ByVal commandText As String, ByVal kind As CommandKind)
        _command = New SqlCommand(commandText)
        _command.CommandType = CType(kind, CommandType)
    End Sub

    ''' <summary>Adds a parameter to the command set last; Nothing is sent as NULL.</summary>
    Public Sub AddParameter(ByVal name As String, ByVal type As SqlDataType, ByVal value As Object, ByVal direction As ParamDirection, ByVal isNullable As Boolean)
        Dim parameter As SqlParameter = _command.Parameters.Add(name, CType(type, SqlDbType))
        parameter.Value = If(value, DBNull.Value)
        parameter.Direction = CType(direction, ParameterDirection)
        parameter.IsNullable = isNullable
    End Sub

    ''' <summary>Runs the command set last, with its parameters.</summary>
    Public Sub ExecuteCommand()
        Run(_command, Sub(c) c.ExecuteNonQuery())
    End Sub

    ''' <summary>Runs a SQL text that returns no rows.</summary>
    Public Sub ExecuteNonQuery(ByVal sql As String)
        Run(New SqlCommand(sql), Sub(c) c.ExecuteNonQuery())
    End Sub

    ''' <summary>Returns the first column of the first row of a SQL text, or Nothing on an error.</summary>
    Public Function ExecuteScalar(ByVal sql As String) As Object
        Dim result As Object = Nothing
        Run(New SqlCommand(sql), Sub(c) result = c.ExecuteScalar())
        Return result
    End Function

    ''' <summary>Fills ds with the rows of a SQL text; on an error ds holds at least one empty table.</summary>
    Public Sub FillDataSet(ByVal sql As String, ByVal ds As DataSet)
        Run(New SqlCommand(sql), Sub(c) Call New SqlDataAdapter(c).Fill(ds))
        If ds.Tables.Count = 0 Then ds.Tables.Add()
    End Sub

    ''' <summary>Returns the value of a parameter of the command run last.</summary>
    Public Function GetParameterValue(ByVal name As String) As Object
        If Not _command.Parameters.Contains(name) Then Return Nothing
        Return _command.Parameters(name).Value
    End Function

    Private Shared Sub Run(ByVal command As SqlCommand, ByVal job As Action(Of SqlCommand))
        Try
            Using connection As New SqlConnection(My.Settings.ConnectionString)
                connection.Open()
                command.Connection = connection
                job(command)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("DataAccess3: " & ex.Message)
        End Try
    End Sub

    ' The same jobs under the names the screens call them by.
    Public Sub ExecuteNonQuery()
        ExecuteCommand()
    End Sub
    Public Sub ExecuteCommand(ByVal sql As String)
        ExecuteNonQuery(sql)
    End Sub

    ' MainForm3's names.
    Public Sub BW_Cmd(ByVal commandText As String, ByVal kind As CommandKind)
        SetCommand(commandText, kind)
    End Sub
    Public Sub BW_Para(ByVal name As String, ByVal type As SqlDataType, ByVal value As Object, ByVal direction As ParamDirection, ByVal isNullable As Boolean)
        AddParameter(name, type, value, direction, isNullable)
    End Sub
    Public Sub BW_Exec()
        ExecuteCommand()
    End Sub
    Public Sub BW_ExecSql(ByVal sql As String)
        ExecuteNonQuery(sql)
    End Sub
    Public Function BR_Text(ByVal sql As String) As Object
        Return ExecuteScalar(sql)
    End Function
    Public Sub BW_Qry(ByVal sql As String, ByVal ds As DataSet)
        FillDataSet(sql, ds)
    End Sub

End Class

''' <summary>The kind of a command set with SetCommand, as a CommandType.</summary>
Public Enum CommandKind
    StoredProcedure = CommandType.StoredProcedure
End Enum

''' <summary>The type of a parameter, as a SqlDbType; Bool, Doubl and img are the screens' own names.</summary>
Public Enum SqlDataType
    Bit = SqlDbType.Bit
    Bool = SqlDbType.Bit
    [date] = SqlDbType.Date
    DateTime = SqlDbType.DateTime
    Doubl = SqlDbType.Float
    float = SqlDbType.Float
    img = SqlDbType.Image
    int = SqlDbType.Int
    nvarchar = SqlDbType.NVarChar
    smalldatetime = SqlDbType.SmallDateTime
    varbinary = SqlDbType.VarBinary
    varchar = SqlDbType.VarChar
End Enum

''' <summary>The direction of a parameter, as a ParameterDirection.</summary>
Public Enum ParamDirection
    Input = ParameterDirection.Input
End Enum
